''' <summary>
''' Closes the form when Escape is pressed or its Texte control is clicked.
''' </summary>
Public Class PancartePhotos

    Private Sub PancartePhotos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Other keys are ignored, so the form stays open.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

 
    Private Sub Texte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Texte.Click
        Me.Close()
    End Sub
End Class
