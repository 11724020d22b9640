' A dialog for editing the fees, administration and profit percentages and the option to include
' fees in the unit cost. When the window handle is created, the values are requested from facade.
' Each percentage combo keeps its number in a field, which the spin buttons step and typed entries
' are checked against. A combo shows the number with a " %" suffix only outside edit mode.
' Accept_Click sends every setting back through facade and copies the edited ones onto
' fenetreprin. When AppliquerFutur is checked, it also updates the AutresProprietes table of the
' empty template database.
Imports Mono.Data.SqliteClient
Imports Infragistics.Win.UltraWinEditors


Public Class FraisEtProfit
    ''' <summary>
    ''' These fields are the working copies of the settings. The taxes, depreciation and taxesMd
    ''' values are never edited on this form, but they are passed back unchanged in Accept_Click
    ''' together with the rest.
    ''' </summary>
    Dim pourcentFrais As Double
    Dim pourcentAdmin As Double
    Dim pourcentProfit As Double
    Dim pourcentTaxes As Double
    Dim pourcentDepr As Double
    Dim taxesMd As Boolean
    Dim includeFeesInUnitCost As Boolean
    ''' <summary>
    ''' This command and connection are created anew on each Accept_Click that applies to future
    ''' files, and they are released in its Finally block.
    ''' </summary>
    Public SQLCommVide As SqliteCommand
    Public SQLConnVide As SqliteConnection
    Public fenetreprin As MainBase
    Public facade As FacadeControleur

    Public Sub New()

        MyBase.New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' This handler runs on HandleCreated, not Load, so facade must already be assigned when the
    ''' window handle is created. Only the three edited percentages and the checkbox are displayed.
    ''' </summary>
    Private Sub Taxes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleCreated
        Call facade.getAutresProprietes(pourcentProfit, pourcentAdmin, pourcentTaxes, pourcentDepr, pourcentFrais, taxesMd, includeFeesInUnitCost)
        Me.PourcentFraisCombo.Text = Me.pourcentFrais.ToString() & " %"
        Me.PourcentAdminCombo.Text = Me.pourcentAdmin.ToString() & " %"
        Me.PourcentProfitCombo.Text = Me.pourcentProfit.ToString() & " %"
        Me.InclureFraisCheckbox.Checked = includeFeesInUnitCost
    End Sub

#Region "PourcentFraisCombo"

    ''' <summary>
    ''' PreviousItem steps the value up and NextItem steps it down, each only while the result stays
    ''' within 0 to 99. For example, at 99 PreviousItem leaves the value at 99. The text is first
    ''' reset from the field, which discards a half-typed entry, and it is shown without the suffix.
    ''' </summary>
    Private Sub PourcentFraisCombo_EditorSpinButtonClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.SpinButtonClickEventArgs) Handles PourcentFraisCombo.EditorSpinButtonClick
        PourcentFraisCombo.Text = pourcentFrais
        If e.ButtonType = SpinButtonItem.PreviousItem And pourcentFrais + 1 <= 99 Then
            pourcentFrais += 1
            PourcentFraisCombo.Text = pourcentFrais
        ElseIf e.ButtonType = SpinButtonItem.NextItem And pourcentFrais - 1 >= 0 Then
            pourcentFrais -= 1
            PourcentFraisCombo.Text = pourcentFrais
        End If
    End Sub

    ''' <summary>
    ''' Shows the bare number and selects it, so that typing replaces it instead of appending to "12
    ''' %".
    ''' </summary>
    Private Sub pourcentFraisCombo_BeforeEnterEditMode(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles PourcentFraisCombo.BeforeEnterEditMode
        PourcentFraisCombo.Text = pourcentFrais
        PourcentFraisCombo.SelectAll()
    End Sub

    ''' <summary>
    ''' Puts the " %" suffix back once editing ends.
    ''' </summary>
    Private Sub pourcentFraisCombo_AfterExitEditMode(ByVal sender As Object, ByVal e As EventArgs) Handles PourcentFraisCombo.AfterExitEditMode
        PourcentFraisCombo.Text = pourcentFrais.ToString() & " %"
    End Sub

    Private Sub pourcentFraisCombo_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles PourcentFraisCombo.BeforeExitEditMode
        ' The text and the field are both handed to ValideEntree.ValidePourcentage. When it
        ' returns False, only a message appears; the exit from edit mode is not cancelled.
        If Not ValideEntree.ValidePourcentage(PourcentFraisCombo.Text, pourcentFrais) Then
            MessageBox.Show("Veuillez entrer un nombre entre 0 et 99", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

#End Region

#Region "PourcentProfitCombo"

    ''' <summary>
    ''' The profit percentage uses the same 0 to 99 stepping as the fees combo.
    ''' </summary>
    Private Sub PourcentProfitCombo_EditorSpinButtonClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.SpinButtonClickEventArgs) Handles PourcentProfitCombo.EditorSpinButtonClick
        PourcentProfitCombo.Text = pourcentProfit
        If e.ButtonType = SpinButtonItem.PreviousItem And pourcentProfit + 1 <= 99 Then
            pourcentProfit += 1
            PourcentProfitCombo.Text = pourcentProfit
        ElseIf e.ButtonType = SpinButtonItem.NextItem And pourcentProfit - 1 >= 0 Then
            pourcentProfit -= 1
            PourcentProfitCombo.Text = pourcentProfit
        End If
    End Sub

    Private Sub PourcentProfitCombo_BeforeEnterEditMode(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles PourcentProfitCombo.BeforeEnterEditMode
        PourcentProfitCombo.Text = pourcentProfit
        PourcentProfitCombo.SelectAll()
    End Sub

    Private Sub PourcentProfitCombo_AfterExitEditMode(ByVal sender As Object, ByVal e As EventArgs) Handles PourcentProfitCombo.AfterExitEditMode
        PourcentProfitCombo.Text = pourcentProfit.ToString() & " %"
    End Sub

    Private Sub PourcentProfitCombo_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles PourcentProfitCombo.BeforeExitEditMode
        If Not ValideEntree.ValidePourcentage(PourcentProfitCombo.Text, pourcentProfit) Then
            MessageBox.Show("Veuillez entrer un nombre entre 0 et 99", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

#End Region

#Region "PourcentAdminCombo"

    ''' <summary>
    ''' The admin percentage uses the same 0 to 99 stepping as the fees combo.
    ''' </summary>
    Private Sub PourcentAdminCombo_EditorSpinButtonClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.SpinButtonClickEventArgs) Handles PourcentAdminCombo.EditorSpinButtonClick
        PourcentAdminCombo.Text = pourcentAdmin
        If e.ButtonType = SpinButtonItem.PreviousItem And pourcentAdmin + 1 <= 99 Then
            pourcentAdmin += 1
            PourcentAdminCombo.Text = pourcentAdmin
        ElseIf e.ButtonType = SpinButtonItem.NextItem And pourcentAdmin - 1 >= 0 Then
            pourcentAdmin -= 1
            PourcentAdminCombo.Text = pourcentAdmin
        End If
    End Sub

    Private Sub pourcentAdminCombo_BeforeEnterEditMode(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles PourcentAdminCombo.BeforeEnterEditMode
        PourcentAdminCombo.Text = pourcentAdmin
        PourcentAdminCombo.SelectAll()
    End Sub

    Private Sub pourcentAdminCombo_AfterExitEditMode(ByVal sender As Object, ByVal e As EventArgs) Handles PourcentAdminCombo.AfterExitEditMode
        PourcentAdminCombo.Text = pourcentAdmin.ToString() & " %"
    End Sub

    Private Sub pourcentAdminCombo_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles PourcentAdminCombo.BeforeExitEditMode
        If Not ValideEntree.ValidePourcentage(PourcentAdminCombo.Text, pourcentAdmin) Then
            MessageBox.Show("Veuillez entrer un nombre entre 0 et 99", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

#End Region

    Private Sub Accept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Accept.Click
        Dim format As System.Globalization.NumberFormatInfo

        includeFeesInUnitCost = InclureFraisCheckbox.Checked
        ' All seven values go back to facade, including the four that were not shown or edited
        ' here.
        facade.setAutresProprietes(pourcentProfit, pourcentAdmin, pourcentTaxes, pourcentDepr, pourcentFrais, taxesMd, includeFeesInUnitCost)

        'La classe Soumission a besoin d'être notifiée aussi
        fenetreprin.pourcentFrais = pourcentFrais
        fenetreprin.pourcentProfit = pourcentProfit
        fenetreprin.pourcentAdmin = pourcentAdmin
        fenetreprin.includeFeesInUnitCost = includeFeesInUnitCost
        fenetreprin.PourcentFraisCombo.Text = pourcentFrais.ToString() & " %"
        fenetreprin.PourcentAdminCombo.Text = pourcentAdmin.ToString() & " %"
        fenetreprin.PourcentProfitCombo.Text = pourcentProfit.ToString() & " %"

        If (AppliquerFutur.Checked) Then
            ' A new NumberFormatInfo is culture-independent, so 12.5 is written as "12.5" even
            ' under a French culture, where the comma in "12,5" would split the SQL value.
            format = New System.Globalization.NumberFormatInfo
            SQLConnVide = New SqliteConnection("URI=file:" & VarGlob.currentDirectory & "\templates\vide.bft,version=3")
            Try
            SQLConnVide.Open()
            SQLCommVide = SQLConnVide.CreateCommand
            ' The statement has no WHERE clause, so every row of AutresProprietes receives the
            ' values. For the flag, True converts to 1, Abs keeps 1 and multiplying by -1 stores
            ' -1, while False stores 0.
            SQLCommVide.CommandText = "UPDATE AutresProprietes SET PourcentFrais = " & pourcentFrais.ToString(format) & ", " & _
                                                                 "PourcentAdmin = " & pourcentAdmin.ToString(format) & ", " & _
                                                                 "PourcentProfit = " & pourcentProfit.ToString(format) & ", " & _
                                                                 "includeFeesInUnitCost = " & (Math.Abs(Convert.ToInt32(includeFeesInUnitCost)) * -1).ToString(format)

            SQLCommVide.Prepare()
            SQLCommVide.ExecuteNonQuery()
            Finally
                ' The Finally block runs whether or not the update succeeds, disposing the command
                ' and closing the template file.
                If SQLCommVide IsNot Nothing Then SQLCommVide.Dispose()
                SQLConnVide.Close()
            End Try
        End If
    End Sub

End Class
