' Edits two tax percentages and two registration numbers, and saves them. When the form's handle
' is created, facade.getTaxes fills the fields and controls. The spin and edit-mode handlers keep
' each percentage in its Double field: the box shows "N %" when idle and the bare number while
' editing. Accept derives a combined rate by one of two formulas and passes everything to
' facade.setTaxes and to fenetreprin. It can also write the values into the vide.bft template
' database. facade must be assigned before the handle exists, and fenetreprin before Accept is
' clicked.
Imports System.Globalization

Public Class Taxes
#Region "Déclaration des variables"

    'Variables
    Dim pourcentTPS As Double
    ''' <summary>
    ''' These two percentage fields, not the combo text, hold the values that Accept saves; the
    ''' handlers below rewrite the text from them.
    ''' </summary>
    Dim pourcentTVQ As Double
    Dim numeroTPS As String
    Dim numeroTVQ As String

    ''' <summary>
    ''' Used only inside Accept_Click, where each is created and disposed within a single save.
    ''' </summary>
    Public SQLCommVide As Mono.Data.SqliteClient.SqliteCommand
    Public SQLConnVide As Mono.Data.SqliteClient.SqliteConnection

    ''' <summary>
    ''' Receives the combined rate on Accept.
    ''' </summary>
    Public fenetreprin As MainBase


#End Region

#Region "Déclaration des objets"

    Public facade As FacadeControleur

#End Region

