Imports System.IO

''' <summary>
''' The new-project dialog: the user picks one of the templates (*.bft) of the templates folder.
''' fichierTemplate holds the chosen file, templates\vide.bft until a choice is made, so a new
''' project made without showing the dialog starts from the empty template.
''' </summary>
Public Class Nouveau
    Inherits System.Windows.Forms.Form

    Public fichierTemplate As String = VarGlob.currentDirectory & "\templates\vide.bft"

    Friend WithEvents ListeTemplates As ListBox
    Friend WithEvents OK As Button
    Friend WithEvents Annuler As Button

    Public Sub New()
        InitializeComponent()
        Dim repertoire As String = VarGlob.currentDirectory & "\templates"
        If Directory.Exists(repertoire) Then
            For Each fichier As String In Directory.GetFiles(repertoire, "*.bft")
                ListeTemplates.Items.Add(Path.GetFileNameWithoutExtension(fichier))
            Next
        End If
        ListeTemplates.SelectedIndex = ListeTemplates.Items.IndexOf("vide")
    End Sub

    Private Sub InitializeComponent()
        Me.ListeTemplates = New ListBox
        Me.OK = New Button
        Me.Annuler = New Button
        Me.ListeTemplates.SetBounds(12, 12, 260, 160)
        Me.OK.SetBounds(116, 182, 75, 23)
        Me.OK.Text = "OK"
        Me.OK.DialogResult = DialogResult.OK
        Me.Annuler.SetBounds(197, 182, 75, 23)
        Me.Annuler.Text = "Annuler"
        Me.Annuler.DialogResult = DialogResult.Cancel
        Me.AcceptButton = Me.OK
        Me.CancelButton = Me.Annuler
        Me.ClientSize = New Size(284, 217)
        Me.Controls.AddRange(New Control() {Me.ListeTemplates, Me.OK, Me.Annuler})
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Nouveau projet"
    End Sub

    Private Sub OK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK.Click
        If ListeTemplates.SelectedItem IsNot Nothing Then
            fichierTemplate = VarGlob.currentDirectory & "\templates\" & ListeTemplates.SelectedItem.ToString & ".bft"
        End If
    End Sub

End Class
