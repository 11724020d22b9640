''' <summary>
''' Asks whether the picture on the clipboard is the one to add: OK pastes it, Cancel goes on to
''' the file dialog.
''' </summary>
Public Class GerImage
    Inherits System.Windows.Forms.Form

    Friend WithEvents Message As Label
    Friend WithEvents Coller As Button
    Friend WithEvents Fichier As Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.Message = New Label With {.Text = "Le presse-papiers contient une image. Voulez-vous l'ajouter ?"}
        Me.Coller = New Button With {.Text = "Coller l'image", .DialogResult = DialogResult.OK}
        Me.Fichier = New Button With {.Text = "Choisir un fichier", .DialogResult = DialogResult.Cancel}
        Me.Message.SetBounds(12, 12, 300, 40)
        Me.Coller.SetBounds(76, 60, 115, 23)
        Me.Fichier.SetBounds(197, 60, 115, 23)
        Me.AcceptButton = Me.Coller
        Me.CancelButton = Me.Fichier
        Me.ClientSize = New Size(324, 95)
        Me.Controls.AddRange(New Control() {Me.Message, Me.Coller, Me.Fichier})
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Photos"
    End Sub

End Class
