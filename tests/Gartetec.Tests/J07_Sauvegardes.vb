Imports Gartetec

''' <summary>
''' J7: the autosave and the recovery of the working copy after a crash.
''' </summary>
Public Class J07_Sauvegardes

    ''' <summary>
    ''' The autosave timer's work (MainProjet.autosave) on the program's main window.
    ''' </summary>
    Private Sub SauvegardeAutomatique(ByVal fen As MainProjet)
        Ui.Executer(Sub() fen.autosave())
    End Sub

    <Fact>
    Public Sub J07_la_sauvegarde_automatique_copie_le_projet_dans_le_dossier_du_jour()
        SauvegardeAutomatique(Programme.Demarrer())
        Dim copies As String() = Directory.GetFiles(Path.Combine(VarGlob.autosaveFolderGlob, Date.Now.ToString("yyyy-MM-dd")))
        Assert.Matches("^backup_\d{4}-\d\d-\d\d \d\d_\d\d_\d\d_Sans titre\.bfx$", Path.GetFileName(copies.Single()))
        Assert.Equal(File.ReadAllBytes(Path.Combine(VarGlob.currentDirectory, "db", "projet.db")), File.ReadAllBytes(copies.Single()))
    End Sub

    <Fact>
    Public Sub J07_au_dela_de_dix_sauvegardes_la_plus_vieille_est_effacee()
        Dim fen As MainProjet = Programme.Demarrer()
        Dim hier As String = Path.Combine(VarGlob.autosaveFolderGlob, Date.Now.AddDays(-1).ToString("yyyy-MM-dd"))
        Directory.CreateDirectory(hier)
        For i As Integer = 0 To 9
            Dim copie As String = Path.Combine(hier, "backup_" & i & ".bfx")
            File.WriteAllText(copie, "")
            File.SetCreationTime(copie, Date.Now.AddDays(-1).AddMinutes(i * 15))
            File.SetLastWriteTime(copie, Date.Now.AddDays(-1).AddMinutes(i * 15))
        Next
        SauvegardeAutomatique(fen)
        Assert.False(File.Exists(Path.Combine(hier, "backup_0.bfx")))
        Assert.Equal(9, Directory.GetFiles(hier).Length)
        Assert.Single(Directory.GetFiles(Path.Combine(VarGlob.autosaveFolderGlob, Date.Now.ToString("yyyy-MM-dd"))))
    End Sub

    ''' <summary>
    ''' statelastexec "0" (the last run never reached its closing): the program asks, before the
    ''' licence check, whether to recover the project; the licence check then closes it.
    ''' </summary>
    <Fact>
    Public Sub J07_apres_un_plantage_le_programme_propose_de_recuperer_le_projet()
        Programme.NouvelUtilisateur()
        File.WriteAllText(Path.Combine(VarGlob.currentDirectory, "statelastexec"), "0")
        Ui.Vus.Clear()
        Ui.Executer(Sub() Call New MainProjet().ShowDialog(), Sub(f) CType(f, CustomDialog).Accept.PerformClick())
        Assert.StartsWith("Récupérer le dernier projet?: ", Ui.Vus(0))
        Assert.Contains("Options d'activation", Ui.Vus(1))
        Assert.Equal("1", File.ReadAllText(Path.Combine(VarGlob.currentDirectory, "statelastexec")))
    End Sub

    ''' <summary>
    ''' Recovery behind the licence check: the working copy as the crash left it is shown again,
    ''' as an untitled project.
    ''' </summary>
    <Fact>
    Public Sub J07_recuperer_le_projet_recharge_la_copie_de_travail()
        Dim fen As MainBase = Programme.Demarrer()
        J08_Arbre.Ajouter(fen, "Bâtiment", fen.Pieces.Nodes(0).Text, "Maison")
        Ui.Executer(Sub()
                        fen.dumpHD()
                        fen.Pieces.Nodes.Clear()
                        VarGlob.nomFichierGlob = ""
                        fen.recupererProjet()
                    End Sub)
        Assert.Equal("Projet récupéré - Gartetec", fen.Text)
        Assert.Equal("Sans titre", VarGlob.nomFichierGlob)
        Assert.Equal("Maison", J08_Arbre.Noeud(fen, "Maison").Text)
    End Sub
End Class
