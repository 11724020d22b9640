''' <summary>
''' The system's browser as the tests see it: a fake xdg-open first on PATH, in a temp folder, records the address
''' that it is handed.
''' </summary>
Public Class Navigateur

    ''' <summary>
    ''' Runs action with the fake xdg-open first on PATH (restored after), and gives the address handed to it.
    ''' </summary>
    Public Shared Function LienOuvert(ByVal action As Action) As String
        Dim dossier As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "xdg-" & Guid.NewGuid().ToString("N"))).FullName
        File.WriteAllText(dossier & "/xdg-open", "#!/bin/sh" & vbLf & "echo ""$1"" > ""$0.tmp"" && mv ""$0.tmp"" ""$0.lien""" & vbLf)
        Process.Start("chmod", "+x " & dossier & "/xdg-open").WaitForExit()
        Dim chemin As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", dossier & ":" & chemin)
        Try
            action()
            Threading.SpinWait.SpinUntil(Function() File.Exists(dossier & "/xdg-open.lien"), 10000)
        Finally
            Environment.SetEnvironmentVariable("PATH", chemin)
        End Try
        Return File.ReadAllText(dossier & "/xdg-open.lien").Trim()
    End Function
End Class
