Imports Gartetec

''' <summary>
''' J4-J7, J17, J28: project files.
''' </summary>
Public Class J04_Projets

    <Fact>
    Public Sub J04_un_nouveau_projet_part_du_modele_choisi()
        ' Programme.Demarrer hands back the window of a freshly started program, so the steps and
        ' assertions that follow see no project left over from an earlier test.
        Dim fen As MainBase = Programme.Demarrer()
        ' The lambda receives the Nouveau window and closes it with OK, keeping whatever model it
        ' preselects. The asserts then check the untitled name in both the title and
        ' VarGlob.nomFichierGlob, and the DataKey "Projet" on the tree's top node.
        Programme.Cliquer(fen, "Nouveau Projet", Sub(f) CType(f, Nouveau).OK.PerformClick())
        Assert.Equal("Sans titre - Gartetec", fen.Text)
        Assert.Equal("Sans titre", VarGlob.nomFichierGlob)
        Assert.Equal("Projet", fen.Pieces.Nodes(0).DataKey)
    End Sub

    ''' <summary>
    ''' Save as: the save dialog gets the file name and is closed with OK.
    ''' </summary>
    Private Function EnregistrerSous(ByVal fen As MainBase, ByVal nom As String) As String
        ' The file goes under Programme.Racine, the test folder, and the full path is returned so
        ' that callers can read the saved file back or look it up in lists keyed by path.
        Dim fichier As String = Path.Combine(Programme.Racine, nom)
        Programme.Cliquer(fen, "Enregistrer sous...", Sub(f) Repondre(f, fichier))
        Return fichier
    End Function

    ''' <summary>
    ''' A file dialog answered as the user does: the name typed in its box, then its Save/Open button.
    ''' </summary>
    Private Sub Repondre(ByVal f As Form, ByVal fichier As String)
        ' The file name box is found as the ComboBox that is still empty or already holds the
        ' current project name. That is how the save dialog comes up prefilled, and it keeps other
        ' combos in the dialog from being picked.
        Ui.Tous(f).OfType(Of ComboBox).First(Function(c) c.Text = "" OrElse c.Text = VarGlob.nomFichierGlob).Text = fichier
        ' One finder serves both the save and the open dialogs, because either caption matches.
        Ui.Tous(f).OfType(Of Button).First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
    End Sub

    ''' <summary>
    ''' A mouse click on a button (PerformClick skips a button that takes no focus).
    ''' </summary>
    Private Sub Cliquer(ByVal bouton As Control)
        ' OnClick is protected, so it is reached through reflection. This raises the Click
        ' handlers directly, whether or not the button can take focus.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(bouton, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub J06_enregistrer_sous_copie_le_projet_et_ajoute_le_temps_passe()
        Dim fen As MainBase = Programme.Demarrer()
        ' Moving the opening time back ten minutes makes the elapsed time that is added on save
        ' about ten minutes. The range check below allows up to eleven minutes to cover the test's
        ' own run time.
        VarGlob.heureOuverture = Date.Now.Ticks - TimeSpan.FromMinutes(10).Ticks
        Dim fichier As String = EnregistrerSous(fen, "maison.bfx")
        ' A plain Enregistrer right after Enregistrer sous must also leave the file in place and
        ' keep its name in the title.
        Programme.Cliquer(fen, "Enregistrer")
        Assert.True(File.Exists(fichier))
        Assert.Equal("maison.bfx - Gartetec", fen.Text)
        Assert.InRange(CLng(Programme.Lire(fichier, "SELECT CompteurTemps FROM AttributsProjet")), TimeSpan.FromMinutes(10).Ticks, TimeSpan.FromMinutes(11).Ticks)
    End Sub

    <Fact>
    Public Sub J05_ouvrir_liste_les_projets_du_dossier_et_ouvre_le_choisi()
        Dim fen As MainBase = Programme.Demarrer()
        ' 75.5 minutes back should show as "1 h 15 min" in the opening window: 75 minutes is 1 h
        ' 15, and the half minute does not appear.
        VarGlob.heureOuverture = Date.Now.Ticks - TimeSpan.FromMinutes(75.5).Ticks
        Dim fichier As String = EnregistrerSous(fen, "maison.bfx")
        ' Starting a new project before opening makes the open a real switch, so the title and
        ' path asserts prove that maison.bfx was loaded again.
        Programme.Cliquer(fen, "Nouveau Projet", Sub(f) CType(f, Nouveau).OK.PerformClick())
        Dim listes As Integer
        Dim temps As String = Nothing
        Programme.Cliquer(fen, "Ouvrir ...", Sub(f)
                                                 Dim o As OuvertureProjet = CType(f, OuvertureProjet)
                                                 listes = o.TableauProjets.Rows.Count
                                                 ' Activating row 0 selects the only listed project.
                                                 ' The count taken just before shows that the folder
                                                 ' holds one project, the one saved above.
                                                 o.TableauProjets.Rows(0).Activate()
                                                 temps = o.CompteurTempsText.Text
                                                 o.OK.PerformClick()
                                             End Sub)
        Assert.Equal(1, listes)
        Assert.Equal("1 h 15 min", temps)
        Assert.Equal("maison.bfx - Gartetec", fen.Text)
        ' VarGlob.pathFichierGlob holds the full path, the same one that EnregistrerSous returned.
        Assert.Equal(fichier, VarGlob.pathFichierGlob)
    End Sub

    ''' <summary>
    ''' Two projects saved with the numbers "2024-0315-001" and "P-7": in the opening window a click on the "No. proj."
    ''' header sorts them by number, P-7 first, however many digits the other holds.
    ''' </summary>
    <Fact>
    Public Sub J05_ouvrir_trie_les_projets_par_numero_meme_long()
        Dim fen As MainBase = Programme.Demarrer()
        For Each numero As String In {"2024-0315-001", "P-7"}
            ' Each pass makes a new project, sets its number through InfosProjet and saves it
            ' under a file named after that number. The folder then holds exactly these two
            ' projects.
            Programme.Cliquer(fen, "Nouveau Projet", Sub(f) CType(f, Nouveau).OK.PerformClick())
            Programme.Cliquer(fen, "InfoProjet", Sub(f)
                                                     CType(f, InfosProjet).noProjet.Text = numero
                                                     CType(f, InfosProjet).BoutonOK.PerformClick()
                                                 End Sub)
            EnregistrerSous(fen, numero & ".bfx")
        Next
        ' Clearing the recorded messages first means the check for "Exception" afterwards covers
        ' only what the opening window and its sort produced.
        Ui.Vus.Clear()
        Dim ordre As String() = Nothing
        Programme.Cliquer(fen, "Ouvrir ...", Sub(f)
                                                 Dim o As OuvertureProjet = CType(f, OuvertureProjet)
                                                 Try
                                                     Dim colonne As Integer = o.TableauProjets.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.HeaderText = "No. proj.").Index
                                                     ' OnColumnHeaderMouseClick is protected and is
                                                     ' invoked by reflection with row index -1, which is
                                                     ' the header row, so the sort runs as it would for a
                                                     ' real left click on that header.
                                                     GetType(DataGridView).GetMethod("OnColumnHeaderMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(o.TableauProjets,
                                                         {New DataGridViewCellMouseEventArgs(colonne, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))})
                                                     ' The order is read straight after the sort, while
                                                     ' the window is still open.
                                                     ordre = o.TableauProjets.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) CStr(r.Cells("No. proj.").Value)).ToArray()
                                                 Finally
                                                     ' Setting Cancel in Finally closes the window even
                                                     ' if finding the column or reading the rows throws.
                                                     ' The assertions then report the failure instead of
                                                     ' leaving the dialog open.
                                                     o.DialogResult = DialogResult.Cancel
                                                 End Try
                                             End Sub)
        ' A message beginning with "Exception" would mean the sort failed on one of the numbers.
        Assert.Empty(Ui.Vus.Where(Function(v) v.StartsWith("Exception")))
        Assert.Equal({"P-7", "2024-0315-001"}, ordre)
    End Sub

    <Fact>
    Public Sub J05_ouvrir_un_projet_recent()
        Dim fen As MainBase = Programme.Demarrer()
        Dim fichier As String = EnregistrerSous(fen, "recent.bfx")
        Programme.Cliquer(fen, "Nouveau Projet", Sub(f) CType(f, Nouveau).OK.PerformClick())
        ' FichiersRecents is the recent-files list tool, and its items are keyed by the full file
        ' path.
        Dim recents = CType(fen.UltraToolbarsManager1.Tools("FichiersRecents"), Infragistics.Win.UltraWinToolbars.ListTool)
        ' The toolbar's ToolClick handler is called directly with the list item for the saved
        ' file, as a click in that menu would call it.
        Ui.Executer(Sub() fen.UltraToolbarsManager1_ToolClick(fen.UltraToolbarsManager1, New Infragistics.Win.UltraWinToolbars.ToolClickEventArgs(recents, recents.ListToolItems(fichier))))
        Assert.Equal("recent.bfx - Gartetec", fen.Text)
        ' A project that has just been opened has no unsaved changes, so Enregistrer stays
        ' disabled.
        Assert.False(fen.UltraToolbarsManager1.Tools("Enregistrer").SharedProps.Enabled)
    End Sub

    <Fact>
    Public Sub J05_un_fichier_recent_efface_est_signale_et_retire_de_la_liste()
        Dim fen As MainBase = Programme.Demarrer()
        Dim fichier As String = EnregistrerSous(fen, "efface.bfx")
        ' Deleting the file after saving leaves it in the recent list while it is gone from disk.
        File.Delete(fichier)
        Dim recents = CType(fen.UltraToolbarsManager1.Tools("FichiersRecents"), Infragistics.Win.UltraWinToolbars.ListTool)
        Ui.Vus.Clear()
        Ui.Executer(Sub() fen.UltraToolbarsManager1_ToolClick(fen.UltraToolbarsManager1, New Infragistics.Win.UltraWinToolbars.ToolClickEventArgs(recents, recents.ListToolItems(fichier))))
        ' Single also proves that this was the only message shown.
        Assert.Equal("Erreur: Impossible de trouver le fichier, vérifiez qu'il n'a pas été effacé", Ui.Vus.Single())
        ' The missing file's entry is dropped from the recent list as well.
        Assert.False(recents.ListToolItems.Exists(fichier))
    End Sub

    <Fact>
    Public Sub J05_un_fichier_bfx_qui_n_est_pas_un_projet_est_refuse()
        Dim fen As MainBase = Programme.Demarrer()
        ' faux.bfx carries the project extension but holds plain text, so it cannot be opened as
        ' an SQLite database.
        File.WriteAllText(Path.Combine(Programme.Racine, "faux.bfx"), "pas une base de données SQLite")
        Dim fichier As String = EnregistrerSous(fen, "vrai.bfx")
        Ui.Vus.Clear()
        Programme.Cliquer(fen, "Ouvrir ...", Sub(f)
                                                 Dim o As OuvertureProjet = CType(f, OuvertureProjet)
                                                 ' FileName and DialogResult are set directly, which
                                                 ' skips the grid. The window closes with OK on a
                                                 ' path of the test's choosing.
                                                 o.FileName = Path.Combine(Programme.Racine, "faux.bfx")
                                                 o.DialogResult = DialogResult.OK
                                             End Sub)
        Assert.Contains("Fichier invalide: Erreur lors de l'ouverture du fichier", Ui.Vus)
        ' Once the open is refused, the project that was already loaded stays current.
        Assert.Equal("vrai.bfx - Gartetec", fen.Text)
    End Sub

    <Fact>
    Public Sub J05_parcourir_choisit_un_autre_dossier_et_supprimer_envoie_le_projet_a_la_corbeille()
        Dim fen As MainBase = Programme.Demarrer()
        ' A second project folder sits beside the default one, and the folder picker below has to
        ' reach it.
        Dim autre As String = Path.Combine(Programme.Racine, "Estimations Gartetec")
        Directory.CreateDirectory(autre)
        ' The template projet.db copied under a .bfx name gives that folder one valid project to
        ' list and then delete.
        File.Copy(Path.Combine(VarGlob.currentDirectory, "db", "projet.db"), Path.Combine(autre, "garage.bfx"))
        ' The starting folder is the config folder, which holds no project, so the count taken
        ' before browsing is 0.
        VarGlob.repertoireRecent = Path.Combine(Programme.Racine, "config")
        Ui.Vus.Clear()
        Dim avant, apres As Integer
        Programme.Cliquer(fen, "Ouvrir ...", Sub(f)
                                                 Dim o As OuvertureProjet = CType(f, OuvertureProjet)
                                                 Try
                                                     avant = o.TableauProjets.Rows.Count
                                                     ' Parcourir opens the DirectoryPicker, which the
                                                     ' second lambda answers. After it closes, the grid
                                                     ' lists garage.bfx from the chosen folder.
                                                     o.Parcourir.PerformClick()
                                                     o.TableauProjets.Rows(0).Activate()
                                                     ' SupprProjet is clicked through the reflection
                                                     ' helper, and its confirmation is accepted by the
                                                     ' third lambda.
                                                     Cliquer(o.SupprProjet)
                                                     apres = o.TableauProjets.Rows.Count
                                                 Finally
                                                     ' The window is closed with Cancel in every case, so
                                                     ' the test goes on to its asserts even if one of the
                                                     ' steps above throws.
                                                     o.DialogResult = DialogResult.Cancel
                                                 End Try
                                             End Sub,
                          Sub(f)
                              Dim d As DirectoryPicker = CType(f, DirectoryPicker)
                              ' Down from the drive "/" to the folder, each level expanded as the user does.
                              Dim n = d.ArbreRepertoires.Nodes.Cast(Of Infragistics.Win.UltraWinTree.UltraTreeNode).First(Function(r) r.Text = "/")
                              ' The path is split on "/" and each folder name is matched one level
                              ' at a time. Every parent is expanded first, so its children exist
                              ' when they are searched.
                              For Each nom As String In autre.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
                                  n.Expanded = True
                                  n = n.Nodes.Cast(Of Infragistics.Win.UltraWinTree.UltraTreeNode).First(Function(c) c.Text = nom)
                              Next
                              n.Selected = True
                              d.OK.PerformClick()
                          End Sub,
                          Sub(f) CType(f, CustomDialog).Accept.PerformClick())
        Assert.Equal(0, avant)
        ' The row disappears from the grid, and the next assert shows that the file also leaves
        ' its folder.
        Assert.Equal(0, apres)
        Assert.False(File.Exists(Path.Combine(autre, "garage.bfx")))
    End Sub

    <Fact>
    Public Sub J28_remettre_le_compteur_de_temps_a_zero()
        Dim fen As MainBase = Programme.Demarrer()
        ' 135 minutes back gives a counter of about 2 h 15 when the project is saved.
        VarGlob.heureOuverture = Date.Now.Ticks - TimeSpan.FromMinutes(135).Ticks
        Dim fichier As String = EnregistrerSous(fen, "remis.bfx")
        ' Cancelling the reset confirmation must leave the counter untouched, which is between 135
        ' and 136 minutes.
        Programme.Cliquer(fen, "Remettre le compteur de temps à zéro", Sub(f) CType(f, CustomDialog).Cancel.PerformClick())
        Assert.InRange(fen.facade.getCompteurTemps(), TimeSpan.FromMinutes(135).Ticks, TimeSpan.FromMinutes(136).Ticks)
        ' The reset alone is a change: Nouveau Projet asks to save it first.
        Programme.Cliquer(fen, "Remettre le compteur de temps à zéro", Sub(f) CType(f, CustomDialog).Accept.PerformClick())
        ' The first lambda accepts the offer to save the reset project, which writes it to
        ' remis.bfx. The second one creates the new project.
        Programme.Cliquer(fen, "Nouveau Projet", Sub(f) CType(f, CustomDialog).Accept.PerformClick(), Sub(f) CType(f, Nouveau).OK.PerformClick())
        Assert.Equal("Sans titre - Gartetec", fen.Text)
        ' The saved counter is now under one minute, which proves that the accepted reset reached
        ' the file.
        Assert.InRange(CLng(Programme.Lire(fichier, "SELECT CompteurTemps FROM AttributsProjet")), 0L, TimeSpan.FromMinutes(1).Ticks)
    End Sub

    <Fact>
    Public Sub J17_exporter_puis_importer_le_carnet_d_adresses()
        Dim fen As MainBase = Programme.Demarrer()
        ' contacts.bdc in the program's db folder is the live address book that is exported and
        ' then replaced.
        Dim carnet As String = Path.Combine(VarGlob.currentDirectory, "db", "contacts.bdc")
        Dim fichier As String = Path.Combine(Programme.Racine, "carnet.bdc")
        Programme.Cliquer(fen, "Exporter le carnet d'adresses actuel", Sub(f) Repondre(f, fichier))
        ' The export is a byte-for-byte copy of the live address book.
        Assert.Equal(File.ReadAllBytes(carnet), File.ReadAllBytes(fichier))
        ' Emptying the live file means the byte comparison after the import can only pass if the
        ' import wrote the exported copy back.
        File.WriteAllText(carnet, "")
        Ui.Vus.Clear()
        ' The import asks for a confirmation first, which is accepted, and then opens the file
        ' dialog that Repondre fills.
        Programme.Cliquer(fen, "Importer un carnet d'adresses", Sub(f) CType(f, CustomDialog).Accept.PerformClick(), Sub(f) Repondre(f, fichier))
        Assert.Equal("Importation terminée: L'importation s'est terminée avec succès", Ui.Vus.Last())
        Assert.Equal(File.ReadAllBytes(fichier), File.ReadAllBytes(carnet))
    End Sub

    <Fact>
    Public Sub J17_exporter_puis_importer_les_feuilles_de_calcul()
        Dim fen As MainBase = Programme.Demarrer()
        Dim feuilles As String = Path.Combine(VarGlob.currentDirectory, "db", "fcalcul.bdf")
        Dim fichier As String = Path.Combine(Programme.Racine, "feuilles.bdf")
        ' The same round trip as the address book, using the spreadsheet file fcalcul.bdf.
        Programme.Cliquer(fen, "Exporter la feuille de calcul actuelle", Sub(f) Repondre(f, fichier))
        Assert.Equal(File.ReadAllBytes(feuilles), File.ReadAllBytes(fichier))
        File.WriteAllText(feuilles, "")
        Ui.Vus.Clear()
        Programme.Cliquer(fen, "Importer une feuille de calcul", Sub(f) CType(f, CustomDialog).Accept.PerformClick(), Sub(f) Repondre(f, fichier))
        ' Contains is used here, so the success message only has to be among the recorded
        ' messages, not the last one.
        Assert.Contains("Importation terminée: L'importation s'est terminée avec succès", Ui.Vus)
        Assert.Equal(File.ReadAllBytes(fichier), File.ReadAllBytes(feuilles))
    End Sub

    <Fact>
    Public Sub J17_un_carnet_qui_n_est_pas_une_base_est_refuse()
        Dim fen As MainBase = Programme.Demarrer()
        Dim carnet As String = Path.Combine(VarGlob.currentDirectory, "db", "contacts.bdc")
        Dim avant As Byte() = File.ReadAllBytes(carnet)
        Dim fichier As String = Path.Combine(Programme.Racine, "faux.bdc")
        ' A text file that looks like CSV stands for an address book that is not a database.
        File.WriteAllText(fichier, "Nom,Prénom")
        Ui.Vus.Clear()
        Programme.Cliquer(fen, "Importer un carnet d'adresses", Sub(f) CType(f, CustomDialog).Accept.PerformClick(), Sub(f) Repondre(f, fichier))
        Assert.Equal("Erreur: Erreur lors de l'ouverture du fichier - Ce fichier n'est pas un carnet d'adresses", Ui.Vus.Last())
        ' A refused import leaves the live address book byte-for-byte unchanged.
        Assert.Equal(avant, File.ReadAllBytes(carnet))
    End Sub
