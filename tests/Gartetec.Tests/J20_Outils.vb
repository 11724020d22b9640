Imports Gartetec
Imports Infragistics.Win.UltraWinTree

''' <summary>
''' J19, J20, J31, J33, J35: search and replace, the project check, filters and mode, the SQL window, About.
''' </summary>
Public Class J20_Outils

    ''' <summary>
    ''' A new project whose root holds blank activities with the given descriptions, added as the user adds them
    ''' (the "blank activity" button of the room's properties).
    ''' </summary>
    Private Function ProjetAvecActivites(ByVal ParamArray descriptions() As String) As MainBase
        ' Works in a fresh project, so the activity grid starts empty and each click of the blank
        ' activity button is expected to add row i, whose Description then takes descriptions(i);
        ' with no descriptions it returns a started project with the root node active.
        Dim fen As MainBase = Programme.Demarrer()
        Ui.Executer(Sub()
                        fen.Pieces.ActiveNode = fen.Pieces.Nodes(0)
                        For i As Integer = 0 To descriptions.Length - 1
                            J18_InfosProjet.Geste(fen.fenetreProprietesPiece.AjoutActiviteVierge, "OnClick", EventArgs.Empty)
                            fen.fenetreProprietesPiece.TableauActivites.Rows(i).Cells("Description").Value = descriptions(i)
                        Next
                    End Sub)
        Return fen
    End Function

    ''' <summary>
    ''' The lower-case "peinture" is expected to match both descriptions that start with a capital;
    ''' only the matched part is replaced, keeping the rest of each description, and the count
    ''' reports two.
    ''' </summary>
    <Fact>
    Public Sub J19_remplacer_tout_change_le_texte_des_activites_trouvees()
        Dim fen As MainBase = ProjetAvecActivites("Peinture murs", "Plâtre", "Peinture plafond")
        Ui.Vus.Clear()
        Programme.Cliquer(fen, "Rechercher/remplacer")
        Dim descriptions As String = Nothing
        Ui.Executer(Sub()
                        fen.ChampRechercheCombo.Text = "Description d'une activité"
                        fen.ValeurRecherchee.Text = "peinture"
                        fen.ValeurRemplacement.Text = "Teinture"
                        J18_InfosProjet.Geste(fen.BoutonRemplacerTout, "OnClick", EventArgs.Empty)
                        descriptions = String.Join(", ", fen.fenetreProprietesPiece.TableauActivites.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) CStr(r.Cells("Description").Value)))
                    End Sub)
        ' Ui.Vus must hold this single message, with a CR LF between the end notice and the count.
        Assert.Equal({"Recherche terminée: Recherche terminée à travers le projet" & vbCrLf & "2 remplacements"}, Ui.Vus)
        Assert.Equal("Teinture murs, Plâtre, Teinture plafond", descriptions)
    End Sub

    ''' <summary>
    ''' The description filter picks the first activity; a searched quantity of 0 is expected to
    ''' turn only its material line into 12,5, one replacement, while its labour line, also 0, and
    ''' the other activity stay unchanged.
    ''' </summary>
    <Fact>
    Public Sub J19_remplacer_tout_change_la_quantite_des_lignes_de_cout_trouvees()
        Dim fen As MainBase = ProjetAvecActivites("Plâtre", "Peinture")
        Ui.Vus.Clear()
        Programme.Cliquer(fen, "RechercherQteCout")
        Dim quantites As String = Nothing
        Ui.Executer(Sub()
                        fen.DescriptionActivite.Text = "plâtre"
                        fen.QteRecherchee.Text = "0"
                        ' Setting Text alone is not enough: the edit-exit handlers are called
                        ' directly, as leaving the field would, and the refused-quantity test
                        ' shows a value failing there leaves Tag Nothing.
                        fen.QteRecherchee_BeforeExitEditMode(fen.QteRecherchee, Nothing)
                        fen.QteRemplacee.Text = "12,5"
                        fen.QteRemplacee_BeforeExitEditMode(fen.QteRemplacee, Nothing)
                        J18_InfosProjet.Geste(fen.BoutonRemplacerToutQte, "OnClick", EventArgs.Empty)
                        Dim p = fen.fenetreProprietesPiece
                        quantites = ""
                        ' The grid is refreshed from the node's Activites, and the quantities are
                        ' then read from those activity objects rather than from grid cells.
                        fen.facade.setListeActivites(CType(fen.Pieces.ActiveNode.Tag, Node).Activites, p.TableauActivites)
                        For Each a As activiteSimple In CType(fen.Pieces.ActiveNode.Tag, Node).Activites
                            quantites &= a.description & ":" & String.Join(" ", a.dataCouts.Cast(Of StructCouts).Select(Function(c) c.typeCout & "=" & c.quantite)) & "; "
                        Next
                    End Sub)
        Assert.Equal("Plâtre:Matériel=12,5 Main d'oeuvre=0; Peinture:Matériel=0 Main d'oeuvre=0; ", quantites)
        Assert.Contains(vbCrLf & "1 remplacements", Ui.Vus.Last())
    End Sub

    ''' <summary>
    ''' Three activities, two sharing a name, give seven rows in the check; the last names activity
    ''' index 2 as a duplicate, and selecting that row must move the activity grid's active row to
    ''' 2.
    ''' </summary>
    <Fact>
    Public Sub J20_la_verification_signale_les_erreurs_et_un_clic_mene_a_l_activite()
        Dim fen As MainBase = ProjetAvecActivites("Plâtre", "Peinture", "Peinture")
        Programme.Cliquer(fen, "Verifier")
        Dim erreurs As New List(Of String)
        Dim activeApres As Integer
        Ui.Executer(Sub()
                        For Each r As Infragistics.Win.UltraWinGrid.UltraGridRow In fen.TableauVerification.Rows
                            erreurs.Add(r.Cells("IndexActivite").Value & ": " & r.Cells("Erreur").Value)
                        Next
                        ' Row 0 is activated first, so ending on index 2 can only come from the
                        ' check row's selection.
                        fen.fenetreProprietesPiece.TableauActivites.Rows(0).Activate()
                        fen.TableauVerification.Rows(fen.TableauVerification.Rows.Count - 1).Selected = True
                        activeApres = fen.fenetreProprietesPiece.TableauActivites.ActiveRow.Index
                    End Sub)
        Assert.Equal(7, erreurs.Count)
        Assert.Equal("2: Deux activités du même nom dans une même division", erreurs.Last())
        Assert.Equal(2, activeApres)
    End Sub

    ''' <summary>
    ''' With the verification pane open, the user deletes a room (Supprimer, answered Oui): the check runs again
    ''' without an error and the room is gone from the tree and from the check's list.
    ''' </summary>
    <Fact>
    Public Sub J20_supprimer_une_piece_pendant_la_verification_la_refait_sans_erreur()
        ' The kitchen and the living room both sit under the ground level here, and the check pane
        ' is open before the deletion.
        Dim fen As MainBase = J08_Arbre.Arbre()
        Programme.Cliquer(fen, "Verifier")
        ' The node reference is kept from before the deletion so the check's Node cells can later
        ' be compared against that very object.
        Dim cuisine As UltraTreeNode = J08_Arbre.Noeud(fen, "Cuisine")
        Ui.Vus.Clear()
        Ui.Executer(Sub()
                        fen.Pieces.ActiveNode = cuisine
                        fen.Supprimer_Click(fen.Supprimer, EventArgs.Empty)
                    End Sub, Sub(f) CType(f, CustomDialog).Accept.PerformClick())
        ' Single means the confirmation is the only message: the check redone after the deletion
        ' shows no error box.
        Assert.StartsWith("Confirmer la suppression ?", Ui.Vus.Single())
        Assert.Equal("Salon", J08_Arbre.Noeud(fen, "Rez-de-chaussée").Nodes.Cast(Of UltraTreeNode).Single().Text)
        Assert.DoesNotContain(cuisine, fen.TableauVerification.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) r.Cells("Node").Value))
    End Sub

    <Fact>
    Public Sub J31_filtre_par_categorie_comptes_pieces_en_gras_mode_et_barre_d_etat()
        Dim fen As MainBase = J08_Arbre.Arbre()
        Dim cuisine = J08_Arbre.Noeud(fen, "Cuisine"), salon = J08_Arbre.Noeud(fen, "Salon")
        Dim p = fen.fenetreProprietesPiece
        ' compte reads the Nombre cell of the "Nouvelle catégorie" row in the filter data, and
        ' filtrer activates a filter row and runs the close-up handler directly, as picking from
        ' the combo would.
        Dim compte = Function() CInt(fen.FiltreData.Rows.Cast(Of Infragistics.Win.UltraWinDataSource.UltraDataRow).First(Function(r) r.GetCellValue("Nom") = "Nouvelle catégorie").GetCellValue("Nombre"))
        Dim filtrer = Sub(rangee As Integer)
                          fen.FiltreCombo.Rows(rangee).Activate()
                          fen.FiltreCombo_AfterCloseUp(fen.FiltreCombo, EventArgs.Empty)
                      End Sub
        Dim comptes As New List(Of Integer), visibles As Integer, gras As New List(Of Infragistics.Win.DefaultableBoolean), hautArbre As Integer, hautArbreNeuf As Integer
        Ui.Executer(Sub()
                        fen.Pieces.ActiveNode = cuisine
                        ' Traced through the expectations: two blank activities are added to the
                        ' kitchen under filter row 1, one under row 0 and one to the living room
                        ' under row 0, so the count reads 2 and, back under row 1, the kitchen
                        ' shows 2 of its 3 activities.
                        filtrer(1)
                        J18_InfosProjet.Geste(p.AjoutActiviteVierge, "OnClick", EventArgs.Empty)
                        J18_InfosProjet.Geste(p.AjoutActiviteVierge, "OnClick", EventArgs.Empty)
                        comptes.Add(compte())
                        filtrer(0)
                        J18_InfosProjet.Geste(p.AjoutActiviteVierge, "OnClick", EventArgs.Empty)
                        fen.Pieces.ActiveNode = salon
                        J18_InfosProjet.Geste(p.AjoutActiviteVierge, "OnClick", EventArgs.Empty)
                        fen.Pieces.ActiveNode = cuisine
                        filtrer(1)
                        visibles = p.TableauActivites.Rows.GetFilteredInNonGroupByRows.Length
                        ' Only the kitchen holds activities of the counted category, and its node
                        ' is expected bold while the living room's stays Default.
                        gras.Add(cuisine.Override.NodeAppearance.FontData.Bold)
                        gras.Add(salon.Override.NodeAppearance.FontData.Bold)
                    End Sub)
        ' The deletion of the active activity is answered Yes, and the category count then drops
        ' from 2 to 1.
        Ui.Executer(Sub() J18_InfosProjet.Geste(p.SupprActivite, "OnClick", EventArgs.Empty), Sub(f) f.DialogResult = DialogResult.Yes)
        Ui.Executer(Sub()
                        comptes.Add(compte())
                        hautArbre = fen.Pieces.Top
                        ' Choosing mode row 1 is expected to show "Construction neuve" and push
                        ' the tree down by 26 pixels.
                        fen.ModeCombo.Rows(1).Activate()
                        fen.ModeCombo_AfterCloseUp(fen.ModeCombo, EventArgs.Empty)
                        hautArbreNeuf = fen.Pieces.Top
                    End Sub)
        ' The status bar starts shown, so one click hides it and the tool's caption switches to
        ' the offer to show it again.
        Programme.Cliquer(fen, "MontrerCacherStatusBar")
        Assert.Equal({2, 1}, comptes)
        Assert.Equal(2, visibles)
        Assert.Equal("True Default", String.Join(" ", gras))
        Assert.Equal("Construction neuve", fen.ModeCombo.Text)
        Assert.Equal(26, hautArbreNeuf - hautArbre)
        Assert.False(fen.UltraStatusBar1.Visible)
        Assert.Equal("Montrer la barre d'état", fen.UltraToolbarsManager1.Tools("MontrerCacherStatusBar").SharedProps.Caption)
    End Sub

    <Fact>
    Public Sub J33_ctrl_maj_r_execute_la_requete_sur_la_copie_de_travail()
        Dim fen As MainBase = Programme.Demarrer()
        ' The key combination reaches the main form's KeyDown handler directly; the dialog it
        ' opens takes SQL in its notes box, and accepting runs it on the working copy, read back
        ' through J18_InfosProjet.Sql.
        Ui.Executer(Sub() fen.frmPrin_KeyDown(fen, New KeyEventArgs(Keys.R Or Keys.Control Or Keys.Shift)),
                    Sub(f)
                        Dim bloc As BlocNote = CType(f, BlocNote)
                        bloc.NotesText.Text = "UPDATE InfosGenerales SET NoProjet = 'SQL-1'"
                        bloc.Accept.PerformClick()
                    End Sub)
        Assert.Equal("SQL-1", J18_InfosProjet.Sql("projet.db", "SELECT NoProjet FROM InfosGenerales"))
    End Sub

    <Fact>
    Public Sub J35_a_propos_montre_la_licence_de_cet_ordinateur()
        Dim fen As MainBase = Programme.Demarrer()
        ' The start's own licence check (refused here) gives the computer's ID, as on a real start.
        Dim lic As New Licence
        Assert.False(lic.verifieValide("", False))
        Dim texte As String = Nothing
        Programme.Cliquer(fen, "À propos de Gartetec")
        Ui.Executer(Sub()
                        ' Last takes the most recently opened Splash, the About window, which is
                        ' closed once read.
                        Dim apropos As Splash = Application.OpenForms.OfType(Of Splash).Last()
                        texte = apropos.IDOrdi.Text & "|" & apropos.DateExpiration.Text & "|" & apropos.Status.Text
                        apropos.Close()
                    End Sub)
        ' About shows that ID after "IDCM: " with its hyphens removed, followed by an empty expiry
        ' date.
        Assert.Equal("IDCM: " & VarGlob.IDOrdiGlob.Replace("-", "") & "||www.estimation.example", texte)
    End Sub

    ''' <summary>
    ''' "PEINT" matches rows 0 and 2 whatever the case; the third click finds nothing further,
    ''' leaves row 2 active and gives only the end notice, without the count line of replace-all.
    ''' </summary>
    <Fact>
    Public Sub J19_suivant_parcourt_les_resultats_puis_annonce_la_fin_sans_compte()
        Dim fen As MainBase = ProjetAvecActivites("Peinture murs", "Plâtre", "Peinture plafond")
        Ui.Vus.Clear()
        Programme.Cliquer(fen, "Rechercher/remplacer")
        Dim lignes As New List(Of Integer)
        Ui.Executer(Sub()
                        fen.ChampRechercheCombo.Text = "Description d'une activité"
                        fen.ValeurRecherchee.Text = "PEINT"
                        For clic As Integer = 1 To 3
                            J18_InfosProjet.Geste(fen.BoutonSuivant, "OnClick", EventArgs.Empty)
                            lignes.Add(fen.fenetreProprietesPiece.TableauActivites.ActiveRow.Index)
                        Next
                    End Sub)
        Assert.Equal({0, 2, 2}, lignes)
        Assert.Equal({"Recherche terminée: Recherche terminée à travers le projet"}, Ui.Vus)
    End Sub

    <Fact>
    Public Sub J19_une_quantite_qui_n_est_pas_un_nombre_est_refusee_et_sans_description_rien_ne_se_cherche()
        Dim fen As MainBase = Programme.Demarrer()
        Ui.Vus.Clear()
        Programme.Cliquer(fen, "RechercherQteCout")
        Dim apres As String = Nothing
        Ui.Executer(Sub()
                        ' The description goes from text to empty, after which both search buttons
                        ' are expected disabled; "douze" is then refused, cleared from the field,
                        ' its Tag left Nothing, with a single error message.
                        fen.DescriptionActivite.Text = "Plâtre"
                        fen.DescriptionActivite.Text = ""
                        fen.QteRecherchee.Text = "douze"
                        fen.QteRecherchee_BeforeExitEditMode(fen.QteRecherchee, Nothing)
                        apres = fen.QteRecherchee.Text & "|" & (fen.QteRecherchee.Tag Is Nothing) & "|" & fen.BoutonSuivantQte.Enabled & fen.BoutonRemplacerToutQte.Enabled
                    End Sub)
        Assert.Equal("|True|FalseFalse", apres)
        Assert.Equal({"Erreur: Ce n'est pas un nombre valide"}, Ui.Vus)
    End Sub

    ''' <summary>
    ''' With no activities the check's grid holds one row saying no error was found; selecting it
    ''' must leave the root node active and the row count at one.
    ''' </summary>
    <Fact>
    Public Sub J20_un_projet_sans_erreur_le_dit_et_un_clic_sur_ce_message_ne_deplace_rien()
        Dim fen As MainBase = ProjetAvecActivites()
        Programme.Cliquer(fen, "Verifier")
        Dim messages As New List(Of String)
        Ui.Executer(Sub()
                        For Each r As Infragistics.Win.UltraWinGrid.UltraGridRow In fen.TableauVerification.Rows
                            messages.Add(CStr(r.Cells("Erreur").Value))
                        Next
                        fen.TableauVerification.Rows(0).Selected = True
                    End Sub)
        Assert.Equal({"Aucune erreur détectée"}, messages)
        Assert.Same(fen.Pieces.Nodes(0), fen.Pieces.ActiveNode)
        Assert.Equal(1, fen.TableauVerification.Rows.Count)
    End Sub
End Class
