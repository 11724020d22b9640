' Lets the user set two payment percentages, one due at signature and one at mid-work, shows the
' remainder as the end-of-work share, and saves them. Both values live in two Double fields that
' are loaded from the facade once the window handle exists. Each combo's spin and edit-mode events
' read and write those fields. The text shows a bare number while editing and a number with " %"
' otherwise. On accept, the sum is checked, the facade receives the values, and the template
' database may also be updated.
Imports Mono.Data.SqliteClient
Imports System.Globalization


Public Class Versements

    ''' <summary>
    ''' Signature percentage as held by the form. The spin handlers keep it between 0 and 99, and
    ''' Accept_Click passes this field, not the combo text, to the facade.
    ''' </summary>
    Dim pourcentSignature As Double
    Dim pourcentMiTravaux As Double
    Public SQLCommVide As SqliteCommand
    Public SQLConnVide As SqliteConnection
    Public fenetreprin As MainBase

    ''' <summary>
    ''' Must be assigned before the handle is created, because the HandleCreated handler calls it
    ''' straight away.
    ''' </summary>
    Public facade As FacadeControleur

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs on HandleCreated rather than Load. Both fields are handed to getVersements and then
    ''' displayed.
    ''' </summary>
    Private Sub Taxes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        facade.getVersements(pourcentSignature, pourcentMiTravaux)
        Me.pourcentSignatureCombo.Text = pourcentSignature.ToString + " %"
        Me.pourcentMiTravauxCombo.Text = pourcentMiTravaux.ToString + " %"
        ' End share is what remains of 100, e.g. 30 and 40 give 30 %.
        Me.pourcentageFinTravauxText.Text = CType(100 - pourcentSignature - pourcentMiTravaux, Double).ToString + " %"
        AppliquerFutur.Checked = True
    End Sub

