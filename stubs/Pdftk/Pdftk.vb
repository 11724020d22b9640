' Stands in for pdftk.exe, the PDF toolkit that CombinerRapports starts from the program's data folder (the Windows
' build is not to be had here): a managed program that hands its arguments on to Debian's pdftk (/usr/bin/pdftk,
' package pdftk-java) and ends with its exit code.

''' <summary>
''' pdftk.exe: runs /usr/bin/pdftk with the same arguments and waits for it.
''' </summary>
Friend Module Pdftk

    Function Main(ByVal arguments() As String) As Integer
        ' Each argument is quoted again, since the caller quoted the paths that may hold spaces.
        Dim ligne As String = String.Join(" ", arguments.Select(Function(a) """" & a.Replace("""", "\""") & """"))
        Using outil As Process = Process.Start(New ProcessStartInfo("/usr/bin/pdftk", ligne) With {.UseShellExecute = False})
            outil.WaitForExit()
            Return outil.ExitCode
        End Using
    End Function
End Module
