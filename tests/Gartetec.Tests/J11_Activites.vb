Imports Gartetec
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTree
Imports Mono.Data.SqliteClient

''' <summary>
''' J11-J13: the activities of a room (from the price list, edited, imported).
''' </summary>
Public Class J11_Activites

    ''' <summary>
    ''' Ui.Executer in French Canadian, as MainProjet's load handler sets the forms' thread past the
    ''' licence check (the culture does not outlive one Invoke here).
    ''' </summary>
    Friend Shared Sub Executer(ByVal action As Action, ByVal ParamArray reponses() As Action(Of Form))
        Ui.Executer(Sub()
                        ' Under fr-CA the decimal separator is a comma, which is why the tests
                        ' type "2,5" and "0,5".
                        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("fr-ca")
                        action()
                    End Sub, reponses)
    End Sub

    ''' <summary>
    ''' Adds a division through the add-division pane, as the user fills it: type, parent, name, OK.
    ''' </summary>
    Friend Shared Function AjouterDivision(ByVal fen As MainBase, ByVal type As String, ByVal nom As String) As UltraTreeNode
        Dim noeud As UltraTreeNode = Nothing
        Executer(Sub()
                     ' The pane is opened through its handler; the type is then chosen and
                     ' RowSelected is raised by hand, as a mouse pick would raise it.
                     fen.AjoutDivision_Click(Nothing, Nothing)
                     Dim rangee As UltraGridRow = fen.ComboType.Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells(0).Value) = type)
                     rangee.Activated = True
                     fen.ComboType_RowSelected(fen.ComboType, New RowSelectedEventArgs(rangee))
                     ' The last row of the parent list is always taken, whatever the type chosen.
                     fen.ComboParent.Rows(fen.ComboParent.Rows.Count - 1).Activated = True
                     fen.ComboNom.Text = nom
                     fen.ComboGardeRobe.Text = ""
                     fen.OK_Click(Nothing, Nothing)
                     ' The new node is found by its text among all nodes in tree order; if two
                     ' nodes share a name, the first one is returned.
                     noeud = Noeuds(fen.Pieces.Nodes).First(Function(n) n.Text = nom)
                 End Sub)
        Return noeud
    End Function

    ''' <summary>
    ''' Answers a file dialog with the given file, as the user types it and clicks Open/Save.
    ''' </summary>
    Friend Shared Function Fichier(ByVal chemin As String) As Action(Of Form)
        ' Mono's file dialog: its file name box and its Open/Save button.
        Return Sub(f)
                   ' The exact-type test skips controls derived from ComboBox, so only a plain
                   ' editable combo box gets the path.
                   Ui.Tous(f).OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = chemin
                   ' The button is found by its English caption, "Open" or "Save".
                   Ui.Tous(f).OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Walks the nodes depth first, each node before its children. For Maison &gt; Rez-de-chaussée
    ''' &gt; Cuisine it yields Maison, then Rez-de-chaussée, then Cuisine, lazily.
    ''' </summary>
    Friend Shared Function Noeuds(ByVal liste As TreeNodesCollection) As IEnumerable(Of UltraTreeNode)
        Return liste.Cast(Of UltraTreeNode).SelectMany(Function(n) {n}.Concat(Noeuds(n.Nodes)))
    End Function

    ''' <summary>
    ''' A click on a button, as the mouse gives it (the editor's buttons take no focus).
    ''' </summary>
    Friend Shared Sub Clic(ByVal bouton As Control)
        ' OnClick is looked up on the control's runtime type, so an override is the one that runs;
        ' any button without such a method makes GetMethod return Nothing and Invoke throw.
        bouton.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(bouton, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Types text in a grid cell and leaves the row, as the user does.
    ''' </summary>
    Friend Shared Sub Saisir(ByVal grille As UltraGrid, ByVal rangee As UltraGridRow, ByVal colonne As String, ByVal texte As String)
        ' Pending messages are handled first, so the grid reflects earlier changes before the cell
        ' is activated.
        Application.DoEvents()
        rangee.Cells(colonne).Activate()
        grille.PerformAction(UltraGridAction.EnterEditMode)
        grille.EditingControl.Text = texte
        ' Leaving edit mode writes the text into the cell, and CommitRow then ends the row's edit,
        ' as leaving the row does.
        grille.PerformAction(UltraGridAction.ExitEditMode)
        grille.PerformAction(UltraGridAction.CommitRow)
    End Sub

    ''' <summary>
    ''' A new project with one room (building, level, room) of the given wall surface, the room active.
    ''' </summary>
    Friend Shared Function AvecPiece(ByRef piece As UltraTreeNode, Optional ByVal surfaceMurs As Double = 0) As MainBase
        Dim fen As MainBase = Programme.Demarrer()
        AjouterDivision(fen, "Bâtiment", "Maison")
        AjouterDivision(fen, "Niveau", "Rez-de-chaussée")
        piece = AjouterDivision(fen, "Pièce", "Cuisine")
        ' A ByRef parameter cannot be used inside a lambda in VB, so the node is copied to a local
        ' variable first.
        Dim p As UltraTreeNode = piece
        ' The wall surface is set before the room is made active. Tests that give 40 read it back
        ' through formulas or the walls check.
        CType(p.Tag, Node).SurfaceMurs = surfaceMurs
        Executer(Sub() fen.Pieces.ActiveNode = p)
        Return fen
    End Function

    ''' <summary>
    ''' A price-list item made in the editor's shipped category: a sub-category and an item through
    ''' the editor's buttons, named, with the unit cost of its labour line.
    ''' </summary>
    Friend Shared Sub CreerItem(ByVal fen As MainBase, ByVal nom As String, ByVal coutMD As String)
        Dim ai As AjoutItem2 = fen.fenetreAjoutItem
        Executer(Sub()
                     ai.Show()
                     ' A sub-category is added only on the first call in a project; later items go
                     ' into the same one. That is why the first item is numbered 1.1.1 and the
                     ' next 1.1.2.
                     If ai.SousCategData.Rows.Count = 0 Then Clic(ai.AjoutSCatBouton)
                     Clic(ai.AjoutItemBouton)
                     ' Focus moves into the name box and then out of it to the notes, as a user's
                     ' typing does, so handlers tied to those focus changes run.
                     ai.nomItemText.Focus()
                     ai.nomItemText.Text = nom
                     ai.NotesText.Focus()
                     ' Row 1 is the labour line: the first activity test reads it back as the
                     ' second cost line, with TypeCout "Main d'oeuvre".
                     Saisir(ai.TableauCouts, ai.TableauCouts.Rows(1), "Coût unitaire", coutMD)
                 End Sub)
    End Sub

    ''' <summary>
    ''' The user picks the item named nom in the editor's list and clicks Accept.
    ''' </summary>
    Friend Shared Sub Accepter(ByVal fen As MainBase, ByVal nom As String)
        Dim ai As AjoutItem2 = fen.fenetreAjoutItem
        Executer(Sub()
                     ' First throws if no item in the editor's list has that name.
                     Dim rangee As UltraGridRow = ai.ItemsList.Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("Nom").Value) = nom)
                     rangee.Activate()
                     rangee.Selected = True
                     Clic(ai.Accept)
                 End Sub)
    End Sub

    ''' <summary>
    ''' The rows of a query on the working copy, after the program writes it (dumpHD, as on save).
    ''' </summary>
    Friend Shared Function Lire(ByVal fen As MainBase, ByVal sql As String, Optional ByVal fichier As String = "projet.db") As List(Of Object())
        ' Each call writes the project out again, so the query sees every change made up to that
        ' point.
        Executer(Sub() fen.dumpHD())
        Dim lignes As New List(Of Object())
        ' A separate Mono SQLite connection opens the written file under the current directory's
        ' db folder.
        Using conn As New SqliteConnection("URI=file:" & Path.Combine(VarGlob.currentDirectory, "db", fichier) & ",version=3")
            conn.Open()
            Dim cmd As SqliteCommand = conn.CreateCommand()
            cmd.CommandText = sql
            Dim lecteur As SqliteDataReader = cmd.ExecuteReader()
            While lecteur.Read()
                ' Each row becomes an array of its values in column order, so the tests compare
                ' them by position.
                Dim valeurs(lecteur.FieldCount - 1) As Object
                For i As Integer = 0 To lecteur.FieldCount - 1
                    valeurs(i) = lecteur(i)
                Next
                lignes.Add(valeurs)
            End While
            lecteur.Close()
        End Using
        Return lignes
    End Function

    <Fact>
    Public Sub J11_un_item_de_la_liste_de_prix_devient_une_activite_de_la_piece()
        Dim piece As UltraTreeNode = Nothing
        Dim fen As MainBase = AvecPiece(piece)
        CreerItem(fen, "Gypse 1/2", "35")
        Accepter(fen, "Gypse 1/2")
        Dim tableau As UltraGrid = fen.fenetreProprietesPiece.TableauActivites
        Assert.Equal(1, tableau.Rows.Count)
        Assert.Equal("Gypse 1/2", tableau.Rows(0).Cells("NomItem").Value)
        Dim lignes = Lire(fen, "SELECT a.NomItem, a.NoItem, c.TypeCout, c.CoutUnitaire FROM Activites a JOIN CoutsActivite c ON c.NoActivite = a.NoActivite ORDER BY c.NoLigne")
        Assert.Equal(2, lignes.Count)
        Assert.Equal({"Gypse 1/2", "1.1.1", "Main d'oeuvre", 35.0}, lignes(1))
        ' The bottom row of the activity list (code box, delete button, Total) lies inside the main window's MDI area, top
        ' to bottom along its left edge (the program keeps the list 796 pixels wide and crops its right in a narrower area).
        Dim dedans As New List(Of Boolean)
        Executer(Sub()
                     ' Single throws unless the main window has exactly one MdiClient.
                     Dim mdi As MdiClient = fen.Controls.OfType(Of MdiClient).Single()
                     Dim zone As Rectangle = mdi.RectangleToScreen(mdi.ClientRectangle)
                     For Each c As Control In {fen.fenetreProprietesPiece.EntreeCodeText, fen.fenetreProprietesPiece.SupprActivite, fen.fenetreProprietesPiece.totalCouts}
                         Dim r As Rectangle = c.Parent.RectangleToScreen(c.Bounds)
                         ' Bottom is exclusive, so Bottom − 1 is the last pixel row. Both left
                         ' corners of each control must lie inside the area.
                         dedans.Add(zone.Contains(r.Location) AndAlso zone.Contains(r.Left, r.Bottom - 1))
                     Next
                 End Sub)
        Assert.Equal({True, True, True}, dedans)
    End Sub

    <Fact>
    Public Sub J12_les_couts_et_la_formule_donnent_les_totaux_de_l_activite()
        Dim piece As UltraTreeNode = Nothing
        Dim fen As MainBase = AvecPiece(piece, 40)
        CreerItem(fen, "Peinture", "2")
        Accepter(fen, "Peinture")
        Dim pp As ProprietesPiece = fen.fenetreProprietesPiece
        Executer(Sub()
                     ' Row 0 is the material line: 10 × 2,5 gives the 25 in "Matériel", and labour
                     ' and material together make 45.
                     Saisir(pp.TableauCouts, pp.TableauCouts.Rows(0), "Quantité", "10")
                     Saisir(pp.TableauCouts, pp.TableauCouts.Rows(0), "Coût unitaire", "2,5")
                 End Sub)
        Dim activite As UltraGridRow = pp.TableauActivites.Rows(0)
        Assert.Equal(25.0, CDbl(activite.Cells("Matériel").Value))
        ' The labour line, still at 0, takes the material quantity: 10 x 2.
        Assert.Equal(20.0, CDbl(activite.Cells("Main d'oeuvre").Value))
        Assert.Equal(45.0, CDbl(activite.Cells("Total").Value))
        ' The expert formula: the room's wall surface through its named reference.
        Executer(Sub() Clic(Ui.Tous(pp.FormuleText).OfType(Of Button).First()),
                    Sub(f)
                        ' Setting DialogResult on a dialog shown modally closes it with that
                        ' result.
                        Ui.Tous(f).OfType(Of TextBox).First(Function(t) t.Multiline).Text = "[//_Surface murs]"
                        f.DialogResult = DialogResult.OK
                    End Sub)
        Assert.Equal("[//_Surface murs]", activite.Cells("Formule").Value)
        ' The formula yields the 40 of wall surface given to AvecPiece, and labour becomes 40 × 2
        ' = 80.
        Assert.Equal(40.0, CDbl(activite.Cells("FormuleResultat").Value))
        Assert.Equal(80.0, CDbl(activite.Cells("Main d'oeuvre").Value))
        Dim lignes = Lire(fen, "SELECT Formule, TotalMainDOeuvre, TotalTotal FROM Activites")
        ' Total is taken from the grid, so the saved TotalTotal must match whatever the grid
        ' shows.
        Assert.Equal({"[//_Surface murs]", 80.0, CDbl(activite.Cells("Total").Value)}, lignes(0))
    End Sub

    <Fact>
    Public Sub J13_les_activites_cochees_d_une_autre_piece_sont_importees()
        Dim cuisine As UltraTreeNode = Nothing
        Dim fen As MainBase = AvecPiece(cuisine)
        CreerItem(fen, "Gypse 1/2", "35")
        CreerItem(fen, "Peinture", "2")
        Accepter(fen, "Gypse 1/2")
        Accepter(fen, "Peinture")
        Dim salon As UltraTreeNode = AjouterDivision(fen, "Pièce", "Salon")
        Dim pp As ProprietesPiece = fen.fenetreProprietesPiece
        Executer(Sub()
                     ' Salon is made active before the import window opens, so it is the room that
                     ' receives the activities.
                     fen.Pieces.ActiveNode = salon
                     Clic(pp.TransferButton)
                 End Sub,
                 Sub(f)
                     Dim imp As ImporterActivites = CType(f, ImporterActivites)
                     imp.Pieces.ActiveNode = Noeuds(imp.Pieces.Nodes).First(Function(n) n.Text = "Cuisine")
                     ' Activities come checked; the user unchecks the one to leave.
                     imp.DataActivites.Rows.Cast(Of Infragistics.Win.UltraWinDataSource.UltraDataRow).First(Function(r) CStr(r.GetCellValue("NomItem")) = "Gypse 1/2").SetCellValue("Transferer", False)
                     Clic(imp.GoButton)
                 End Sub)
        Assert.Equal({"Peinture"}, pp.TableauActivites.Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("NomItem").Value)))
        Dim lignes = Lire(fen, "SELECT p.Nom, a.NomItem FROM Activites a JOIN PiecesEtNiveaux p ON p.NoPiece = a.NoPiece ORDER BY p.Nom, a.Ordre")
        ' Rows are ordered by room name, then by order within the room. The kitchen keeps both of
        ' its activities, and Salon gets only the one left checked.
        Assert.Equal({"Cuisine|Gypse 1/2", "Cuisine|Peinture", "Salon|Peinture"}, lignes.Select(Function(l) l(0) & "|" & l(1)))
    End Sub
    <Fact>
    Public Sub J11_la_barre_des_favoris_ajoute_l_item_a_la_piece_et_le_retire_en_mode_suppression()
        Dim piece As UltraTreeNode = Nothing
        Dim fen As MainBase = AvecPiece(piece)
        CreerItem(fen, "Gypse 1/2", "35")
        Dim ai As AjoutItem2 = fen.fenetreAjoutItem
        Executer(Sub()
                     ai.ItemsList.Rows(0).Activate()
                     Clic(ai.AjoutBarreItems)
                 End Sub)
        ' The bar's group key is the category number and the item key is the item number, here
        ' category 1 and item 1.1.1.
        Dim favori As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = fen.ListeItems.Groups("1").Items("1.1.1")
        Assert.Equal("Gypse 1/2", favori.Text)
        Executer(Sub() fen.ListeItems_ItemClick(fen.ListeItems, New Infragistics.Win.UltraWinExplorerBar.ItemEventArgs(favori)))
        Dim activite As UltraGridRow = fen.fenetreProprietesPiece.TableauActivites.Rows.Cast(Of UltraGridRow).Single()
        ' A click on the favourite adds the item to the active room with its labour cost of 35.
        Assert.Equal({"1.1.1", "Gypse 1/2", "35"}, {CStr(activite.Cells("NoItem").Value), CStr(activite.Cells("NomItem").Value), CStr(activite.Cells("coutUniMD").Value)})
        Assert.Equal(1, Lire(fen, "SELECT NoItem FROM BarreItems WHERE NoCategItem = 1").Count)
        ' Delete mode: a click takes the item off the bar instead.
        Executer(Sub()
                     fen.SupprimerItem_Click(Nothing, Nothing)
                     fen.ListeItems_ItemClick(fen.ListeItems, New Infragistics.Win.UltraWinExplorerBar.ItemEventArgs(favori))
                 End Sub)
        Assert.Equal(1, fen.fenetreProprietesPiece.TableauActivites.Rows.Count)
        ' The check passes both when the group is gone and when only the item has left it.
        Assert.False(fen.ListeItems.Groups.Exists("1") AndAlso fen.ListeItems.Groups("1").Items.Exists("1.1.1"))
        Assert.Empty(Lire(fen, "SELECT NoItem FROM BarreItems"))
    End Sub
    <Fact>
    Public Sub J11_une_activite_par_son_code_porte_la_sous_categorie_de_sa_categorie_et_sans_code_elle_est_vierge()
        Dim piece As UltraTreeNode = Nothing
        Dim fen As MainBase = AvecPiece(piece)
        CreerItem(fen, "Gypse 1/2", "35")
        Dim ai As AjoutItem2 = fen.fenetreAjoutItem
        ' A second category whose sub-category has the same number (1) as the first one's.
        Executer(Sub()
                     ' A second category is made in the project, and the editor's category list is
                     ' reloaded so that it shows up as row 1.
                     fen.facade.ajouteItemComplet("Categories", "4", 1)
                     ai.loadCategories()
                     ai.CategoriesList.Rows(1).Selected = True
                     Clic(ai.AjoutSCatBouton)
                     Application.DoEvents()
                     Clic(ai.ModifSCatBouton)
                     ai.SousCategList.EditingControl.Text = "Planchers"
                     ai.SousCategList.PerformAction(UltraGridAction.ExitEditMode)
                     Clic(ai.AjoutItemBouton)
                     ai.nomItemText.Text = "Tuile"
                     ai.CodeText.Focus()
                     ai.CodeText.Text = "T1"
                     ai.NotesText.Focus()
                 End Sub)
        Dim pp As ProprietesPiece = fen.fenetreProprietesPiece
        Executer(Sub()
                     pp.EntreeCodeText.Text = "T1"
                     Clic(pp.AjoutActiviteVierge)
                     ' The first click finds the item coded T1 and empties the code box. The
                     ' second click, with the box now empty, adds a blank activity.
                     Clic(pp.AjoutActiviteVierge)
                 End Sub)
        Dim lignes = pp.TableauActivites.Rows.Cast(Of UltraGridRow).Select(Function(r) String.Join("|", {"NoItem", "NomItem", "categItem", "SousCategItem"}.Select(Function(c) CStr(r.Cells(c).Value))))
        ' 4.1.1 is category 4, its sub-category 1 and its first item. The sub-category shown is
        ' Planchers, not the first category's sub-category of the same number. The blank activity
        ' gets -1 and the default category and sub-category.
        Assert.Equal({"4.1.1|Tuile|Nouvelle catégorie|Planchers", "-1||Accessoires Divers|Autre"}, lignes)
        Assert.Equal("", pp.EntreeCodeText.Text)
    End Sub
    <Fact>
    Public Sub J12_fusionner_remplacer_l_item_puis_supprimer_l_activite()
        Dim piece As UltraTreeNode = Nothing
        Dim fen As MainBase = AvecPiece(piece)
        CreerItem(fen, "Gypse 1/2", "35")
        CreerItem(fen, "Plâtre", "12")
        Dim pp As ProprietesPiece = fen.fenetreProprietesPiece
        ' The same item twice, 10 then 5 sheets: merged into one activity of 15.
        For Each qte As String In {"10", "5"}
            Accepter(fen, "Gypse 1/2")
            ' Row 0 of the costs is the material line of the activity just accepted.
            Executer(Sub() Saisir(pp.TableauCouts, pp.TableauCouts.Rows(0), "Quantité", qte))
        Next
        Executer(Sub() Clic(pp.FusionActivites))
        Dim activite As UltraGridRow = pp.TableauActivites.Rows.Cast(Of UltraGridRow).Single()
        Assert.Equal(15.0, CDbl(activite.Cells("qteMat").Value))
        ' 15 sheets at 35: labour, whose own quantity is left at 0, takes the material's 15, so 15
        ' × 35 = 525.
        Assert.Equal(525.0, CDbl(activite.Cells("Total").Value))
        ' The item replaced by another of the price list: its costs come along.
        Executer(Sub() Clic(pp.ModifierItem),
                 Sub(f)
                     Dim ai As AjoutItem2 = CType(f, AjoutItem2)
                     Dim rangee As UltraGridRow = ai.ItemsList.Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("Nom").Value) = "Plâtre")
                     rangee.Activate()
                     rangee.Selected = True
                     ' The editor is opened by ModifierItem; choosing Plâtre replaces the item of
                     ' the activity in place of adding a new one.
                     Clic(ai.ChoisirPorteFen)
                 End Sub)
        activite = pp.TableauActivites.Rows(0)
        Assert.Equal({"1.1.2", "Plâtre", "12"}, {CStr(activite.Cells("NoItem").Value), CStr(activite.Cells("NomItem").Value), CStr(activite.Cells("coutUniMD").Value)})
        Assert.Equal({"Plâtre"}, Lire(fen, "SELECT NomItem FROM Activites").Select(Function(l) CStr(l(0))))
        ' Deleted after the warning: the room and the working copy have none left.
        Executer(Sub() Clic(pp.SupprActivite), Sub(f) f.DialogResult = DialogResult.Yes)
        Assert.Equal(0, pp.TableauActivites.Rows.Count)
        Assert.Empty(Lire(fen, "SELECT NomItem FROM Activites"))
    End Sub
    <Fact>
    Public Sub J12_cocher_les_murs_donne_la_quantite_de_la_surface_des_murs()
        Dim piece As UltraTreeNode = Nothing
        Dim fen As MainBase = AvecPiece(piece, 40)
        CreerItem(fen, "Peinture", "2")
        Accepter(fen, "Peinture")
        Dim pp As ProprietesPiece = fen.fenetreProprietesPiece
        Executer(Sub()
                     ' The box gets focus before being checked, as a user's click gives it.
                     pp.CheckMurs.Focus()
                     pp.CheckMurs.Checked = True
                 End Sub)
        Dim activite As UltraGridRow = pp.TableauActivites.Rows(0)
        Assert.True(CBool(activite.Cells("Murs").Value))
        ' The quantity is the room's 40 of wall surface, and 40 × 2 = 80.
        Assert.Equal({40.0, 80.0}, {CDbl(activite.Cells("qteMD").Value), CDbl(activite.Cells("Total").Value)})
        Assert.Contains("murs", CStr(activite.Cells("Description").Value).ToLower())
    End Sub
    <Fact>
    Public Sub J13_les_activites_d_une_piece_d_un_autre_projet_bfx_sont_importees()
        Dim cuisine As UltraTreeNode = Nothing
        Dim fen As MainBase = AvecPiece(cuisine)
        CreerItem(fen, "Gypse 1/2", "35")
        Accepter(fen, "Gypse 1/2")
        Dim autre As String = Path.Combine(Programme.Racine, "autre.bfx")
        ' The project is saved under another name through the file dialog, answered by Fichier.
        Executer(Sub() fen.enregistrerProjetSous(), Fichier(autre))
        Assert.True(File.Exists(autre))
        ' A new project, its own room, and the other project's room as the source.
        Programme.Cliquer(fen, "Nouveau Projet", Sub(f) CType(f, Nouveau).OK.PerformClick())
        AjouterDivision(fen, "Bâtiment", "Chalet")
        AjouterDivision(fen, "Niveau", "Étage")
        Dim salon As UltraTreeNode = AjouterDivision(fen, "Pièce", "Salon")
        Dim pp As ProprietesPiece = fen.fenetreProprietesPiece
        Dim sources As IEnumerable(Of Boolean) = Nothing
        Executer(Sub()
                     fen.Pieces.ActiveNode = salon
                     Clic(pp.TransferButton)
                 End Sub,
                 Sub(f)
                     Dim imp As ImporterActivites = CType(f, ImporterActivites)
                     ' Both choices of the source lie inside the option set.
                     sources = imp.SourceOption.Controls.Cast(Of RadioButton).Select(Function(r) imp.SourceOption.ClientRectangle.Contains(r.Bounds)).ToList()
                     ' Index 1 selects the other project as the source; ChoisirBouton then opens
                     ' the project list, which the last answer handles.
                     imp.SourceOption.CheckedIndex = 1
                     Clic(imp.ChoisirBouton)
                     imp.Pieces.ActiveNode = Noeuds(imp.Pieces.Nodes).First(Function(n) n.Text = "Cuisine")
                     Clic(imp.GoButton)
                 End Sub,
                 Sub(f)
                     Dim ouv As OuvertureProjet = CType(f, OuvertureProjet)
                     ' The first listed project is taken, and the import below finds Cuisine in
                     ' its tree.
                     ouv.TableauProjets.Rows(0).Activate()
                     Clic(ouv.OK)
                 End Sub)
        Assert.Equal({True, True}, sources)
        Assert.Equal({"Gypse 1/2"}, pp.TableauActivites.Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("NomItem").Value)))
        ' The activity arrives in Salon with the 35 cost it had in the saved project.
        Assert.Equal({"Salon|Gypse 1/2|35"}, Lire(fen, "SELECT p.Nom, a.NomItem, a.CoutUniMD FROM Activites a JOIN PiecesEtNiveaux p ON p.NoPiece = a.NoPiece").Select(Function(l) String.Join("|", l)))
    End Sub
    <Fact>
    Public Sub J12_le_temps_de_l_activite_suit_la_quantite_et_les_heures_par_unite()
        Dim piece As UltraTreeNode = Nothing
        Dim fen As MainBase = AvecPiece(piece)
        CreerItem(fen, "Vis", "1")
        Accepter(fen, "Vis")
        Dim pp As ProprietesPiece = fen.fenetreProprietesPiece
        ' Focus goes to the field, the text is set, and focus then moves on to the description, so
        ' leaving the field applies the value.
        Dim saisirChamp = Sub(champ As Control, texte As String)
                              Executer(Sub()
                                           champ.Focus()
                                           champ.Text = texte
                                           pp.DescriptionText.Focus()
                                       End Sub)
                          End Sub
        saisirChamp(pp.TempsQuantite, "3")
        saisirChamp(pp.TempsNbHeuresParUni, "0,5")
        ' 3 × 0.5 h = 1.5 h, shown as "1 h 30 min".
        Assert.Equal("1 h 30 min", pp.TempsNbHeures.Text.Trim())
        Assert.Equal(1.5, CDbl(pp.TableauActivites.Rows(0).Cells("TempsNbHeures").Value))
        ' Under a minute, the seconds alone.
        saisirChamp(pp.TempsNbHeuresParUni, "0,004")
        ' 3 × 0.004 h = 0.012 h = 43.2 seconds, shown as "43 sec".
        Assert.Equal("43 sec", pp.TempsNbHeures.Text.Trim())
    End Sub
    <Fact>
    Public Sub J12_une_activite_devenue_separateur_n_a_plus_de_couts()
        Dim piece As UltraTreeNode = Nothing
        Dim fen As MainBase = AvecPiece(piece)
        CreerItem(fen, "Gypse 1/2", "35")
        Accepter(fen, "Gypse 1/2")
        Dim pp As ProprietesPiece = fen.fenetreProprietesPiece
        Executer(Sub()
                     ' A quantity is set first, so the activity has a cost before it becomes a
                     ' separator.
                     Saisir(pp.TableauCouts, pp.TableauCouts.Rows(1), "Quantité", "2")
                     pp.Separateur.Checked = True
                 End Sub)
        Assert.Equal(0, pp.TableauCouts.Rows.Count)
        Assert.Equal(0.0, CDbl(pp.TableauActivites.Rows(0).Cells("Total").Value))
        ' The separator flag is stored as -1, the value of True converted to an integer in VB, and
        ' the total is 0.
        Assert.Equal({"-1|0"}, Lire(fen, "SELECT Separateur, TotalTotal FROM Activites").Select(Function(l) String.Join("|", l)))
        Assert.Empty(Lire(fen, "SELECT * FROM CoutsActivite"))
    End Sub
    <Fact>
    Public Sub J12_une_formule_experte_mal_formee_ne_change_pas_l_activite()
        Dim piece As UltraTreeNode = Nothing
        Dim fen As MainBase = AvecPiece(piece, 40)
        CreerItem(fen, "Peinture", "2")
        Accepter(fen, "Peinture")
        Dim pp As ProprietesPiece = fen.fenetreProprietesPiece
        Executer(Sub() Clic(Ui.Tous(pp.FormuleText).OfType(Of Button).First()),
                 Sub(f)
                     ' The formula ends on a lone operator.
                     Ui.Tous(f).OfType(Of TextBox).First(Function(t) t.Multiline).Text = "[//_Surface murs] *"
                     f.DialogResult = DialogResult.OK
                 End Sub)
        Dim activite As UltraGridRow = pp.TableauActivites.Rows(0)
        Assert.Equal("", pp.FormuleText.Text)
        Assert.Equal("", CStr(activite.Cells("Formule").Value))
        ' With no formula and no quantity, the labour cost of 2 leaves the total at 0.
        Assert.Equal(0.0, CDbl(activite.Cells("Total").Value))
    End Sub
    ''' <summary>
    ''' The first activity dragged onto the second one's row and dropped: the room's activities
    ''' come in the new order, in the grid and in the working copy.
    ''' </summary>
    <Fact>
    Public Sub J12_une_activite_glissee_sur_la_suivante_change_l_ordre()
        Dim piece As UltraTreeNode = Nothing
        Dim fen As MainBase = AvecPiece(piece)
        CreerItem(fen, "Gypse 1/2", "35")
        CreerItem(fen, "Peinture", "2")
        Accepter(fen, "Gypse 1/2")
        Accepter(fen, "Peinture")
        Dim pp As ProprietesPiece = fen.fenetreProprietesPiece
        Executer(Sub()
                     Dim tableau As UltraGrid = pp.TableauActivites
                     ' The grid painted, as the user sees it before dragging.
                     Application.DoEvents()
                     Dim source As UltraGridRow = tableau.Rows(0)
                     source.Activate()
                     source.Selected = True
                     Dim cible As Rectangle = tableau.Rows(1).GetUIElement().Rect
                     ' The drop point is the middle of the second row, in screen coordinates as
                     ' drag events carry them.
                     Dim ecran As Point = tableau.PointToScreen(New Point(cible.X + cible.Width \ 2, cible.Y + cible.Height \ 2))
                     Dim donnees As New DataObject(source)
                     ' Each drag event carries the source row, no keys held, the drop point, Move
                     ' as the allowed effect and the given current effect.
                     Dim lever = Sub(nom As String, effet As DragDropEffects) GetType(Control).GetMethod(nom, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(tableau, {New DragEventArgs(donnees, 0, ecran.X, ecran.Y, DragDropEffects.Move, effet)})
                     lever("OnDragOver", DragDropEffects.None)
                     ' DragOver comes first with no effect chosen yet, then DragDrop with Move.
                     lever("OnDragDrop", DragDropEffects.Move)
                 End Sub)
        Assert.Equal({"Peinture", "Gypse 1/2"}, pp.TableauActivites.Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("NomItem").Value)))
        Assert.Equal({"Peinture", "Gypse 1/2"}, Lire(fen, "SELECT NomItem FROM Activites ORDER BY Ordre").Select(Function(l) CStr(l(0))))
    End Sub
End Class
