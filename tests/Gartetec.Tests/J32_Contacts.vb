Imports Gartetec

''' <summary>
''' J32: the "Contacts" tool starts the address book (GartetecTask.exe, beside Gartetec.exe) or brings
''' the running one back through 127.0.0.1:8000.
''' </summary>
Public Class J32_Contacts

    ''' <summary>
    ''' The address books running: the processes whose command line names GartetecTask.exe.
    ''' </summary>
    Private Function CarnetsOuverts() As List(Of Process)
        Return Process.GetProcesses().Where(Function(p) File.Exists("/proc/" & p.Id & "/cmdline") AndAlso File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains("GartetecTask.exe")).ToList()
    End Function

    <Fact>
    Public Sub J32_l_outil_contacts_demarre_le_carnet_puis_le_ramene()
        Dim fen As MainBase = Programme.Demarrer()
        Dim avant As List(Of Integer) = CarnetsOuverts().Select(Function(p) p.Id).ToList()
        Dim demarres As New List(Of Process)
        Try
            Programme.Cliquer(fen, "Contacts")
            ' The new process may take a moment to show its command line.
            Dim fin As Date = Date.Now.AddSeconds(10)
            Do
                demarres = CarnetsOuverts().Where(Function(p) Not avant.Contains(p.Id)).ToList()
                If demarres.Count > 0 OrElse Date.Now > fin Then Exit Do
                Threading.Thread.Sleep(200)
            Loop
            Programme.Cliquer(fen, "Contacts")
            Dim ensuite As Integer = CarnetsOuverts().Where(Function(p) Not avant.Contains(p.Id)).Count()
            Assert.Equal(1, demarres.Count)
            Assert.Contains(Path.Combine(Path.GetDirectoryName(GetType(MainBase).Assembly.Location), "GartetecTask.exe"), File.ReadAllText("/proc/" & demarres(0).Id & "/cmdline"))
            Assert.False(demarres(0).HasExited)
            Assert.Equal(1, ensuite)
        Finally
            For Each p In demarres
                p.Kill()
                p.WaitForExit()
            Next
        End Try
    End Sub
End Class
