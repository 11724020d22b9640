Imports Gartetec

''' <summary>
''' J1-J3: the program's start up to the licence check, which stays in force: the licence server's
''' stand-in (started by .ci/run, as the README says) refuses every call.
''' </summary>
Public Class J01_Demarrage

    ''' <summary>
    ''' Starts the program as a new user does, and hands each window of the licence check to the
    ''' next answer.
    ''' </summary>
    Private Function Demarrer(ByVal ParamArray reponses() As Action(Of Form)) As MainProjet
        Programme.NouvelUtilisateur()
        Directory.Delete(VarGlob.currentDirectory, True)
        Ui.Vus.Clear()
        Dim fen As MainProjet = Nothing
        ' Each window opened while the main form runs is given, in order, to the next of the
        ' answers.
        Ui.Executer(Sub()
                        fen = New MainProjet()
                        fen.ShowDialog()
                    End Sub, reponses)
        Return fen
    End Function

    <Fact>
    Public Sub J01_sans_licence_le_dialogue_de_licence_s_affiche_et_le_programme_se_ferme()
        ' With no answers the licence windows close as they are, and the program does not go past
        ' the check.
        Dim fen As MainProjet = Demarrer()
        Assert.True(File.Exists(Path.Combine(VarGlob.currentDirectory, "db", "projet.db")))
        Assert.Contains("Options d'activation", Ui.Vus(0))
        Assert.Contains("La licence n'a pas pu être validée", Ui.Vus(1))
        Assert.False(fen.Visible)
    End Sub

    <Fact>
    Public Sub J01_un_second_demarrage_pendant_que_le_programme_tourne_se_termine_par_moins_2()
        Programme.NouvelUtilisateur()
        Directory.Delete(VarGlob.currentDirectory, True)
        ' The built program runs under mono as a separate process; the quotes keep a path with
        ' spaces as one argument.
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Gartetec.exe") & """") With {.UseShellExecute = False}
        ' MONO_IOMAP=all makes Mono ignore the case of file paths and accept backslashes in them.
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Dim premier As Process = Process.Start(info), second As Process = Nothing
        Try
            ' The first lays the user's data once past its own single-instance check; then it waits in the licence dialog.
            Assert.True(Threading.SpinWait.SpinUntil(Function() Directory.Exists(VarGlob.currentDirectory), 60000))
            second = Process.Start(info)
            Assert.True(second.WaitForExit(60000))
            ' Environment.Exit(-2): the system keeps the code's low byte.
            Assert.Equal(-2 And 255, second.ExitCode)
        Finally
            ' second stays Nothing if it never started; any process still running is killed so
            ' that none outlives the test.
            For Each p As Process In {premier, second}.Where(Function(x) x IsNot Nothing AndAlso Not x.HasExited)
                p.Kill()
            Next
        End Try
    End Sub

    <Fact>
    Public Sub J02_une_demande_d_essai_sans_arobase_est_signalee_puis_le_serveur_refuse()
        Dim rougeSansArobase As Boolean
        Dim reponse As String = Nothing
        Demarrer(Sub(f)
                     Dim o As OptionsLicence = CType(f, OptionsLicence)
                     o.CourrielText.Text = "sans-arobase"
                     o.DownloadDemoLicense.PerformClick()
                     ' And evaluates both sides: the test passes only if the label turned red and
                     ' the form stayed open.
                     rougeSansArobase = o.CourrielLabel.Appearance.ForeColor = Color.Red And o.Visible
                     o.NomText.Text = "Marie Tremblay"
                     o.CourrielText.Text = "marie@example.com"
                     o.DownloadDemoLicense.PerformClick()
                     ' The field is read after the second, valid request, so it holds the server's
                     ' answer.
                     reponse = o.licenceRef.licenceStr
                 End Sub)
        Assert.True(rougeSansArobase)
        Assert.Equal("Erreur : le serveur de licence refuse la demande.", reponse)
        Assert.Contains("La licence n'a pas pu être validée", Ui.Vus(1))
    End Sub

    <Fact>
    Public Sub J03_acheter_ouvre_la_page_d_achat_puis_une_connexion_sans_nom_est_refusee_puis_le_serveur_refuse_le_compte()
        ' LienOuvert returns the link opened during the action; the first answer cancels the first
        ' window, and the second drives OptionsLicence.
        Dim lien As String = Navigateur.LienOuvert(Sub() Demarrer(Sub(f) f.DialogResult = DialogResult.Cancel,
                                                                  Sub(f)
                                                                      Dim o As OptionsLicence = CType(f, OptionsLicence)
                                                                      Try
                                                                          o.buyButton.PerformClick()
                                                                          o.loginButton.PerformClick()
                                                                          o.username.Text = "marie"
                                                                          o.password.Text = "secret"
                                                                          o.loginButton.PerformClick()
                                                                      Finally
                                                                          ' Set in Finally so that the dialog closes even if a
                                                                          ' click throws, which lets Demarrer return.
                                                                          o.DialogResult = DialogResult.Cancel
                                                                      End Try
                                                                  End Sub))
        Assert.Equal("http://www.editeur.example/acheter.aspx", lien)
        Assert.Contains(": Vous devez entrer votre nom d'usager et mot de passe", Ui.Vus)
        Assert.Contains(Ui.Vus, Function(v) v.StartsWith(": Erreur : le serveur de licence refuse la demande."))
    End Sub
End Class