#Region "Événements pourcentSignatureCombo"

    Private Sub pourcentSignatureCombo_EditorSpinButtonClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.SpinButtonClickEventArgs) Handles pourcentSignatureCombo.EditorSpinButtonClick

        ' Puts the stored value back first, so a step always starts from the field and not from
        ' typed text.
        Me.pourcentSignatureCombo.Text = pourcentSignature

        ' The bounds stop the value at the edges: Next at 99 or Previous at 0 leaves it unchanged.
        If e.ButtonType = Infragistics.Win.UltraWinEditors.SpinButtonItem.Next And pourcentSignature + 1 <= 99 Then
            pourcentSignature = pourcentSignature + 1
            Me.pourcentSignatureCombo.Text = pourcentSignature
        ElseIf e.ButtonType = Infragistics.Win.UltraWinEditors.SpinButtonItem.Previous And pourcentSignature - 1 >= 0 Then
            pourcentSignature = pourcentSignature - 1
            Me.pourcentSignatureCombo.Text = pourcentSignature

        End If
    End Sub

    Private Sub pourcentSignatureCombo_BeforeEnterEditMode(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles pourcentSignatureCombo.BeforeEnterEditMode
        ' Shows the number without " %" so only digits are edited, and SelectAll lets typing
        ' replace them.
        Me.pourcentSignatureCombo.Text = pourcentSignature
        pourcentSignatureCombo.SelectAll()
    End Sub

    Private Sub pourcentSignatureCombo_AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles pourcentSignatureCombo.AfterExitEditMode
        pourcentSignatureCombo.Text = pourcentSignature.ToString + " %"
        ' Recomputed after each edit, e.g. 25 and 50 leave 25 %.
        Me.pourcentageFinTravauxText.Text = CType(100 - pourcentSignature - pourcentMiTravaux, Double).ToString + " %"
    End Sub

    Private Sub pourcentSignatureCombo_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles pourcentSignatureCombo.BeforeExitEditMode

        ' The field is passed with the text; the AfterExitEditMode handler then shows the field,
        ' not what was typed.
        If Not ValideEntree.ValidePourcentage(pourcentSignatureCombo.Text, pourcentSignature) Then
            MessageBox.Show("Veuillez entrer un nombre entre 0 et 99", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

#End Region

#Region "Événements pourcentMiTravauxCombo"

    ''' <summary>
    ''' Same stepping rules as the signature combo, applied to the mid-work field.
    ''' </summary>
    Private Sub pourcentMiTravauxCombo_EditorSpinButtonClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.SpinButtonClickEventArgs) Handles pourcentMiTravauxCombo.EditorSpinButtonClick

        Me.pourcentMiTravauxCombo.Text = pourcentMiTravaux

        If e.ButtonType = Infragistics.Win.UltraWinEditors.SpinButtonItem.Next And pourcentMiTravaux + 1 <= 99 Then
            pourcentMiTravaux = pourcentMiTravaux + 1
            Me.pourcentMiTravauxCombo.Text = pourcentMiTravaux
        ElseIf e.ButtonType = Infragistics.Win.UltraWinEditors.SpinButtonItem.Previous And pourcentMiTravaux - 1 >= 0 Then
            pourcentMiTravaux = pourcentMiTravaux - 1
            Me.pourcentMiTravauxCombo.Text = pourcentMiTravaux

        End If
    End Sub

    Private Sub pourcentMiTravauxCombo_BeforeEnterEditMode(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles pourcentMiTravauxCombo.BeforeEnterEditMode
        Me.pourcentMiTravauxCombo.Text = pourcentMiTravaux
        pourcentMiTravauxCombo.SelectAll()
    End Sub

    Private Sub pourcentMiTravauxCombo_AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles pourcentMiTravauxCombo.AfterExitEditMode
        Me.pourcentMiTravauxCombo.Text = pourcentMiTravaux.ToString + " %"
        Me.pourcentageFinTravauxText.Text = CType(100 - pourcentSignature - pourcentMiTravaux, Double).ToString + " %"
    End Sub

    Private Sub pourcentMiTravauxCombo_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles pourcentMiTravauxCombo.BeforeExitEditMode

        ' Same validation as the signature combo; the field, not the typed text, is what gets
        ' redisplayed afterwards.
        If Not ValideEntree.ValidePourcentage(pourcentMiTravauxCombo.Text, pourcentMiTravaux) Then
            MessageBox.Show("Veuillez entrer un nombre entre 0 et 99", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

#End Region

    Private Sub Accept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Accept.Click
        ' The project gets the values when their sum is at most 100; the template is written only
        ' when AppliquerFutur is ticked.
        If pourcentSignature + pourcentMiTravaux > 100 Then
            MessageBox.Show("La somme des pourcentages ne doit pas dépasser 100", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Setting DialogResult to None keeps the dialog open so the values can be corrected.
            Me.DialogResult = DialogResult.None
            Exit Sub
        End If
        facade.setVersements(pourcentSignature, pourcentMiTravaux)

        If (AppliquerFutur.Checked) Then
            ' A new NumberFormatInfo uses "." as the decimal separator, so a French locale cannot
            ' turn 12.5 into "12,5" inside the SQL.
            Dim NbrFormatInfo As New NumberFormatInfo


            ' The template database sits under the templates folder of VarGlob.currentDirectory.
            SQLConnVide = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\templates\vide.bft,version=3")
            SQLCommVide = Nothing
            Try
                SQLConnVide.Open()
                SQLCommVide = SQLConnVide.CreateCommand

                ' With no WHERE clause, every row of AutresProprietes receives both values.
                SQLCommVide.CommandText = "UPDATE AutresProprietes" _
                                            + " SET PourcentVersementSignature = " + pourcentSignature.ToString(NbrFormatInfo) _
                                            + ", PourcentVersementMiTravaux = " + pourcentMiTravaux.ToString(NbrFormatInfo)

                SQLCommVide.Prepare()
                SQLCommVide.ExecuteNonQuery()
            Finally
                ' The command is Nothing if Open threw. The connection is closed and disposed
                ' either way, and any exception still propagates.
                If SQLCommVide IsNot Nothing Then SQLCommVide.Dispose()
                SQLConnVide.Close()
                SQLConnVide.Dispose()
            End Try


        End If

    End Sub

End Class