#Region " Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Runs on HandleCreated rather than Load, so facade must already be set when the form is first
    ''' shown.
    ''' </summary>
    Private Sub Taxes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        Dim dummy1 As Double, dummy2 As Boolean
        ' dummy1 (the stored combined rate) is read but not displayed, because Accept recalculates
        ' it; dummy2 sets the two method checkboxes.
        facade.getTaxes(pourcentTPS, pourcentTVQ, dummy1, dummy2, numeroTPS, numeroTVQ)


        PourcentTPSCombo.Text = pourcentTPS.ToString + " %"
        PourcentTVQCombo.Text = pourcentTVQ.ToString + " %"

        NumeroTPSText.Text = numeroTPS
        NumeroTVQText.Text = numeroTVQ

        ' The two boxes are set as opposites.
        AncienneMethodeCheck.Checked = dummy2
        AppliquerFutur.Checked = Not dummy2
    End Sub

    Private Sub PourcentTPSCombo_EditorSpinButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.SpinButtonClickEventArgs) Handles PourcentTPSCombo.EditorSpinButtonClick

        ' Replaces any typed text with the field value, so a spin starts from the stored number.
        PourcentTPSCombo.Text = pourcentTPS
        ' PreviousItem raises and NextItem lowers the value, clamped to 0..99; at 99 an up click
        ' does nothing.
        If e.ButtonType = Infragistics.Win.UltraWinEditors.SpinButtonItem.PreviousItem And pourcentTPS + 1 <= 99 Then
            pourcentTPS += 1
            PourcentTPSCombo.Text = pourcentTPS
        ElseIf e.ButtonType = Infragistics.Win.UltraWinEditors.SpinButtonItem.NextItem And pourcentTPS - 1 >= 0 Then
            pourcentTPS -= 1
            PourcentTPSCombo.Text = pourcentTPS
        End If
    End Sub


    Private Sub PourcentTPSCombo_BeforeEnterEditMode(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles PourcentTPSCombo.BeforeEnterEditMode
        PourcentTPSCombo.Text = pourcentTPS
        PourcentTPSCombo.SelectAll()
    End Sub

    Private Sub PourcentTPSCombo_AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles PourcentTPSCombo.AfterExitEditMode
        PourcentTPSCombo.Text = pourcentTPS.ToString + " %"
    End Sub

    Private Sub PourcentTPSCombo_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles PourcentTPSCombo.BeforeExitEditMode


        ' On failure only a message is shown; exit is not cancelled, and AfterExitEditMode then
        ' displays the field value.
        If Not ValideEntree.ValidePourcentage(PourcentTPSCombo.Text, pourcentTPS) Then MessageBox.Show("Veuillez entrer un nombre entre 0 et 99", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    Private Sub PourcentTVQCombo_EditorSpinButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.SpinButtonClickEventArgs) Handles PourcentTVQCombo.EditorSpinButtonClick

        ' Same clamped spin logic as the TPS box.
        PourcentTVQCombo.Text = pourcentTVQ
        If e.ButtonType = Infragistics.Win.UltraWinEditors.SpinButtonItem.PreviousItem And pourcentTVQ + 1 <= 99 Then
            pourcentTVQ += 1
            PourcentTVQCombo.Text = pourcentTVQ
        ElseIf e.ButtonType = Infragistics.Win.UltraWinEditors.SpinButtonItem.NextItem And pourcentTVQ - 1 >= 0 Then
            pourcentTVQ -= 1
            PourcentTVQCombo.Text = pourcentTVQ
        End If
    End Sub


    Private Sub PourcentTVQCombo_BeforeEnterEditMode(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles PourcentTVQCombo.BeforeEnterEditMode
        PourcentTVQCombo.Text = pourcentTVQ
        PourcentTVQCombo.SelectAll()

    End Sub

    Private Sub PourcentTVQCombo_AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles PourcentTVQCombo.AfterExitEditMode
        PourcentTVQCombo.Text = pourcentTVQ.ToString + " %"

    End Sub

    Private Sub PourcentTVQCombo_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles PourcentTVQCombo.BeforeExitEditMode
        If Not ValideEntree.ValidePourcentage(PourcentTVQCombo.Text, pourcentTVQ) Then
            MessageBox.Show("Veuillez entrer un nombre entre 0 et 99", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If
    End Sub

    Private Sub Accept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Accept.Click
        Dim combo As Double
        If AncienneMethodeCheck.Checked Then
            ' Compounds the two rates: 5 and 10 give (1.05 × 1.10 − 1) × 100 = 15.5, while the
            ' other branch gives 15.
            combo = ((1 + pourcentTPS / 100) * (1 + pourcentTVQ / 100) - 1) * 100
        Else
            combo = pourcentTPS + pourcentTVQ
        End If


        numeroTPS = NumeroTPSText.Text
        numeroTVQ = NumeroTVQText.Text

        facade.setTaxes(pourcentTPS, pourcentTVQ, combo, AncienneMethodeCheck.Checked, numeroTPS, numeroTVQ)
        fenetreprin.pourcentTaxes = combo

        If AppliquerFutur.Checked Then
            ' A new NumberFormatInfo is culture-invariant, so decimals use "." inside the SQL text
            ' whatever the user's locale.
            Dim NombreFormat As New Globalization.NumberFormatInfo
            SQLConnVide = New Mono.Data.SqliteClient.SqliteConnection("URI=file:" & VarGlob.currentDirectory & "\templates\vide.bft,version=3")
            ' Kept as Nothing until created, so Finally can tell whether Open threw before the
            ' command existed.
            SQLCommVide = Nothing
            Try
            SQLConnVide.Open()
            SQLCommVide = SQLConnVide.CreateCommand
            ' Has no WHERE clause, so every row is updated. The rates are inlined, while the two
            ' numbers go through parameters. True becomes −1 (abs of 1, negated) and False becomes
            ' 0.
            SQLCommVide.CommandText = "UPDATE AutresProprietes SET NumeroTVQ = :NumeroTVQ,NumeroTPS = :NumeroTPS,PourcentTPS = " & pourcentTPS.ToString(NombreFormat) & ", PourcentTVQ = " & pourcentTVQ.ToString(NombreFormat) & ", PourcentTaxes = " & combo.ToString(NombreFormat) & ", AncienneMethode = " & (-(Math.Abs(Convert.ToInt32(AncienneMethodeCheck.Checked)))).ToString
            Dim paramTVQ As System.Data.IDbDataParameter = SQLCommVide.CreateParameter()
            paramTVQ.ParameterName = ":NumeroTVQ"
            paramTVQ.Value = numeroTVQ
            SQLCommVide.Parameters.Add(paramTVQ)
            Dim paramTPS As System.Data.IDbDataParameter = SQLCommVide.CreateParameter()
            paramTPS.ParameterName = ":NumeroTPS"
            paramTPS.Value = numeroTPS
            SQLCommVide.Parameters.Add(paramTPS)
            SQLCommVide.Prepare()
            SQLCommVide.ExecuteNonQuery()
            Finally
                ' The command is disposed before its connection.
                If SQLCommVide IsNot Nothing Then SQLCommVide.Dispose()
                SQLConnVide.Dispose()
            End Try
        End If
    End Sub


End Class
