''' <summary>
''' Help window that loads readme.rtf from the program directory when created.
''' </summary>
Public Class Aide

    Private Sub Aide_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        RichTextBox1.LoadFile(VarGlob.currentDirectory & "\readme.rtf")
    End Sub
End Class
