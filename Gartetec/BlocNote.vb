Imports Infragistics.Win

Public Class BlocNote
    ''' <summary>
    ''' Has to be set before Accept is clicked, because Accept_Click calls through it.
    ''' </summary>
    Public facade As FacadeControleur
    Private Sub BlocNote_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated

    End Sub

    Private Sub Accept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Accept.Click
        ' Blank notes are skipped, so no request is sent for empty text.
        If NotesText.Text <> "" Then
            facade.executerRequete(NotesText.Text)
        End If

    End Sub
End Class
