' Opens, creates, recovers and saves projects by keeping one working database, db\projet.db under
' currentDirectory, that the rest of the form reads and writes. Opening copies the chosen file or
' template over that working copy and then calls montrerOutils, which loads panes, menus, the
' tree, item list and category filter from facade. Saving first flushes the in-memory tree into
' the working copy with dumpHD, then copies the working copy out to pathFichierGlob.
' nomFichierGlob set to "Sans titre" marks a project with no file on disk, which sends a plain
' save to the save-as path. Every successful load rereads the percentages from facade into the
' combos and resets heureOuverture.
Imports Gartetec.Domaine
Imports Infragistics
Imports Infragistics.Shared
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinDataSource
Imports Infragistics.Win.UltraWinGrid


Partial Public Class MainBase
    Inherits System.Windows.Forms.Form  

#Region "Fichier"
    ''' <summary>
    ''' When showDialog is False the Nouveau form is never shown, and its fichierTemplate is used as
    ''' it stands because the Or at the check below lets the non-dialog case through.
    ''' </summary>
    Sub nouveauProjet(ByVal showDialog As Boolean)
        ' fermer les éventuelles fenêtres de pictures et note
        If fenImages.Visible Then
            fenImages.Close()
        End If
        If fenNotes.Visible Then
            fenNotes.Close()
        End If

        ' Nothing is reset unless demanderPourSauver returns True, but heureOuverture at the end
        ' is updated either way.
        If demanderPourSauver() Then
            ' demander info
            Dim fenN As New Nouveau
            If showDialog Then
                fenN.ShowDialog()
            End If
            ' créer le fichier à partir du template



            If fenN.DialogResult = DialogResult.OK Or Not showDialog Then
                Dim fichierTemplate As String = fenN.fichierTemplate

                ' The copy target is relative, so the current directory is reset to
                ' currentDirectory first to make db\projet.db land in the application folder.
                System.IO.Directory.SetCurrentDirectory(currentDirectory)
                System.IO.File.Copy(fichierTemplate, ".\db\projet.db", True)
                Me.Text = "Sans titre - Gartetec"
                If versionDemoGlob Then
                    Me.Text = Me.Text + " version d'essai"
                End If
                ' "Sans titre" is the exact string enregistrerProjet tests to route to save-as,
                ' and pathFichierGlob Nothing means no file yet.
                nomFichierGlob = "Sans titre"
                pathFichierGlob = Nothing

                ' ensureCompat runs on the new working copy before montrerOutils reads the tree
                ' and lists from it.
                Compatibility.ensureCompat("Projet", "")

                montrerOutils()
            End If

            ' This runs even when the Nouveau dialog was cancelled, so the combos are refreshed
            ' from whatever working copy is in place; each value is shown with a suffix, e.g. 15
            ' becomes "15 %".
            facade.getAutresProprietes(pourcentProfit, pourcentAdmin, pourcentTaxes, pourcentDepr, pourcentFrais, TaxesMDCombo.Value, includeFeesInUnitCost)
            PourcentProfitCombo.Value = pourcentProfit.ToString + " %"
            PourcentAdminCombo.Value = pourcentAdmin.ToString + " %"
            PourcentDeprCombo.Value = pourcentDepr.ToString + " %"
            PourcentFraisCombo.Value = pourcentFrais.ToString + " %"
        End If
        heureOuverture = DateTime.Now.Ticks
    End Sub

    Sub ouvrirProjet()
        ' fermer les éventuelles fenêtres de pictures et note
        If fenImages.Visible Then
            fenImages.Close()
        End If
        If fenNotes.Visible Then
            fenNotes.Close()
        End If

        If demanderPourSauver() Then
            fenOuverture.initialDirectory = repertoireRecent
            If fenOuverture.ShowDialog() = DialogResult.OK Then

                Try

                    pb.UltraProgressBar1.Value = 0
                    pb.Message.Text = "Ouverture du projet..."
                    pb.Show()
                   
                    Application.DoEvents()


                    ' ISO-8859-1 maps each byte to one char, so the first 20 bytes are read as
                    ' text; only files whose header starts with the SQLite signature "SQLite
                    ' format 3" are accepted, any other file leaves the working copy untouched.
                    Dim fichierCheck As New System.IO.StreamReader(fenOuverture.FileName, System.Text.Encoding.GetEncoding("ISO-8859-1"))
                    Dim buffer(25) As Char
                    fichierCheck.Read(buffer, 0, 20)
                    fichierCheck.Close()
                    If New String(buffer).StartsWith("SQLite format 3") Then
                        System.IO.Directory.SetCurrentDirectory(currentDirectory)
                        ' The working copy is overwritten only after the header check has passed.
                        System.IO.File.Copy(fenOuverture.FileName, "db\projet.db", True)

                        Dim path As String = "db\projet.db"
                        ' A copied file keeps its read-only attribute, which would block later
                        ' writes to the working copy.
                        Me.enleveReadOnly(path)

                        nomFichierGlob = IO.Path.GetFileName(fenOuverture.FileName)
                        pathFichierGlob = fenOuverture.FileName

                        Me.Text = nomFichierGlob + " - Gartetec"
                        If versionDemoGlob Then
                            Me.Text = Me.Text + " version d'essai"
                        End If
                        ' Progress values are fixed milestones (0, 12, 83, 99), not measured work.
                        pb.UltraProgressBar1.Value = 12
                        Compatibility.ensureCompat("Projet", "")
                        montrerOutils()
                        pb.UltraProgressBar1.Value = 83

                        ' The parent folder is found by removing "\name" from the full path, e.g.
                        ' C:\Projets\a.db gives C:\Projets, and it is kept for the next dialog
                        ' only if it exists.
                        If IO.Directory.Exists(fenOuverture.FileName.Replace(IO.Path.DirectorySeparatorChar + nomFichierGlob, "")) Then
                            repertoireRecent = fenOuverture.FileName.Replace(IO.Path.DirectorySeparatorChar + nomFichierGlob, "")
                        End If

                        ' Recent entries are keyed by full path with the file name as text; a path
                        ' already in the list keeps its old Ticks value here.
                        If Not DirectCast(UltraToolbarsManager1.Tools("FichiersRecents"), Infragistics.Win.UltraWinToolbars.ListTool).ListToolItems.Exists(fenOuverture.FileName) Then
                            DirectCast(UltraToolbarsManager1.Tools("FichiersRecents"), Infragistics.Win.UltraWinToolbars.ListTool).ListToolItems.Add(fenOuverture.FileName, nomFichierGlob)
                            DirectCast(UltraToolbarsManager1.Tools("FichiersRecents"), Infragistics.Win.UltraWinToolbars.ListTool).ListToolItems(fenOuverture.FileName).Value = DateTime.Now.Ticks
                        End If

                        pb.UltraProgressBar1.Value = 99
                        pb.Hide()

                    Else
                        MessageBox.Show("Erreur lors de l'ouverture du fichier", "Fichier invalide", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Catch ex As Exception
                    MessageBox.Show("Erreur lors de l'ouverture du fichier: " + ex.Message, "Fichier invalide", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                ' Save is disabled after every attempt that got past the open dialog, whether it
                ' succeeded, failed or was rejected.
                UltraToolbarsManager1.Tools("Enregistrer").SharedProps.Enabled = False
            End If
            ' Percentages and the photo folder are reread even when the open dialog was cancelled.
            facade.getAutresProprietes(pourcentProfit, pourcentAdmin, pourcentTaxes, pourcentDepr, pourcentFrais, TaxesMDCombo.Value, includeFeesInUnitCost)

            repertoirePhotos = facade.getRepertoirePhotos
            
            PourcentProfitCombo.Value = pourcentProfit.ToString + " %"
            PourcentAdminCombo.Value = pourcentAdmin.ToString + " %"
            PourcentDeprCombo.Value = pourcentDepr.ToString + " %"
            PourcentFraisCombo.Value = pourcentFrais.ToString + " %"
            updateStatusBar()
            heureOuverture = DateTime.Now.Ticks
        End If


    End Sub

    ''' <summary>
    ''' The path comes from the recent-files list; reopening the project already loaded exits early
    ''' and skips the status bar and timer updates at the end.
    ''' </summary>
    Sub ouvrirProjetRecent(ByVal path As String)
        ' fermer les éventuelles fenêtres de pictures et note
        If fenImages.Visible Then
            fenImages.Close()
        End If
        If fenNotes.Visible Then
            fenNotes.Close()
        End If

        ' For a missing file, the message is shown and its recent-list entry is removed by index,
        ' with no prompt to save.
        If IO.File.Exists(path) Then
            If path = pathFichierGlob Then
                Exit Sub
            End If
            If demanderPourSauver() Then
                pb.UltraProgressBar1.Value = 0
                pb.Message.Text = "Ouverture du projet..."
                pb.Show()

                Application.DoEvents()
                System.IO.Directory.SetCurrentDirectory(currentDirectory)

                System.IO.File.Copy(path, "db\projet.db", True)
                Dim nom_backup As String = "db\projet.db"
                Me.enleveReadOnly(nom_backup)

                nomFichierGlob = IO.Path.GetFileName(path)
                pathFichierGlob = path

                Me.Text = nomFichierGlob + " - Gartetec"
                If versionDemoGlob Then
                    Me.Text = Me.Text + " version d'essai"
                End If
                pb.UltraProgressBar1.Value = 12
                Compatibility.ensureCompat("Projet", "")
                montrerOutils()
                pb.UltraProgressBar1.Value = 82

                UltraToolbarsManager1.Tools("Enregistrer").SharedProps.Enabled = False

                ' An existing recent entry gets a fresh Ticks value so the list can reflect when
                ' it was last opened.
                If DirectCast(UltraToolbarsManager1.Tools("FichiersRecents"), Infragistics.Win.UltraWinToolbars.ListTool).ListToolItems.Exists(path) Then
                    DirectCast(UltraToolbarsManager1.Tools("FichiersRecents"), Infragistics.Win.UltraWinToolbars.ListTool).ListToolItems(path).Value = DateTime.Now.Ticks
                End If

                facade.getAutresProprietes(pourcentProfit, pourcentAdmin, pourcentTaxes, pourcentDepr, pourcentFrais, TaxesMDCombo.Value, includeFeesInUnitCost)

                PourcentProfitCombo.Value = pourcentProfit.ToString + " %"
                PourcentAdminCombo.Value = pourcentAdmin.ToString + " %"
                PourcentDeprCombo.Value = pourcentDepr.ToString + " %"
                PourcentFraisCombo.Value = pourcentFrais.ToString + " %"
                pb.UltraProgressBar1.Value = 98
                pb.Hide()
            End If

        Else
            MessageBox.Show("Impossible de trouver le fichier, vérifiez qu'il n'a pas été effacé", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Dim indexItem As Integer = CType(UltraToolbarsManager1.Tools("FichiersRecents"), Infragistics.Win.UltraWinToolbars.ListTool).ListToolItems(path).Index
            DirectCast(UltraToolbarsManager1.Tools("FichiersRecents"), Infragistics.Win.UltraWinToolbars.ListTool).ListToolItems.RemoveAt(indexItem)
        End If
        ' These run for every path except the early exit, including a missing file and a declined
        ' save prompt.
        updateStatusBar()
        repertoirePhotos = facade.getRepertoirePhotos
        heureOuverture = DateTime.Now.Ticks
    End Sub

    ''' <summary>
    ''' Any read-only file has its attributes reset to Normal, which also clears its other
    ''' attributes; a Nothing path is skipped, but GetAttributes needs the file to exist.
    ''' </summary>
    Sub enleveReadOnly(ByRef path As String)
        If Not path Is Nothing Then
            If (System.IO.File.GetAttributes(path) And System.IO.FileAttributes.ReadOnly) = System.IO.FileAttributes.ReadOnly Then
                System.IO.File.SetAttributes(path, IO.FileAttributes.Normal)
            End If
        End If

    End Sub

    ''' <summary>
    ''' A project still named "Sans titre" has no target file, so it goes through
    ''' enregistrerProjetSous instead.
    ''' </summary>
    Sub enregistrerProjet()
        'demande pour dl fichier pendant dumpHD?
        If nomFichierGlob = "Sans titre" Then
            enregistrerProjetSous()
        Else
            ' dumpHD must run before the copy so pending edits in the tree reach db\projet.db.
            dumpHD()
            pb.UltraProgressBar1.Value = 0
            pb.Message.Text = "Sauvegarde en cours..."
            pb.Show()

            Application.DoEvents()
            ' The photo folder is stored in the working copy before it is copied out, and
            ' ouvrirProjet reads it back with getRepertoirePhotos.
            facade.setRepertoirePhotos(repertoirePhotos)

            pb.UltraProgressBar1.Value = 31
            pb.UltraProgressBar1.Refresh()

            System.IO.Directory.SetCurrentDirectory(currentDirectory)

            ' File.Copy with overwrite fails on a read-only target, so the attribute is cleared
            ' first.
            enleveReadOnly(pathFichierGlob)
            System.IO.File.Copy("db\projet.db", pathFichierGlob, True)
            UltraToolbarsManager1.Tools("Enregistrer").SharedProps.Enabled = False
            pb.UltraProgressBar1.Value = 100
            pb.UltraProgressBar1.Refresh()
            pb.Hide()
        End If

    End Sub

    ''' <summary>
    ''' Cancelling the dialog changes no state, but the progress bar is still set to 100 and hidden
    ''' at the end.
    ''' </summary>
    Sub enregistrerProjetSous()
        SaveFileDialog1.InitialDirectory = repertoireRecent
        SaveFileDialog1.FileName = nomFichierGlob
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            dumpHD()
            pb.UltraProgressBar1.Value = 0
            pb.Message.Text = "Sauvegarde en cours..."
            pb.Show()
            Application.DoEvents()
            facade.setRepertoirePhotos(repertoirePhotos)

            System.IO.Directory.SetCurrentDirectory(currentDirectory)
            enleveReadOnly(pathFichierGlob)
            System.IO.File.Copy("db\projet.db", SaveFileDialog1.FileName, True)
            ' Name and path switch to the new file only after the copy, so later saves go there
            ' and the title and recent list use it.
            nomFichierGlob = IO.Path.GetFileName(SaveFileDialog1.FileName)
            pathFichierGlob = SaveFileDialog1.FileName

            Me.Text = nomFichierGlob + " - Gartetec"
            If versionDemoGlob Then
                Me.Text = Me.Text + " version d'essai"
            End If
            UltraToolbarsManager1.Tools("Enregistrer").SharedProps.Enabled = False
            pb.UltraProgressBar1.Value = 26
            ' Same parent-folder derivation as ouvrirProjet, keeping the save folder for the next
            ' dialog.
            If IO.Directory.Exists(SaveFileDialog1.FileName.Replace(IO.Path.DirectorySeparatorChar + nomFichierGlob, "")) Then
                repertoireRecent = SaveFileDialog1.FileName.Replace(IO.Path.DirectorySeparatorChar + nomFichierGlob, "")
            End If

            If Not DirectCast(UltraToolbarsManager1.Tools("FichiersRecents"), Infragistics.Win.UltraWinToolbars.ListTool).ListToolItems.Exists(SaveFileDialog1.FileName) Then
                DirectCast(UltraToolbarsManager1.Tools("FichiersRecents"), Infragistics.Win.UltraWinToolbars.ListTool).ListToolItems.Add(SaveFileDialog1.FileName, nomFichierGlob)
                pb.UltraProgressBar1.Value = 68

                DirectCast(UltraToolbarsManager1.Tools("FichiersRecents"), Infragistics.Win.UltraWinToolbars.ListTool).ListToolItems(SaveFileDialog1.FileName).Value = DateTime.Now.Ticks
                pb.UltraProgressBar1.Value = 82
            End If

        End If
        pb.UltraProgressBar1.Value = 100
        pb.Hide()
    End Sub

    ''' <summary>
    ''' Writes nothing unless a tree node is active; the active node's activity grid is saved first
    ''' since edits in fenetreProprietesPiece are not yet in its Node.
    ''' </summary>
    Sub dumpHD() 'selon modification en memoire
        If Not Pieces.ActiveNode Is Nothing Then
            'maj l'activite active
            facade.setListeActivites(DirectCast(Pieces.ActiveNode.Tag, Node).Activites, fenetreProprietesPiece.TableauActivites)
            'maj les variables de la piece active

            If Me.GetType Is GetType(MainFCalcul) Then
                ' Variables and images are written only when the form's exact type is MainFCalcul,
                ' and images only when imageModifiee is set.
                facade.setVariables(Pieces.ActiveNode.Tag.Variables, fenetreProprietesPiece.TableauVariables)
                If fenetreProprietesPiece.imageModifiee Then
                    facade.modifierImagesW(Pieces.ActiveNode.Key, fenetreProprietesPiece.PhotoPB1.Image, fenetreProprietesPiece.PhotoPB2.Image, fenetreProprietesPiece.PhotoPB3.Image, fenetreProprietesPiece.PhotoCheck1.Checked, fenetreProprietesPiece.PhotoCheck2.Checked, fenetreProprietesPiece.PhotoCheck3.Checked)
                End If
            End If
           

            ' Each root node is added and then passed with the list to toutesLesNodes, and the
            ' same list is given to facade.dumpHD with the deletion lists and then to
            ' setOrdreEtAncetres.
            Dim listeNodes As New ArrayList
            Dim treeNode As UltraTreeNode
            For Each treeNode In Pieces.Nodes
                listeNodes.Add(treeNode)
                toutesLesNodes(treeNode, listeNodes)
            Next

            facade.dumpHD(listeNodes, nodesDeletees, activitesDeletees)
            facade.setOrdreEtAncetres(listeNodes)
        End If
    End Sub

    ''' <summary>
    ''' Reuses the current working copy without copying any file; "Sans titre" makes the next save
    ''' ask for a path, while pathFichierGlob is left as it was.
    ''' </summary>
    Sub recupererProjet()
        Me.Text = "Projet récupéré - Gartetec"
        If versionDemoGlob Then
            Me.Text = Me.Text + " version d'essai"
        End If
        nomFichierGlob = "Sans titre"
        Compatibility.ensureCompat("Projet", "")
        montrerOutils()
        facade.getAutresProprietes(pourcentProfit, pourcentAdmin, pourcentTaxes, pourcentDepr, pourcentFrais, TaxesMDCombo.Value, includeFeesInUnitCost)
        PourcentProfitCombo.Value = pourcentProfit.ToString + " %"
        PourcentAdminCombo.Value = pourcentAdmin.ToString + " %"
        PourcentDeprCombo.Value = pourcentDepr.ToString + " %"
        PourcentFraisCombo.Value = pourcentFrais.ToString + " %"
        updateStatusBar()
        heureOuverture = DateTime.Now.Ticks
    End Sub
    ''' <summary>
    ''' Pane and menu setup comes first, then data loads in order: getCategCount fills FiltreData
    ''' before refreshFiltre binds it and resetFiltre applies the first row.
    ''' </summary>
    Overridable Sub montrerOutils()
        If Not UltraDockManager1.ControlPanes("FloatingAjoutDivision").Closed Then
            UltraDockManager1.ControlPanes("FloatingAjoutDivision").Close()
        End If
        UltraDockManager1.ControlPanes("ListeItems").Show()
        UltraDockManager1.ControlPanes("ListeItems").Pinned = False

        UltraDockManager1.ControlPanes("BarreCalcul").Show()
        UltraDockManager1.ControlPanes("BarreCalcul").Pinned = False

        UltraDockManager1.ControlPanes("Arbre").Show()

        UltraDockManager1.ControlPanes("ProprietesEtResultats").Show()
        'toolbar

        UltraToolbarsManager1.Tools("Enregistrer sous...").SharedProps.Enabled = True
        UltraToolbarsManager1.Tools("InfoProjet").SharedProps.Enabled = True

        Dim t As Infragistics.Win.UltraWinToolbars.ButtonTool


        For Each t In DirectCast(UltraToolbarsManager1.Tools("Rapports"), Infragistics.Win.UltraWinToolbars.PopupMenuTool).Tools
            t.SharedProps.Enabled = True
        Next
        For Each t In DirectCast(UltraToolbarsManager1.Tools("Affichage"), Infragistics.Win.UltraWinToolbars.PopupMenuTool).Tools
            t.SharedProps.Enabled = True
        Next
        For Each t In DirectCast(UltraToolbarsManager1.Tools("Outils"), Infragistics.Win.UltraWinToolbars.PopupMenuTool).Tools
            t.SharedProps.Enabled = True
        Next
        For Each t In DirectCast(UltraToolbarsManager1.Tools("Édition"), Infragistics.Win.UltraWinToolbars.PopupMenuTool).Tools
            t.SharedProps.Enabled = True
        Next

        facade.getListeItems(ListeItems)
        ' The tree, next piece and activity numbers and the deletion lists all come from the
        ' working copy through facade.getArbre.
        facade.getArbre(Pieces, nextNoPiece, nodesDeletees, activitesDeletees, nextNoActivite)
        facade.getCategCount(FiltreData)
        refreshFiltre()
        resetFiltre()
        Pieces.ExpandAll()
        Pieces.RefreshSort()
        ' Only MainProjet forms compute costs, starting from Pieces.Nodes(0).
        If TypeOf Me Is MainProjet Then 'mettre les liens sur les coutNoeud et coutEnfants
            CalculeCoutNoeud(Pieces.Nodes(0))
        End If
        fenetreProprietesPiece.Show()
        fenetreProprietesPiece.redimensionne()
        VerificationErreurs.Rows.Clear()
        If Pieces.Nodes.Count > 0 Then
            ' The first root is activated by calling the handler directly with no sender, so the
            ' properties window shows it after a load.
            Pieces_AfterActivate(Nothing, New NodeEventArgs(Pieces.Nodes(0)))
        End If
    End Sub


    ''' <summary>
    ''' Post-order recursion: CoutNoeud sums this node's activities and CoutEnfants sums each
    ''' child's CoutNoeud plus CoutEnfants; e.g. activities with Mat 10 and 5 give Mat 15, children
    ''' with (3 + 2) and (4 + 0) give CoutEnfants Mat 9. A "Feuille de calcul" node is not
    ''' recomputed and its subtree is not visited, yet its parent still adds its stored values.
    ''' </summary>
    Sub CalculeCoutNoeud(ByVal noeud As UltraTreeNode)
        If Not noeud.DataKey = "Feuille de calcul" Then
            Dim n As Node = DirectCast(noeud.Tag, Node)

            Dim coutNoeudCalc As New Cout
            Dim act As activiteSimple
            For Each act In n.Activites
                coutNoeudCalc.Mat += act.totalMateriel
                coutNoeudCalc.MD += act.totalMainDOeuvre
                coutNoeudCalc.Div += act.totalDivers
            Next
            n.CoutNoeud = coutNoeudCalc

            Dim coutRetourneCalc As New Cout
            Dim child As UltraTreeNode
            For Each child In noeud.Nodes
                CalculeCoutNoeud(child)
                Dim ch As Node = DirectCast(child.Tag, Node)
                coutRetourneCalc += ch.CoutNoeud + ch.CoutEnfants
            Next
            n.CoutEnfants = coutRetourneCalc
        End If
    End Sub

    ''' <summary>
    ''' Category names are bold when their Nombre is non-zero; row 0 is never bold.
    ''' </summary>
    Sub refreshFiltre()
        FiltreCombo.DataBind()
        Dim row As UltraGridRow
        For Each row In FiltreCombo.Rows
            If row.Cells("Nombre").Value = 0 OrElse row.Index = 0 Then
                row.Cells("Nom").Appearance.FontData.Bold = DefaultableBoolean.Default
            Else
                row.Cells("Nom").Appearance.FontData.Bold = DefaultableBoolean.True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Selects the first row and runs the close-up handler with Nothing arguments to apply it; an
    ''' empty combo is left as is.
    ''' </summary>
    Sub resetFiltre()
        If FiltreCombo.Rows.Count > 0 Then
            FiltreCombo.Rows(0).Activate()
            FiltreCombo_AfterCloseUp(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Only MainProjet forms keep counts; value may be negative, e.g. Nombre 2 with value -2 gives
    ''' 0 and the name loses its bold. Only the first row named categ changes, and an unknown categ
    ''' changes no count but still refreshes.
    ''' </summary>
    Sub ajusteFiltre(ByVal categ As String, ByVal value As Integer)
        If TypeOf Me Is MainProjet Then
            Dim row As Infragistics.Win.UltraWinDataSource.UltraDataRow
            For Each row In FiltreData.Rows
                If row.Item("Nom") = categ Then
                    row.Item("Nombre") += value
                    Exit For
                End If
            Next
            Me.refreshFiltre()
        End If
    End Sub
#End Region

   
End Class
