Imports Gartetec
Imports Infragistics.Win.UltraWinTree

''' <summary>
''' J8: the project tree (add a division, rename, delete, status colour).
''' </summary>
Public Class J08_Arbre

    ''' <summary>
    ''' "Ajouter une division" (its wardrobe suffix box emptied, as MainProjet's load handler leaves it): the type, the parent (by its label in the list) and the name, then OK.
    ''' </summary>
    Friend Shared Sub Ajouter(ByVal fen As MainBase, ByVal type As String, ByVal parent As String, ByVal nom As String)
        ' Every step runs through Ui.Executer, and the handlers are called directly in the order a
        ' user would click them: open the form, pick the type, pick the parent, type the name,
        ' press OK.
        Ui.Executer(Sub()
                        fen.ComboGardeRobe.Text = ""
                        fen.AjoutDivision_Click(fen.AjoutDivision, EventArgs.Empty)
                        ' The type row is matched on its first cell and activated. This refreshes
                        ' the parent list, so the parent must be looked up only after this step.
                        fen.ComboType.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).First(Function(r) CStr(r.Cells(0).Value) = type).Activate()
                        Dim rangees = fen.ComboParent.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)
                        ' Parent rows are matched on their label in column 1. Levels below a
                        ' building show as paths, so a room under Logement 1 takes
                        ' "Rez-de-chaussée/Logement 1".
                        Dim rangee = rangees.FirstOrDefault(Function(r) r.Cells(1).Text = parent)
                        ' When the parent is not offered, the exception lists every label the list
                        ' did show, so a failing test tells what was available.
                        If rangee Is Nothing Then Throw New Exception("Parents: " & String.Join("; ", rangees.Select(Function(r) r.Cells(1).Text)))
                        rangee.Activate()
                        fen.ComboNom.Text = nom
                        fen.OK_Click(fen.OK, EventArgs.Empty)
                    End Sub)
    End Sub

    Friend Shared Function Noeud(ByVal fen As MainBase, ByVal texte As String) As UltraTreeNode
        ' Noeud flattens the tree: it takes each top node, then lets fen.toutesLesNodes append
        ' that node's descendants.
        Dim liste As New ArrayList
        For Each n As UltraTreeNode In fen.Pieces.Nodes
            liste.Add(n)
            fen.toutesLesNodes(n, liste)
        Next
        ' First returns the earliest match in that top-down order and throws when no node carries
        ' the text.
        Return liste.Cast(Of UltraTreeNode).First(Function(n) n.Text = texte)
    End Function

    <Fact>
    Public Sub J08_batiment_niveau_appartement_piece_puis_enregistres()
        Dim fen As MainBase = Programme.Demarrer()
        ' The top node's text is the project's label in the parent list, so the building can be
        ' added under it.
        Dim projet As String = fen.Pieces.Nodes(0).Text
        Ajouter(fen, "Bâtiment", projet, "Maison")
        ' "Pièce" chosen while no level exists: the list offers no place and OK stays off.
        Dim aucun As String = Nothing, okActif As Boolean = True
        Ui.Executer(Sub()
                        fen.AjoutDivision_Click(fen.AjoutDivision, EventArgs.Empty)
                        fen.ComboType.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).First(Function(r) CStr(r.Cells(0).Value) = "Pièce").Activate()
                        ' With no level yet, the parent list's first row is a placeholder label
                        ' and not a real place.
                        aucun = fen.ComboParent.Rows(0).Cells(1).Text
                        okActif = fen.OK.Enabled
                        ' A name typed and Enter pressed adds nothing.
                        fen.ComboNom.Text = "Cuisine"
                        ' KeyDown with Enter is the keyboard route to OK. Since OK is disabled,
                        ' nothing may be added.
                        fen.ComboNom_KeyDown(fen.ComboNom, New KeyEventArgs(Keys.Enter))
                    End Sub)
        Assert.Equal("Aucun endroit approprié", aucun)
        Assert.False(okActif)
        ' Maison is still the project's only child, and the next assert shows that it gained no
        ' room.
        Assert.Equal("Maison", fen.Pieces.Nodes(0).Nodes.Cast(Of UltraTreeNode).Single().Text)
        Assert.Equal(0, Noeud(fen, "Maison").Nodes.Count)
        Ajouter(fen, "Niveau", "Maison", "Rez-de-chaussée")
        Ajouter(fen, "Appartement", "Rez-de-chaussée", "Logement 1")
        ' The room's parent is given as a path through the apartment, which is how the list labels
        ' it.
        Ajouter(fen, "Pièce", "Rez-de-chaussée/Logement 1", "Cuisine")
        Assert.Equal("Logement 1", Noeud(fen, "Cuisine").Parent.Text)
        ' Enregistrer becomes enabled once the tree has changed.
        Assert.True(fen.UltraToolbarsManager1.Tools("Enregistrer").SharedProps.Enabled)
        ' dumpHD writes the tree to the working database, and Programme.Lire without a file reads
        ' from that database.
        Ui.Executer(Sub() fen.dumpHD())
        Assert.Equal("Pièce", Programme.Lire("SELECT Type FROM PiecesEtNiveaux WHERE Nom = 'Cuisine'"))
        ' The link is checked through the keys: the room's NoParent must equal the apartment's
        ' NoPiece.
        Assert.Equal(Programme.Lire("SELECT NoPiece FROM PiecesEtNiveaux WHERE Nom = 'Logement 1'"), Programme.Lire("SELECT NoParent FROM PiecesEtNiveaux WHERE Nom = 'Cuisine'"))
    End Sub

    ''' <summary>
    ''' "Renommer": the label's edit box gets the text, then the edit ends as with the Enter key.
    ''' </summary>
    Private Sub Renommer(ByVal fen As MainBase, ByVal noeudTexte As String, ByVal nom As String)
        Ui.Executer(Sub()
                        ' Making the node active first matters, because ModifieDiv_Click renames
                        ' whichever node is active.
                        fen.Pieces.ActiveNode = Noeud(fen, noeudTexte)
                        fen.ModifieDiv_Click(fen.ModifieDiv, EventArgs.Empty)
                        Dim vue As TreeView = fen.Pieces
                        ' The edit box is the visible TextBox under the tree that ModifieDiv_Click
                        ' opened. Its text is set as typing would set it.
                        Ui.Tous(vue).OfType(Of TextBox).First(Function(t) t.Visible).Text = nom
                        ' EndEdit(False) ends the edit without cancelling it, so the name check
                        ' runs on the new text.
                        vue.SelectedNode.EndEdit(False)
                    End Sub)
    End Sub

    Friend Shared Function Arbre() As MainBase
        ' This fixture, Maison > Rez-de-chaussée > Cuisine, Salon, is shared by several tests here
        ' and in the project-file tests.
        Dim fen As MainBase = Programme.Demarrer()
        Ajouter(fen, "Bâtiment", fen.Pieces.Nodes(0).Text, "Maison")
        Ajouter(fen, "Niveau", "Maison", "Rez-de-chaussée")
        Ajouter(fen, "Pièce", "Rez-de-chaussée", "Cuisine")
        Ajouter(fen, "Pièce", "Rez-de-chaussée", "Salon")
        Return fen
    End Function

    ''' <summary>
    ''' "Chambre 2" then "Chambre " (a space left at the end) added to the same level: the tree sorts them without error
    ''' and keeps both.
    ''' </summary>
    <Fact>
    Public Sub J08_un_nom_de_piece_finissant_par_une_espace_se_trie_avec_ses_voisines()
        Dim fen As MainBase = Arbre()
        Ui.Vus.Clear()
        Ajouter(fen, "Pièce", "Rez-de-chaussée", "Chambre 2")
        Ajouter(fen, "Pièce", "Rez-de-chaussée", "Chambre ")
        ' No message at all may be recorded while the two similar names are added.
        Assert.Empty(Ui.Vus)
        ' The expected order puts "Chambre " before "Chambre 2", with the existing rooms after
        ' them.
        Assert.Equal({"Chambre ", "Chambre 2", "Cuisine", "Salon"}, Noeud(fen, "Rez-de-chaussée").Nodes.Cast(Of UltraTreeNode).Select(Function(n) n.Text))
    End Sub

    <Fact>
    Public Sub J08_renommer_refuse_un_nom_vide_ou_deja_pris_au_meme_endroit()
        Dim fen As MainBase = Arbre()
        Ui.Vus.Clear()
        ' "Salon" is already taken at the same place, so this first rename is refused.
        Renommer(fen, "Cuisine", "Salon")
        ' An empty name is refused with a different message.
        Renommer(fen, "Cuisine", "")
        Renommer(fen, "Cuisine", "Salle à manger")
        ' Exactly two messages are recorded, in the order the two refused renames were tried. The
        ' valid rename adds none.
        Assert.Equal({"Nom déjà utilisé: Ce nom est déjà utilisé par une salle située au même endroit", "Nom invalide: Ce nom n'est pas valide"}, Ui.Vus)
        Assert.Equal("Rez-de-chaussée", Noeud(fen, "Salle à manger").Parent.Text)
        Ui.Executer(Sub() fen.dumpHD())
        ' The accepted name reaches the database as exactly one row.
        Assert.Equal(1L, CLng(Programme.Lire("SELECT COUNT(*) FROM PiecesEtNiveaux WHERE Nom = 'Salle à manger'")))
    End Sub

    <Fact>
    Public Sub J08_supprimer_une_division_et_ses_pieces_mais_jamais_le_projet()
        Dim fen As MainBase = Arbre()
        ' Dumping first puts the level and its rooms in the database, so the final count shows
        ' that they were removed or flagged after the delete.
        Ui.Executer(Sub() fen.dumpHD())
        Ui.Vus.Clear()
        Ui.Executer(Sub()
                        fen.Pieces.ActiveNode = fen.Pieces.Nodes(0)
                        fen.Supprimer_Click(fen.Supprimer, EventArgs.Empty)
                    End Sub)
        ' Deleting the top node only shows this error and asks for no confirmation.
        Assert.Equal("Erreur: Le projet ne peut pas être effacé", Ui.Vus.Single())
        Ui.Executer(Sub()
                        fen.Pieces.ActiveNode = Noeud(fen, "Rez-de-chaussée")
                        fen.Supprimer_Click(fen.Supprimer, EventArgs.Empty)
                    End Sub, Sub(f) CType(f, CustomDialog).Accept.PerformClick())
        ' After the delete, the level's parent becomes the active node, and it has no children
        ' left.
        Assert.Equal("Maison", fen.Pieces.ActiveNode.Text)
        Assert.Equal(0, fen.Pieces.ActiveNode.Nodes.Count)
        Ui.Executer(Sub() fen.dumpHD())
        ' Rows with a set deleted flag do not count, so the delete may either flag the rows or
        ' remove them.
        Assert.Equal(0L, CLng(Programme.Lire("SELECT COUNT(*) FROM PiecesEtNiveaux WHERE Nom IN ('Rez-de-chaussée', 'Cuisine', 'Salon') AND (deleted IS NULL OR deleted = 0)")))
    End Sub

    <Fact>
    Public Sub J08_la_couleur_d_etat_est_gardee_avec_la_piece()
        Dim fen As MainBase = Arbre()
        ' EtatVert acts on the active node, so Salon is made active first.
        Ui.Executer(Sub() fen.Pieces.ActiveNode = Noeud(fen, "Salon"))
        Programme.Cliquer(fen, "EtatVert")
        ' The colour is applied as the node's BackColor2, and the database keeps its name "Vert".
        Assert.Equal(Color.FromArgb(0, 255, 0), Noeud(fen, "Salon").Override.NodeAppearance.BackColor2)
        Ui.Executer(Sub() fen.dumpHD())
        Assert.Equal("Vert", Programme.Lire("SELECT Couleur FROM PiecesEtNiveaux WHERE Nom = 'Salon'"))
    End Sub

    <Fact>
    Public Sub J08_glisser_une_piece_sur_un_autre_niveau_la_deplace()
        Dim fen As MainBase = Arbre()
        ' A second level gives the room somewhere to move to.
        Ajouter(fen, "Niveau", "Maison", "Étage")
        Ui.Executer(Sub()
                        Dim salon = Noeud(fen, "Salon")
                        fen.Pieces.ActiveNode = salon
                        ' The dropped data is built from Pieces.SelectedNodes, so Salon has to be
                        ' selected as well as active.
                        salon.Selected = True
                        ' The drop target comes from the draw filter's highlighted node and line
                        ' position, which are set as hovering over Étage would leave them.
                        fen.UltraTree_DropHightLight_DrawFilter.DropHightLightNode = Noeud(fen, "Étage")
                        fen.UltraTree_DropHightLight_DrawFilter.DropLinePosition = DropLinePositionEnum.OnNode
                        ' Calling Pieces_DragDrop directly with a Move effect performs the drop
                        ' without any mouse movement.
                        fen.Pieces_DragDrop(fen.Pieces, New DragEventArgs(New DataObject(fen.Pieces.SelectedNodes), 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move))
                    End Sub)
        Assert.Equal("Étage", Noeud(fen, "Salon").Parent.Text)
        ' Only Cuisine is left under the old level.
        Assert.Equal("Cuisine", Noeud(fen, "Rez-de-chaussée").Nodes.Cast(Of UltraTreeNode).Single().Text)
        Ui.Executer(Sub() fen.dumpHD())
        ' The move is saved as a new NoParent that points at Étage's NoPiece.
        Assert.Equal(Programme.Lire("SELECT NoPiece FROM PiecesEtNiveaux WHERE Nom = 'Étage'"), Programme.Lire("SELECT NoParent FROM PiecesEtNiveaux WHERE Nom = 'Salon'"))
    End Sub

    <Fact>
    Public Sub J08_un_niveau_reprend_la_forme_de_son_batiment()
        Dim fen As MainBase = Programme.Demarrer()
        Ajouter(fen, "Bâtiment", fen.Pieces.Nodes(0).Text, "Maison")
        ' The building gets the ExtHaut shape from the drawing window before the level is added,
        ' so the level is created from it.
        J10_Forme.Dessiner(fen, Sub(f) J10_Forme.Choisir(f, "ExtHaut"))
        Ajouter(fen, "Niveau", "Maison", "Rez-de-chaussée")
        Dim maison As Node = Noeud(fen, "Maison").Tag
        Dim niveau As Node = Noeud(fen, "Rez-de-chaussée").Tag
        ' The level gets its own wall objects (NotSame) with the same geometry as the building's,
        ' as the matching end x of the third wall shows.
        Assert.Equal(6, niveau.listeMurs.Count)
        Assert.NotSame(maison.listeMurs(2), niveau.listeMurs(2))
        Assert.Equal(CType(maison.listeMurs(2), Mur).fin.x, CType(niveau.listeMurs(2), Mur).fin.x)
        ' Floor area and perimeter are worked out from the copied walls, so they match the
        ' building's shape.
        Assert.Equal(48.0, niveau.SurfacePlancher)
        Assert.Equal(32.0, niveau.Perimetre)
    End Sub
End Class