<Fact>
    Public Sub J06_enregistrer_ecrit_les_changements_dans_le_fichier_qui_se_rouvre_avec_eux()
        Dim fen As MainBase = Programme.Demarrer()
        Dim fichier As String = EnregistrerSous(fen, "chalet.bfx")
        ' The building is added after Enregistrer sous, so the project has an unsaved change that
        ' the next Enregistrer must write.
        J08_Arbre.Ajouter(fen, "Bâtiment", fen.Pieces.Nodes(0).Text, "Chalet")
        Programme.Cliquer(fen, "Enregistrer")
        Assert.False(fen.UltraToolbarsManager1.Tools("Enregistrer").SharedProps.Enabled)
        ' The count is read straight from chalet.bfx, not from the working copy, so it proves the
        ' save reached that file.
        Assert.Equal(1L, CLng(Programme.Lire(fichier, "SELECT COUNT(*) FROM PiecesEtNiveaux WHERE Nom = 'Chalet'")))
        Programme.Cliquer(fen, "Nouveau Projet", Sub(f) CType(f, Nouveau).OK.PerformClick())
        Programme.Cliquer(fen, "Ouvrir ...", Sub(f)
                                                 Dim o As OuvertureProjet = CType(f, OuvertureProjet)
                                                 ' The row is picked by its Fichier cell, which holds
                                                 ' the full path, so other projects in the folder do
                                                 ' not matter.
                                                 o.TableauProjets.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).First(Function(r) CStr(r.Cells("Fichier").Value) = fichier).Activate()
                                                 o.OK.PerformClick()
                                             End Sub)
        Assert.Equal("Chalet", J08_Arbre.Noeud(fen, "Chalet").Text)
    End Sub

    ''' <summary>
    ''' A saved project whose level row is lost leaves two rooms without a parent: opening it tells the user of each
    ''' room and puts both under the project instead of hanging.
    ''' </summary>
    <Fact>
    Public Sub J05_ouvrir_un_projet_dont_deux_pieces_ont_perdu_leur_niveau_les_place_sous_le_projet()
        Dim fen As MainBase = J08_Arbre.Arbre()
        ' J08_Arbre.Arbre builds Maison > Rez-de-chaussée > Cuisine, Salon. Once saved, the file
        ' holds both rooms under that level.
        Dim fichier As String = EnregistrerSous(fen, "orphelines.bfx")
        ' Programme.Lire runs any SQL against the file. Here it deletes the level's row, and the
        ' two rooms keep a NoParent that no longer exists.
        Programme.Lire(fichier, "DELETE FROM PiecesEtNiveaux WHERE Nom = 'Rez-de-chaussée'")
        Programme.Cliquer(fen, "Nouveau Projet", Sub(f) CType(f, Nouveau).OK.PerformClick())
        Ui.Vus.Clear()
        Programme.Cliquer(fen, "Ouvrir ...", Sub(f)
                                                 Dim o As OuvertureProjet = CType(f, OuvertureProjet)
                                                 o.TableauProjets.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).First(Function(r) CStr(r.Cells("Fichier").Value) = fichier).Activate()
                                                 o.OK.PerformClick()
                                             End Sub)
        For Each piece As String In {"Cuisine", "Salon"}
            ' One message is expected per orphaned room, each naming its room.
            Assert.Contains(": Erreur: Impossible de trouver ou placer la pièce " & piece & ". Elle sera ajoutée à la fin du projet. SVP contacter le support technique si vous avez besoin d'aide", Ui.Vus)
            ' Each orphan ends up directly under the top project node.
            Assert.Same(fen.Pieces.Nodes(0), J08_Arbre.Noeud(fen, piece).Parent)
        Next
        Assert.Equal("orphelines.bfx - Gartetec", fen.Text)
    End Sub
End Class
