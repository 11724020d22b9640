''' <summary>
''' The project clean-up dialog: each ticked box empties one kind of data of the whole project
''' through facade.nettoyage, after a confirmation.
''' </summary>
Public Class Nettoyage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Not set anywhere in this class, so the code that shows the dialog must assign it before OK
    ''' is clicked, since OK_Click calls nettoyage on it.
    ''' </summary>
    Public facade As FacadeControleur

    Friend WithEvents PhotosCheck As CheckBox
    Friend WithEvents NotesCheck As CheckBox
    Friend WithEvents FormesCheck As CheckBox
    Friend WithEvents ActivitesCheck As CheckBox
    Friend WithEvents PortesCheck As CheckBox
    Friend WithEvents ItemsCheck As CheckBox
    Friend WithEvents OK As Button
    Friend WithEvents Annuler As Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.PhotosCheck = New CheckBox With {.Text = "Photos"}
        Me.NotesCheck = New CheckBox With {.Text = "Notes"}
        Me.FormesCheck = New CheckBox With {.Text = "Formes et dimensions des pièces"}
        Me.ActivitesCheck = New CheckBox With {.Text = "Activités et coûts"}
        Me.PortesCheck = New CheckBox With {.Text = "Barre des feuilles de calcul"}
        Me.ItemsCheck = New CheckBox With {.Text = "Barre des items"}
        Dim cases() As CheckBox = {PhotosCheck, NotesCheck, FormesCheck, ActivitesCheck, PortesCheck, ItemsCheck}
        For i As Integer = 0 To cases.Length - 1
            cases(i).SetBounds(12, 12 + i * 24, 260, 20)
        Next
        Me.OK = New Button With {.Text = "OK"}
        Me.Annuler = New Button With {.Text = "Annuler", .DialogResult = DialogResult.Cancel}
        Me.OK.SetBounds(116, 162, 75, 23)
        Me.Annuler.SetBounds(197, 162, 75, 23)
        Me.CancelButton = Me.Annuler
        Me.ClientSize = New Size(284, 197)
        Me.Controls.AddRange(cases)
        Me.Controls.AddRange(New Control() {Me.OK, Me.Annuler})
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Nettoyage du projet"
    End Sub

    Private Sub OK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK.Click
        ' OK has no DialogResult of its own, so only a Yes answer runs the clean-up and closes the
        ' dialog. No leaves it open with the ticks as they were.
        If MessageBox.Show("Les données cochées seront supprimées du projet. Continuer ?", "Nettoyage", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            facade.nettoyage(PhotosCheck.Checked, NotesCheck.Checked, FormesCheck.Checked, ActivitesCheck.Checked, PortesCheck.Checked, ItemsCheck.Checked)
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

End Class
