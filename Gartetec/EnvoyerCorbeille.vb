Imports Microsoft.VisualBasic.FileIO

''' <summary>
''' Sends a file to the recycle bin instead of deleting it for good.
''' </summary>
Public Class EnvoyerCorbeille

    Public Shared Sub Recycle(ByVal fichier As String)
        FileSystem.DeleteFile(fichier, UIOption.OnlyErrorDialogs, RecycleOption.SendToRecycleBin)
    End Sub

End Class
