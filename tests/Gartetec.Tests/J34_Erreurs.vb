Imports Gartetec

''' <summary>
''' J34: an error that no handler catches reaches CatchException, joined to Application.ThreadException
''' as MainProjet's load handler joins it.
''' </summary>
Public Class J34_Erreurs

    ''' <summary>
    ''' A click on a button whose handler runs action, with CatchException joined as the program joins
    ''' it; the click goes through the forms' message loop as the mouse's does. Returns once the error
    ''' has been handled.
    ''' </summary>
    Private Sub Cliquer(ByVal fen As MainBase, ByVal action As Action)
        Dim traitee As Boolean
        Dim gestionnaire As New Threading.ThreadExceptionEventHandler(AddressOf fen.CatchException)
        Dim temoin As New Threading.ThreadExceptionEventHandler(Sub() traitee = True)
        Ui.Executer(Sub()
                        AddHandler Application.ThreadException, gestionnaire
                        AddHandler Application.ThreadException, temoin
                        Dim f As New Form
                        Try
                            Dim bouton As New Button With {.Dock = DockStyle.Fill}
                            AddHandler bouton.Click, Sub() action()
                            f.Controls.Add(bouton)
                            f.Show()
                            Dim msg = GetType(Form).Assembly.GetType("System.Windows.Forms.Msg")
                            Dim poster = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI").GetMethod("PostMessage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static, Nothing, {GetType(IntPtr), msg, GetType(IntPtr), GetType(IntPtr)}, Nothing)
                            poster.Invoke(Nothing, {bouton.Handle, [Enum].ToObject(msg, &H201), New IntPtr(1), New IntPtr(&H50005)})
                            poster.Invoke(Nothing, {bouton.Handle, [Enum].ToObject(msg, &H202), IntPtr.Zero, New IntPtr(&H50005)})
                            Dim fin As Date = Date.Now.AddSeconds(10)
                            While Not traitee AndAlso Date.Now < fin
                                Application.DoEvents()
                                Threading.Thread.Sleep(20)
                            End While
                        Finally
                            RemoveHandler Application.ThreadException, gestionnaire
                            RemoveHandler Application.ThreadException, temoin
                            f.Close()
                        End Try
                    End Sub)
        Assert.True(traitee)
    End Sub

    <Fact>
    Public Sub J34_une_erreur_est_montree_notee_dans_Erreurs_txt_et_signalee()
        Dim fen As MainBase = Programme.Demarrer()
        Dim journal As String = Path.Combine(VarGlob.currentDirectory, "Erreurs.txt")
        Dim avant As String = File.ReadAllText(journal)
        Ui.Vus.Clear()
        Cliquer(fen, Sub() Throw New InvalidOperationException("Mur introuvable"))
        ' Only this message: the report to the licence server started without an error of its own.
        ' (Each main window built in this test process joins CatchException once more, so the
        ' message may come once per window.)
        Assert.NotEmpty(Ui.Vus)
        Assert.All(Ui.Vus, Sub(v) Assert.StartsWith(": Une erreur s'est produite, il est recommandé de sauvegarder votre projet sous un autre nom et de redémarrer le programme" & vbNewLine & vbNewLine & "System.InvalidOperationException: Mur introuvable", v))
        Dim ajout As String = File.ReadAllText(journal).Substring(avant.Length)
        Assert.StartsWith("System.InvalidOperationException: Mur introuvable", ajout)
        Assert.EndsWith(vbNewLine & vbNewLine, ajout)
    End Sub

    ''' <summary>
    ''' Throws, so that the error's TargetSite bears this name.
    ''' </summary>
    Private Shared Sub VerifyChildElements()
        Throw New ArgumentException("Élément enfant")
    End Sub

    <Fact>
    Public Sub J34_une_erreur_de_VerifyChildElements_est_passee_sous_silence()
        Dim fen As MainBase = Programme.Demarrer()
        Dim journal As String = Path.Combine(VarGlob.currentDirectory, "Erreurs.txt")
        Dim avant As String = File.ReadAllText(journal)
        Ui.Vus.Clear()
        Cliquer(fen, AddressOf VerifyChildElements)
        Assert.Empty(Ui.Vus)
        Assert.Equal(avant, File.ReadAllText(journal))
    End Sub
End Class
