' Connects the main window to the project, the item catalogue, and the piece and activity being
' edited. It holds a Projet for the open project file and an AccesItems for the catalogue, plus
' two cursors, pieceCourante and activiteCourante. selectPiece and setNoActiviteCourante must load
' these cursors before the members that use them. Most members only delegate. The rest rebuild the
' piece tree from the project database, move activities between grids and ArrayLists of
' activiteSimple, and write project details straight into the SQLite file. Many project edits
' enable the Enregistrer toolbar tool on fenetrePrin, which the owner must assign before those
' members run.
Imports Mono.Data.SqliteClient


Public Class FacadeControleur

    ''' <summary>
    ''' The owner sets this after construction. Many members read or change the tree, toolbar,
    ''' calculation bar and item bar reached through it, so none of them may run while it is
    ''' Nothing.
    ''' </summary>
    Public fenetrePrin As MainBase
    ''' <summary>
    ''' Built in New from the given path and never replaced in this class, so every project-level
    ''' call works on the same open project for the facade's whole lifetime.
    ''' </summary>
    Dim projetCourant As Projet
    ''' <summary>
    ''' Replaced on each selectPiece call. The members that pass dimensions, shape, walls, colour,
    ''' screenshots or activity order to it expect a piece to have been selected first.
    ''' </summary>
    Dim pieceCourante As Piece
    ''' <summary>
    ''' Replaced by setNoActiviteCourante. getActiviteCourante, supprCout and
    ''' setIndexMursSelectionnes use it directly, while getIndexMursSelectionnes and the two
    ''' surface-selection members check it for Nothing first.
    ''' </summary>
    Dim activiteCourante As Activite
    ''' <summary>
    ''' Catalogue access, created once in New. The members that only pass item edits to it leave the
    ''' Enregistrer tool untouched, because those edits are not part of the project file.
    ''' </summary>
    Dim bdItems As AccesItems
    Dim formatBD As System.Globalization.NumberFormatInfo

    Public Structure Item
        Dim noItem As Integer
        Dim nomItem As String
        Dim categorie As String
    End Structure

    ''' <summary>
    ''' Only the project, catalogue access and number format are built here. fenetrePrin stays
    ''' Nothing until the caller assigns it.
    ''' </summary>
    Public Sub New(ByVal pathFichier As String)
        projetCourant = New Projet(pathFichier)
        bdItems = New AccesItems
        formatBD = New System.Globalization.NumberFormatInfo
    End Sub

    Public Sub getListeItems(ByRef listeItems As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar)
        ' The project fills the explorer bar using the window's item tabs. The window's resize
        ' handler is then called directly, with Nothing as sender and arguments, so the bar lays
        ' itself out again around its new content.
        projetCourant.getListeItems(fenetrePrin.ListeItemsTabs, listeItems)
        fenetrePrin.ItemsBar_Resize(Nothing, Nothing)
    End Sub

    Public Sub ajouterNoeud(ByVal nom As String, ByVal parent As Integer, ByRef key As Integer, ByVal type As String)
        ' key is passed by reference straight through to the project, so any value the project
        ' writes into it reaches the caller. The Enregistrer tool is enabled only after the
        ' project call returns.
        projetCourant.ajouterNoeud(nom, parent, key, type)
        'enregistrer
        fenetrePrin.UltraToolbarsManager1.Tools.Item("Enregistrer").SharedProps.Enabled = True
    End Sub

    Public Sub modifierNoeud(ByVal key As Integer, ByVal nouveauParent As String, _
                             ByVal nouveauNom As String, ByVal nouveauCoutNoeud As Double, _
                             ByVal nouveauCoutEnfants As Double)
        ' The new parent, name and the two cost totals go to the project unchanged. This facade
        ' does not move or rename the tree node itself.
        projetCourant.modifierNoeud(key, nouveauParent, nouveauNom, nouveauCoutNoeud, nouveauCoutEnfants)
        'enregistrer
        fenetrePrin.UltraToolbarsManager1.Tools.Item("Enregistrer").SharedProps.Enabled = True
    End Sub

    Public Sub supprNoeud(ByVal key As Integer)
        ' After any deletion, the current Piece gets piece number -1 whichever node was removed,
        ' so selectPiece must have been called at least once before this member runs.
        projetCourant.supprNoeud(key)
        pieceCourante.noPiece = -1
        'enregistrer
        fenetrePrin.UltraToolbarsManager1.Tools.Item("Enregistrer").SharedProps.Enabled = True
    End Sub

    Public Sub getArbre(ByRef arbre As Infragistics.Win.UltraWinTree.UltraTree, _
                        ByRef nextNoPiece As Integer, ByRef nodesDeletees As ArrayList, _
                        ByRef activitesDeletees As ArrayList, ByRef nextNoActivite As Integer)
        ' Same as getArbreExterne, always reading projet.db from the db folder under the current
        ' directory. The counters and deletion lists are filled exactly as there.
        getArbreExterne(arbre, VarGlob.currentDirectory + "\db\projet.db", nextNoPiece, nodesDeletees, activitesDeletees, nextNoActivite)
    End Sub

    ''' <summary>
    ''' Rebuilds the whole tree and the calculation-sheet list from one project file. A node is
    ''' placed only once its parent is already in the tree, so the loop keeps cycling through the
    ''' pending list until every node is placed or none can be. Root nodes go at the top level.
    ''' Nodes whose parent never appears end up under the node keyed "0".
    ''' </summary>
    Public Sub getArbreExterne(ByRef arbre As Infragistics.Win.UltraWinTree.UltraTree, _
                               ByVal filePath As String, ByRef nextNoPiece As Integer, _
                               ByRef nodesDeletees As ArrayList, ByRef activitesDeletees As ArrayList, _
                               ByRef nextNoActivite As Integer)
        'recuperation db
        arbre.Nodes.Clear()
        ' Calculation-sheet entries are recreated by the loop below alongside the tree nodes, so
        ' the previous entries are dropped first to avoid doubles.
        fenetrePrin.BarreCalcul.Groups(0).Items.Clear()
        ' The project returns the Node objects read from filePath and writes the next piece and
        ' activity numbers and the deletion lists into the ByRef arguments.
        Dim listeNoeuds As ArrayList = projetCourant.getArbreExterne(filePath, nextNoPiece, nodesDeletees, activitesDeletees, nextNoActivite)

        Dim aAppA As New Infragistics.Win.Appearance
        aAppA.ForeColor = Color.White
        arbre.Nodes.Override.NodeAppearance = aAppA
        aAppA.ForeColor = Color.Black


        'Recuperer les noeuds
        Dim nouvNoeud As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim appA As Infragistics.Win.Appearance
        ' indice is the position in the pending list being tried. It wraps around so that skipped
        ' nodes are tried again on later passes.
        Dim iteration As Integer = 0
        Dim indice As Integer = 0
        ' Counts nodes skipped in a row since the last successful placement. Once it reaches the
        ' pending count, a full pass has placed nothing, so waiting longer cannot help.
        Dim sautsConsecutifs As Integer = 0
        ' Example with nodes C (parent B), B (parent A) and A (root), in that order. C and B are
        ' skipped (skips 1, 2), A is placed and removed, leaving [C, B] with indice 2 Mod 2 = 0. C
        ' is skipped again, B now finds A and is removed, leaving [C] at indice 0. C then finds B
        ' and the list empties, so parents may come after their children.
        While listeNoeuds.Count > 0

            iteration = iteration + 1
            nouvNoeud = New Infragistics.Win.UltraWinTree.UltraTreeNode
            nouvNoeud.Text = CType(listeNoeuds(indice), Node).Nom
            ' Key is the piece number, so children here and other members can find the node with
            ' GetNodeByKey. DataKey keeps the type as read from the file.
            nouvNoeud.Key = CType(listeNoeuds(indice), Node).NoPiece
            nouvNoeud.DataKey = CType(listeNoeuds(indice), Node).Type

            ' Tag holds the Node object itself. setDimensions, modifierImages, modifierNotes and
            ' nettoyage later cast it back to reach the piece's data.
            nouvNoeud.Tag = listeNoeuds(indice)


            appA = New Infragistics.Win.Appearance
            ' Rouge, Jaune and Vert pick image 0, 1 or 2 and a red, yellow or green second back
            ' colour. Any other value leaves a fresh, empty appearance.
            Select Case CType(listeNoeuds(indice), Node).Couleur
                Case "Rouge"
                    appA.Image = 0
                    appA.BackColor2 = Color.FromArgb(255, 0, 0)
                Case "Jaune"
                    appA.Image = 1
                    appA.BackColor2 = Color.FromArgb(255, 255, 0)
                Case "Vert"
                    appA.Image = 2
                    appA.BackColor2 = Color.FromArgb(0, 255, 0)
            End Select
            nouvNoeud.Override.NodeAppearance = appA

            ' "-1" as the parent number is the root marker, so such nodes never wait on another
            ' node.
            If CType(listeNoeuds(indice), Node).NoParent = "-1" Then
                'cas racine
                arbre.Nodes.Add(nouvNoeud)
            Else
                'recherche parent
                If arbre.GetNodeByKey(CType(listeNoeuds(indice), Node).NoParent) Is Nothing Then
                    ' The parent counts as lost when this is the last node left, or when every
                    ' remaining node has been skipped in a row. Otherwise the parent may still be
                    ' placed, so the node is skipped instead.
                    If listeNoeuds.Count = 1 OrElse sautsConsecutifs >= listeNoeuds.Count Then  'donc noeud est le dernier, et son parent n'est pas trouvable...
                        ' With [X whose parent is absent, Y under X], X is skipped once and Y
                        ' once. X then reaches two skips in a list of two, is shown in this
                        ' message and placed under "0". Y then finds X normally on the next pass.
                        MessageBox.Show("Erreur: Impossible de trouver ou placer la pièce " & CType(listeNoeuds(indice), Node).Nom & ". Elle sera ajoutée à la fin du projet. SVP contacter le support technique si vous avez besoin d'aide")
                        ' The Node in Tag is retagged as a building, but DataKey above still holds
                        ' the type read from the file. For the last node, Exit While then skips the
                        ' spreadsheet check and the RemoveAt below; otherwise it is removed below.
                        CType(listeNoeuds(indice), Node).Type = "Bâtiment"
                        ' Orphans are attached under the node keyed "0", which must already be in
                        ' the tree when the first orphan is met.
                        arbre.GetNodeByKey("0").Nodes.Add(nouvNoeud)
                        If listeNoeuds.Count = 1 Then
                            Exit While
                        End If
                    Else
                        ' Skipping moves to the next pending node, wrapping to 0 after the end,
                        ' and leaves this one in the list for a later pass.
                        indice = (indice + 1) Mod listeNoeuds.Count
                        sautsConsecutifs = sautsConsecutifs + 1
                        Continue While
                    End If

                Else
                    arbre.GetNodeByKey(CType(listeNoeuds(indice), Node).NoParent).Nodes.Add(nouvNoeud)
                End If
            End If

            ' Any placement, including an orphan placement, restarts the skip count, so the next
            ' stall is measured from this point.
            sautsConsecutifs = 0

            'cas ou la piece courrante est une feuille de calcul
            If CType(listeNoeuds(indice), Node).Type = "Feuille de calcul" Then
                ' A calculation sheet also appears in the calculation bar under the same key and
                ' text. Its tree node is hidden rather than left out, so nodes whose parent it is
                ' can still find it by key.
                Dim nouvItem As New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
                nouvItem.Text = CType(listeNoeuds(indice), Node).Nom
                nouvItem.Key = CType(listeNoeuds(indice), Node).NoPiece
                fenetrePrin.BarreCalcul.Groups(0).Items.Add(nouvItem)
                nouvNoeud.Visible = False
            End If

            'retirer noeud traite de la liste.
            If (listeNoeuds.Count > 0) Then
                ' After removal the next node slides into the same position, so indice can stay.
                ' The Mod only wraps it back to 0 when the removed node was the last in the list.
                listeNoeuds.RemoveAt(indice)
                If listeNoeuds.Count > 0 Then
                    indice = indice Mod listeNoeuds.Count
                End If
            End If
        End While


        ' Makes the first top-level node active, so the file is expected to contain at least one
        ' root.
        arbre.ActiveNode = CType(arbre.Nodes(0), Infragistics.Win.UltraWinTree.UltraTreeNode)
    End Sub


    Public Sub getActivitesRecentes(ByRef barreActions As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar)
        ' Builds a single entry with fixed text and key "1" inside a headerless group titled
        ' "Type". Each call appends one more such group to the given bar.
        Dim newItem As New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim newGroup As New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup

        newItem.Text = "Peinturer couche de fond au plafond et murs"
        newItem.Key = CType(1, String)

        newGroup.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {newItem})
        newGroup.Settings.HeaderVisible = Infragistics.Win.DefaultableBoolean.[False]
        newGroup.Text = "Type"

        barreActions.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {newGroup})

    End Sub


    ''' <summary>
    ''' Reads cells 1 to 5 of a grid row as length, width, height, interior walls and offset. It
    ''' appends them to the dimension list of the Node behind the tree's active node.
    ''' </summary>
    Public Sub setDimensions(ByRef rangee As Infragistics.Win.UltraWinDataSource.UltraDataRow)
        'recuperer
        Dim dims As New longLargHaut()

        ' Each empty cell (DBNull) becomes 0 rather than failing the Double conversion, so a
        ' partly filled row still yields a full set of five numbers.
        If rangee.GetCellValue(1) Is DBNull.Value Then
            dims.longueur = CDbl(0)
        Else
            dims.longueur = CDbl(rangee.GetCellValue(1))
        End If

        If rangee.GetCellValue(2) Is DBNull.Value Then
            dims.largeur = CDbl(0)
        Else
            dims.largeur = CDbl(rangee.GetCellValue(2))
        End If

        If rangee.GetCellValue(3) Is DBNull.Value Then
            dims.hauteur = CDbl(0)
        Else
            dims.hauteur = CDbl(rangee.GetCellValue(3))
        End If

        If rangee.GetCellValue(4) Is DBNull.Value Then
            dims.mursInt = CDbl(0)
        Else
            dims.mursInt = CDbl(rangee.GetCellValue(4))
        End If

        If rangee.GetCellValue(5) Is DBNull.Value Then
            dims.decalage = CDbl(0)
        Else
            dims.decalage = CDbl(rangee.GetCellValue(5))
        End If

        'entrer
        If fenetrePrin.Pieces.ActiveNode IsNot Nothing Then
            ' With no active tree node, the values read above are simply not stored, yet the
            ' Enregistrer tool below is still enabled.
            CType(fenetrePrin.Pieces.ActiveNode.Tag, Node).Dimensions.Add(dims)
        End If

        'enregistrer
        fenetrePrin.UltraToolbarsManager1.Tools.Item("Enregistrer").SharedProps.Enabled = True
    End Sub

    ''' <summary>
    ''' Unlike the grid-row overload, this one writes to the current Piece rather than to a tree
    ''' Node. index selects the entry that Piece.setDimensions works on.
    ''' </summary>
    Public Sub setDimensions(ByVal index As Integer, ByRef dimensions As longLargHaut)
        'entrer
        pieceCourante.setDimensions(index, dimensions)

        'enregistrer
        fenetrePrin.UltraToolbarsManager1.Tools.Item("Enregistrer").SharedProps.Enabled = True
    End Sub

    Public Sub setSurfacesEtPerim(ByVal plancher As Double, ByVal plafond As Double, ByVal murs As Double, ByVal perimetre As Double, ByVal volume As Double)
        pieceCourante.setSurfacesEtPerim(plancher, plafond, murs, perimetre, volume)
        'pas d'enregistrement, car calcule en meme temps que l'ajout/suppression/modification d'une dimension
    End Sub

    Public Sub setAjustements(ByVal endroit As String, ByVal ajustement As Double)
        ' endroit names the surface that the adjustment applies to and is passed to the current
        ' Piece as-is.
        pieceCourante.setAjustements(endroit, ajustement)

        'enregistrer
        fenetrePrin.UltraToolbarsManager1.Tools.Item("Enregistrer").SharedProps.Enabled = True
    End Sub


    Public Sub selectPiece(ByVal noPiece As Integer)
        ' Loads a fresh Piece for noPiece from the default project database each time. Any unsaved
        ' state held by the previous Piece object is not carried over.
        pieceCourante = New Piece(VarGlob.currentDirectory & "\db\projet.db", noPiece)
    End Sub

    Public Sub setTypeActivite(ByVal noItemComplet As String, ByVal nouveauType As String)
        ' Catalogue-only change, so the project's save state is not touched.
        bdItems.setTypeActivite(noItemComplet, nouveauType)
    End Sub

    Public Sub setItem()

    End Sub

    Public Sub setLieux()

    End Sub

    Public Sub setNoActiviteCourante(ByVal noActivite As Integer)
        ' Loads a fresh Activite for noActivite from the default project database. The cost-table
        ' and wall-selection members below then work on it.
        activiteCourante = New Activite(noActivite, VarGlob.currentDirectory & "\db\projet.db")
    End Sub

    Public Sub getActiviteCourante(ByRef tableauCoutsData As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        ' Takes the cost lines of the current activity. setNoActiviteCourante must have run first.
        Dim tableauCouts As ArrayList = activiteCourante.getTableauCouts()

        tableauCoutsData.Rows.Clear()

        For i = 0 To tableauCouts.Count - 1
            ' Columns are filled by position: a leading False, then line number, cost type,
            ' quantity, units, unit cost, total and automatic-quantity flag. The data source's
            ' columns must keep that order.
            tableauCoutsData.Rows.Add(False, CType(tableauCouts(i), StructCouts).noLigne, CType(tableauCouts(i), StructCouts).typeCout, CType(tableauCouts(i), StructCouts).quantite, CType(tableauCouts(i), StructCouts).unites, CType(tableauCouts(i), StructCouts).coutUnitaire, CType(tableauCouts(i), StructCouts).totalCout, CType(tableauCouts(i), StructCouts).quantiteAuto)
        Next
    End Sub

    Public Sub setVariables(ByRef variablesList As ArrayList, ByRef tableauVariables As Infragistics.Win.UltraWinGrid.UltraGrid)
        ' The list is emptied and refilled from the grid, so it always mirrors the grid's rows in
        ' their current order.
        variablesList.Clear()
        For i = 0 To tableauVariables.Rows.Count - 1
            ' Each variable is stored as a two-element Object array holding the Description and
            ' Valeur cell values.
            variablesList.Add(New Object() {tableauVariables.Rows(i).Cells("Description").Value, _
                                            tableauVariables.Rows(i).Cells("Valeur").Value})
        Next

    End Sub

    Public Sub getVariables(ByRef dataVariables As Infragistics.Win.UltraWinDataSource.UltraDataSource, ByRef variablesList As ArrayList)
        ' Inverse of setVariables: every stored pair is added after a leading False, one data row
        ' per list entry.
        dataVariables.Rows.Clear()

        For i = 0 To variablesList.Count - 1
            dataVariables.Rows.Add(False, variablesList(i))
        Next
    End Sub

    Public Sub setListeActivites(ByRef activitesList As ArrayList, ByRef activites As Infragistics.Win.UltraWinGrid.UltraGrid)
        ' Replaces the list contents with one activiteSimple per grid row, reading each cell by
        ' column name. Column renames in the grid must be mirrored here.
        activitesList.Clear()

        Dim unTempo As activiteSimple
        For i = 0 To activites.Rows.Count - 1
            unTempo = New activiteSimple()
            unTempo.noActivite = activites.Rows(i).Cells("NoActivite").Value
            unTempo.description = activites.Rows(i).Cells("Description").Value
            unTempo.totalMateriel = activites.Rows(i).Cells("Matériel").Value
            unTempo.totalMainDOeuvre = activites.Rows(i).Cells("Main d'oeuvre").Value
            unTempo.totalDivers = activites.Rows(i).Cells("Divers").Value
            unTempo.totalTotal = activites.Rows(i).Cells("Total").Value
            unTempo.typeActivite = activites.Rows(i).Cells("TypeActivite").Value
            unTempo.noItem = activites.Rows(i).Cells("NoItem").Value
            unTempo.nomItem = activites.Rows(i).Cells("NomItem").Value
            unTempo.plafond = activites.Rows(i).Cells("Plafond").Value
            unTempo.plancher = activites.Rows(i).Cells("Plancher").Value
            unTempo.murs = activites.Rows(i).Cells("Murs").Value
            unTempo.perimetre = activites.Rows(i).Cells("Perimetre").Value
            unTempo.autre = activites.Rows(i).Cells("AutreLieu").Value
            unTempo.qteMat = activites.Rows(i).Cells("qteMat").Value
            unTempo.unitesMat = activites.Rows(i).Cells("unitesMat").Value
            unTempo.coutUniMat = activites.Rows(i).Cells("coutUniMat").Value
            unTempo.qteMD = activites.Rows(i).Cells("qteMD").Value
            unTempo.unitesMD = activites.Rows(i).Cells("unitesMD").Value
            unTempo.coutUniMD = activites.Rows(i).Cells("coutUniMD").Value
            unTempo.genererDesc = activites.Rows(i).Cells("GenererDesc").Value

            unTempo.pourcentPlancher = activites.Rows(i).Cells("PourcentPlancher").Value
            unTempo.pourcentPlafond = activites.Rows(i).Cells("PourcentPlafond").Value
            unTempo.pourcentMurs = activites.Rows(i).Cells("PourcentMurs").Value
            unTempo.pourcentPerimetre = activites.Rows(i).Cells("PourcentPerimetre").Value

            unTempo.sousCategItem = activites.Rows(i).Cells("SousCategItem").Value
            unTempo.ST = activites.Rows(i).Cells("ST").Value
            unTempo.categItem = activites.Rows(i).Cells("CategItem").Value

            ' ordre is the row's position in the grid rather than a stored cell value, so the list
            ' records the order the user sees at this moment.
            unTempo.ordre = i
            unTempo.separateur = activites.Rows(i).Cells("Separateur").Value

            unTempo.tempsNbHeuresParUni = activites.Rows(i).Cells("TempsNbHeuresParUni").Value
            unTempo.tempsUnites = activites.Rows(i).Cells("TempsUnites").Value
            unTempo.tempsQuantite = activites.Rows(i).Cells("TempsQuantite").Value
            unTempo.tempsNbHeures = activites.Rows(i).Cells("TempsNbHeures").Value
            unTempo.tempsQuantiteAuto = activites.Rows(i).Cells("TempsQuantiteAuto").Value
            unTempo.tempsCoutHoraire = activites.Rows(i).Cells("TempsCoutHoraire").Value

            unTempo.indexMursSelectionnes = activites.Rows(i).Cells("IndexMursSelectionnes").Value
            unTempo.surfaceSelectionneeBool = activites.Rows(i).Cells("SurfaceSelectionneeBool").Value

            unTempo.formule = activites.Rows(i).Cells("Formule").Value
            unTempo.formuleResultat = activites.Rows(i).Cells("FormuleResultat").Value
            unTempo.formuleUnites = activites.Rows(i).Cells("FormuleUnites").Value

            unTempo.fournitQte = activites.Rows(i).Cells("FournitQte").Value
            unTempo.fournitUnites = activites.Rows(i).Cells("FournitUnites").Value

            unTempo.insertCommeUnites = activites.Rows(i).Cells("InsertCommeUnites").Value
            unTempo.unitesAlloc = activites.Rows(i).Cells("UnitesAlloc").Value
            unTempo.transferer = activites.Rows(i).Cells("Transferer").Value

            ' Cost lines are rebuilt field by field into a new list, so the activiteSimple gets
            ' its own StructCouts entries rather than the collection held by the grid cell.
            unTempo.dataCouts = New ArrayList()

            ' The DataCouts cell must hold an enumerable of StructCouts. Any other element type
            ' fails the loop's conversion.
            For Each ligne As StructCouts In activites.Rows(i).Cells("DataCouts").Value
                unTempo.dataCouts.Add(New StructCouts(ligne.noLigne, ligne.typeCout, ligne.quantite, ligne.unites, ligne.coutUnitaire, ligne.totalCout, ligne.quantiteAuto))
            Next

            activitesList.Add(unTempo)
        Next

    End Sub

    Public Sub getListeActivites(ByRef activites As Infragistics.Win.UltraWinDataSource.UltraDataSource, ByRef activitesList As ArrayList)
        'recuperer
        activites.Rows.Clear()

        For i = 0 To activitesList.Count - 1
            ' Values are positional and must match the data source's column order. transferer sits
            ' right after coutUniMD, the cost list after tempsCoutHoraire, and an empty string
            ' fills the column between surfaceSelectionneeBool and formule.
            activites.Rows.Add(False, _
                               CType(activitesList(i), activiteSimple).noActivite, _
                               CType(activitesList(i), activiteSimple).description, _
                               CType(activitesList(i), activiteSimple).totalMateriel, _
                               CType(activitesList(i), activiteSimple).totalMainDOeuvre, _
                               CType(activitesList(i), activiteSimple).totalDivers, _
                               CType(activitesList(i), activiteSimple).totalTotal, _
                               CType(activitesList(i), activiteSimple).typeActivite, _
                               CType(activitesList(i), activiteSimple).noItem, _
                               CType(activitesList(i), activiteSimple).nomItem, _
                               CType(activitesList(i), activiteSimple).plancher, _
                               CType(activitesList(i), activiteSimple).plafond, _
                               CType(activitesList(i), activiteSimple).murs, _
                               CType(activitesList(i), activiteSimple).perimetre, _
                               CType(activitesList(i), activiteSimple).autre, _
                               CType(activitesList(i), activiteSimple).qteMat, _
                               CType(activitesList(i), activiteSimple).unitesMat, _
                               CType(activitesList(i), activiteSimple).coutUniMat, _
                               CType(activitesList(i), activiteSimple).qteMD, _
                               CType(activitesList(i), activiteSimple).unitesMD, _
                               CType(activitesList(i), activiteSimple).coutUniMD, _
                               CType(activitesList(i), activiteSimple).transferer, _
                               CType(activitesList(i), activiteSimple).genererDesc, _
                               CType(activitesList(i), activiteSimple).categItem, _
                               CType(activitesList(i), activiteSimple).ordre, _
                               CType(activitesList(i), activiteSimple).sousCategItem, _
                               CType(activitesList(i), activiteSimple).ST, _
                               CType(activitesList(i), activiteSimple).pourcentPlancher, _
                               CType(activitesList(i), activiteSimple).pourcentPlafond, _
                               CType(activitesList(i), activiteSimple).pourcentMurs, _
                               CType(activitesList(i), activiteSimple).pourcentPerimetre, _
                               CType(activitesList(i), activiteSimple).separateur, _
                               CType(activitesList(i), activiteSimple).tempsNbHeuresParUni, _
                               CType(activitesList(i), activiteSimple).tempsUnites, _
                               CType(activitesList(i), activiteSimple).tempsQuantite, _
                               CType(activitesList(i), activiteSimple).tempsNbHeures, _
                               CType(activitesList(i), activiteSimple).tempsQuantiteAuto, _
                               CType(activitesList(i), activiteSimple).tempsCoutHoraire, _
                                CType(activitesList(i), activiteSimple).dataCouts, _
                                CType(activitesList(i), activiteSimple).indexMursSelectionnes, _
                                CType(activitesList(i), activiteSimple).surfaceSelectionneeBool, _
                                "", _
                                CType(activitesList(i), activiteSimple).formule, _
                                CType(activitesList(i), activiteSimple).formuleResultat, _
                                CType(activitesList(i), activiteSimple).formuleUnites, _
                                CType(activitesList(i), activiteSimple).insertCommeUnites, _
                                CType(activitesList(i), activiteSimple).unitesAlloc, _
                                CType(activitesList(i), activiteSimple).fournitQte, _
                                CType(activitesList(i), activiteSimple).fournitUnites)
        Next
    End Sub

    Public Sub getDimensions(ByRef dimensions As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        Dim temptable As ArrayList

        ' Reads from the current Piece, so selectPiece must have been called first.
        temptable = pieceCourante.getDimensions
        dimensions.Rows.Clear()

        ' An empty list leaves the data source cleared with no rows.
        If temptable.Count = 0 Then
        Else
            For i = 0 To temptable.Count - 1
                ' Each row starts with True and an empty string before the five measures: length,
                ' width, height, interior walls and offset.
                dimensions.Rows.Add(True, _
                                "", _
                                CType(temptable(i), longLargHaut).longueur, _
                                CType(temptable(i), longLargHaut).largeur, _
                                CType(temptable(i), longLargHaut).hauteur, _
                                CType(temptable(i), longLargHaut).mursInt, _
                                CType(temptable(i), longLargHaut).decalage)
            Next i
        End If
    End Sub

    Public Sub getResultatsEtAju(ByRef PlancherVal As Object, ByRef PlafondVal As Object, ByRef MursVal As Object, ByRef PerimetreVal As Object, ByRef ajuPlancherVal As Object, ByRef ajuPlafondVal As Object, ByRef ajuMursVal As Object, ByRef ajuPerimetreVal As Object)
        ' All eight values are written by the current Piece into the ByRef Object arguments: four
        ' surface results and their four adjustments.
        pieceCourante.getResultatsEtAju(PlancherVal, PlafondVal, MursVal, PerimetreVal, ajuPlancherVal, ajuPlafondVal, ajuMursVal, ajuPerimetreVal)
    End Sub

    'Sub pour importer activite
    Public Sub importerActivite(ByRef listeActivites As ArrayList, ByVal futurIndex As Integer, ByVal actACopier As activiteSimple, ByRef nextNoActivite As Integer)

        'ajout dans le array en ordre
        listeActivites.Insert(futurIndex, New activiteSimple)
        ' Copies an existing activiteSimple into a new entry inserted at futurIndex, so the
        ' activities that followed move down one place. The blank entry is inserted first and then
        ' read back and filled in.
        Dim rowcreee As activiteSimple = CType(listeActivites(futurIndex), activiteSimple)

        ' The copy is numbered from nextNoActivite, which is read here and not advanced. Every
        ' other copied field keeps the source's value.
        rowcreee.noActivite = nextNoActivite
        rowcreee.description = actACopier.description
        rowcreee.totalMateriel = actACopier.totalMateriel
        rowcreee.totalMainDOeuvre = actACopier.totalMainDOeuvre
        rowcreee.totalDivers = actACopier.totalDivers
        rowcreee.totalTotal = actACopier.totalTotal
        rowcreee.typeActivite = actACopier.typeActivite
        rowcreee.noItem = actACopier.noItem
        rowcreee.nomItem = actACopier.nomItem
        rowcreee.plafond = actACopier.plafond
        rowcreee.plancher = actACopier.plancher
        rowcreee.murs = actACopier.murs
        rowcreee.perimetre = actACopier.perimetre
        rowcreee.autre = actACopier.autre
        rowcreee.qteMat = actACopier.qteMat
        rowcreee.unitesMat = actACopier.unitesMat
        rowcreee.coutUniMat = actACopier.coutUniMat
        rowcreee.qteMD = actACopier.qteMD
        rowcreee.unitesMD = actACopier.unitesMD
        rowcreee.coutUniMD = actACopier.coutUniMD
        rowcreee.genererDesc = actACopier.genererDesc
        rowcreee.indexMursSelectionnes = actACopier.indexMursSelectionnes
        rowcreee.surfaceSelectionneeBool = actACopier.surfaceSelectionneeBool
        rowcreee.pourcentPlancher = actACopier.pourcentPlancher
        rowcreee.pourcentPlafond = actACopier.pourcentPlafond
        rowcreee.pourcentMurs = actACopier.pourcentMurs
        rowcreee.pourcentPerimetre = actACopier.pourcentPerimetre
        rowcreee.sousCategItem = actACopier.sousCategItem
        rowcreee.ST = actACopier.ST
        rowcreee.categItem = actACopier.categItem
        rowcreee.ordre = actACopier.ordre
        rowcreee.separateur = actACopier.separateur
        rowcreee.tempsNbHeuresParUni = actACopier.tempsNbHeuresParUni
        rowcreee.tempsUnites = actACopier.tempsUnites
        rowcreee.tempsQuantite = actACopier.tempsQuantite
        rowcreee.tempsNbHeures = actACopier.tempsNbHeures
        rowcreee.tempsQuantiteAuto = actACopier.tempsQuantiteAuto
        rowcreee.tempsCoutHoraire = actACopier.tempsCoutHoraire
        rowcreee.fournitQte = actACopier.fournitQte
        rowcreee.fournitUnites = actACopier.fournitUnites
        rowcreee.formule = actACopier.formule
        rowcreee.formuleResultat = actACopier.formuleResultat
        rowcreee.formuleUnites = actACopier.formuleUnites
        ' The copy is never flagged for unit conversion, whatever the source says. Its cost lines
        ' are already converted below when the source asked for it.
        rowcreee.insertCommeUnites = False

        'enregistrer
        fenetrePrin.UltraToolbarsManager1.Tools.Item("Enregistrer").SharedProps.Enabled = True

        'ajout des couts dans le datacouts
        Dim datacoutslist As New ArrayList
        ' Cost lines are rebuilt one by one, so the copy gets its own list rather than the
        ' source's dataCouts collection.
        For Each row As StructCouts In actACopier.dataCouts
            'copier la row du cout
            Dim newrow As New StructCouts
            newrow.noLigne = row.noLigne
            newrow.typeCout = row.typeCout
            newrow.quantite = row.quantite
            newrow.unites = row.unites
            newrow.coutUnitaire = row.coutUnitaire
            newrow.totalCout = row.totalCout
            newrow.quantiteAuto = row.quantiteAuto


            'si on doit inserter les couts comme unites, on les modifies ici
            If actACopier.insertCommeUnites AndAlso newrow.unites <> "Heures" Then
                ' When the source is flagged, each non-hour line collapses to one unit in
                ' unitesAlloc, priced at the rounded-up total. For example, 3 units at 4.10 with
                ' total 12.30 become quantity 1, unit cost 13 and total 13, with automatic
                ' quantity off. Lines in "Heures" keep their original values.
                newrow.unites = actACopier.unitesAlloc
                newrow.coutUnitaire = Math.Ceiling(newrow.totalCout)
                newrow.totalCout = Math.Ceiling(newrow.totalCout)
                newrow.quantite = 1
                newrow.quantiteAuto = False
            End If

            datacoutslist.Add(newrow)
        Next

        'mettre les donnees dans l'activite copiee
        rowcreee.dataCouts = datacoutslist
    End Sub


    'Sub pour importer activite
    Public Sub importerActivite(ByRef listeActivites As ArrayList, ByVal futurIndex As Integer, ByVal rowACopier As Infragistics.Win.UltraWinDataSource.UltraDataRow, ByRef nextNoActivite As Integer)

        'ajout dans le array en ordre
        listeActivites.Insert(futurIndex, New activiteSimple)
        ' Same copy as the activiteSimple overload, but the source is a data row read by column
        ' name, with each value converted by CType to the field's type.
        Dim rowcreee As activiteSimple = CType(listeActivites(futurIndex), activiteSimple)

        ' As in the other overload, the new number comes from nextNoActivite, which is left
        ' unchanged here.
        rowcreee.noActivite = nextNoActivite
        rowcreee.description = CType(rowACopier.GetCellValue("Description"), String)
        rowcreee.totalMateriel = CType(rowACopier.GetCellValue("Matériel"), Double)
        rowcreee.totalMainDOeuvre = CType(rowACopier.GetCellValue("Main d'oeuvre"), Double)
        rowcreee.totalDivers = CType(rowACopier.GetCellValue("Divers"), Double)
        rowcreee.totalTotal = CType(rowACopier.GetCellValue("Total"), Double)
        rowcreee.typeActivite = CType(rowACopier.GetCellValue("TypeActivite"), String)
        rowcreee.noItem = CType(rowACopier.GetCellValue("NoItem"), String)
        rowcreee.nomItem = CType(rowACopier.GetCellValue("NomItem"), String)
        rowcreee.plafond = CType(rowACopier.GetCellValue("Plafond"), Integer)
        rowcreee.plancher = CType(rowACopier.GetCellValue("Plancher"), Integer)
        rowcreee.murs = CType(rowACopier.GetCellValue("Murs"), Integer)
        rowcreee.perimetre = CType(rowACopier.GetCellValue("Perimetre"), Integer)
        rowcreee.autre = CType(rowACopier.GetCellValue("AutreLieu"), String)
        rowcreee.qteMat = CType(rowACopier.GetCellValue("qteMat"), Double)
        rowcreee.unitesMat = CType(rowACopier.GetCellValue("unitesMat"), String)
        rowcreee.coutUniMat = CType(rowACopier.GetCellValue("coutUniMat"), Double)
        rowcreee.qteMD = CType(rowACopier.GetCellValue("qteMD"), Double)
        rowcreee.unitesMD = CType(rowACopier.GetCellValue("unitesMD"), String)
        rowcreee.coutUniMD = CType(rowACopier.GetCellValue("coutUniMD"), Double)
        rowcreee.genererDesc = CType(rowACopier.GetCellValue("GenererDesc"), Boolean)
        rowcreee.indexMursSelectionnes = CType(rowACopier.GetCellValue("IndexMursSelectionnes"), String)
        rowcreee.surfaceSelectionneeBool = CType(rowACopier.GetCellValue("SurfaceSelectionneeBool"), Boolean)
        rowcreee.pourcentPlancher = CType(rowACopier.GetCellValue("PourcentPlancher"), Double)
        rowcreee.pourcentPlafond = CType(rowACopier.GetCellValue("PourcentPlafond"), Double)
        rowcreee.pourcentMurs = CType(rowACopier.GetCellValue("PourcentMurs"), Double)
        rowcreee.pourcentPerimetre = CType(rowACopier.GetCellValue("PourcentPerimetre"), Double)
        rowcreee.sousCategItem = CType(rowACopier.GetCellValue("SousCategItem"), String)
        rowcreee.ST = CType(rowACopier.GetCellValue("ST"), Boolean)
        rowcreee.categItem = CType(rowACopier.GetCellValue("CategItem"), String)
        rowcreee.ordre = CType(rowACopier.GetCellValue("Ordre"), Integer)
        rowcreee.separateur = CType(rowACopier.GetCellValue("Separateur"), Boolean)
        rowcreee.tempsNbHeuresParUni = CType(rowACopier.GetCellValue("TempsNbHeuresParUni"), Double)
        rowcreee.tempsUnites = CType(rowACopier.GetCellValue("TempsUnites"), String)
        rowcreee.tempsQuantite = CType(rowACopier.GetCellValue("TempsQuantite"), Double)
        rowcreee.tempsNbHeures = CType(rowACopier.GetCellValue("TempsNbHeures"), Double)
        rowcreee.tempsQuantiteAuto = CType(rowACopier.GetCellValue("TempsQuantiteAuto"), Boolean)
        rowcreee.fournitQte = CType(rowACopier.GetCellValue("FournitQte"), Double)
        rowcreee.fournitUnites = CType(rowACopier.GetCellValue("FournitUnites"), String)
        rowcreee.formule = CType(rowACopier.GetCellValue("Formule"), String)
        rowcreee.formuleResultat = CType(rowACopier.GetCellValue("FormuleResultat"), Double)
        rowcreee.formuleUnites = CType(rowACopier.GetCellValue("FormuleUnites"), String)
        ' The flag is cleared on the copy. The source row's own InsertCommeUnites is still read
        ' below, for each cost line, to decide the conversion.
        rowcreee.insertCommeUnites = False
        rowcreee.tempsCoutHoraire = CType(rowACopier.GetCellValue("TempsCoutHoraire"), Double)

        'enregistrer
        fenetrePrin.UltraToolbarsManager1.Tools.Item("Enregistrer").SharedProps.Enabled = True

        'ajout des couts dans le datacouts
        Dim datacoutslist As New ArrayList
        ' The DataCouts cell must hold StructCouts items. The conversion rule below is the same as
        ' in the other overload, including the round-up of each total.
        For Each row As StructCouts In rowACopier.GetCellValue("DataCouts")
            'copier la row du cout
            Dim newrow As New StructCouts
            newrow.noLigne = row.noLigne
            newrow.typeCout = row.typeCout
            newrow.quantite = row.quantite
            newrow.unites = row.unites
            newrow.coutUnitaire = row.coutUnitaire
            newrow.totalCout = row.totalCout
            newrow.quantiteAuto = row.quantiteAuto

            'si on doit inserter les couts comme unites, on les modifies ici
            If CType(rowACopier.GetCellValue("InsertCommeUnites"), Boolean) AndAlso newrow.unites <> "Heures" Then
                ' Units come from the source row's UnitesAlloc cell. For example, a total of 7.2
                ' becomes one unit priced 8.
                newrow.unites = CType(rowACopier.GetCellValue("UnitesAlloc"), String)
                newrow.coutUnitaire = Math.Ceiling(newrow.totalCout)
                newrow.totalCout = Math.Ceiling(newrow.totalCout)
                newrow.quantite = 1
                newrow.quantiteAuto = False
            End If

            datacoutslist.Add(newrow)
        Next

        'mettre les donnees dans l'activite copiee
        rowcreee.dataCouts = datacoutslist
    End Sub

    'Sub pour ajouter activites 
    Public Sub ajouterActivite(ByVal futurIndex As Integer, ByRef dataActivites As Infragistics.Win.UltraWinDataSource.UltraDataSource, _
                               ByVal itemKey As String, ByVal itemText As String, _
                               ByVal typeActivite As String, _
                               ByVal autreLieu As String, ByVal categItem As String, ByVal sousCategItem As String, ByVal plancher As Boolean, _
                               ByVal plafond As Boolean, ByVal murs As Boolean, ByVal perimetre As Boolean, _
                               ByVal itemFournitQte As Double, ByVal itemFournitUnites As String, ByRef nextNoActivite As Integer)

        'recuperer
        Dim rowcreee As Infragistics.Win.UltraWinDataSource.UltraDataRow
        ' Inserts the new row at futurIndex with defaults in the column order that
        ' getListeActivites writes. These are zero totals, no cost list yet, transfer and
        ' description generation on, surface percentages 1, and time units "P.C." with automatic
        ' quantity.
        rowcreee = dataActivites.Rows.Insert(futurIndex, False, nextNoActivite, "", 0, 0, 0, 0, typeActivite, _
                          itemKey, itemText, plancher, plafond, _
                          murs, perimetre, "", 0, "", 0, _
                          0, "", 0, True, True, _
                          categItem, 0, sousCategItem, False, 1, 1, 1, _
                          1, False, 0, "P.C.", 0, 0, True, 0, Nothing, "", False, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, _
                               itemFournitQte, itemFournitUnites)

        'Si l'item est vide, on rentre juste les valeurs vides
        If itemKey = "" Or itemKey = "-1" Then
            ' Without a real item ("" or "-1"), the activity gets two zero cost lines instead of
            ' catalogue costs, so later code always finds a Matériel line at 0 and a Main d'oeuvre
            ' line at 1.
            Dim datacoutslist As New ArrayList

            'creation de la rangee de material vide
            Dim rangeeMat As New StructCouts
            rangeeMat.noLigne = 0
            rangeeMat.quantite = 0
            rangeeMat.unites = "P.C."
            ' Automatic quantity stays on, so quantities can still be derived from the piece's
            ' surfaces later.
            rangeeMat.quantiteAuto = True
            rangeeMat.totalCout = 0
            rangeeMat.typeCout = "Matériel"
            rangeeMat.coutUnitaire = 0

            datacoutslist.Add(rangeeMat)

            'creation de la rangee main d'oeuvre vide
            Dim rangeeMD As New StructCouts
            rangeeMD.noLigne = 1
            rangeeMD.quantite = 0
            rangeeMD.unites = "P.C."
            rangeeMD.quantiteAuto = True
            rangeeMD.totalCout = 0
            rangeeMD.typeCout = "Main d'oeuvre"
            rangeeMD.coutUnitaire = 0

            datacoutslist.Add(rangeeMD)

            ' The cost list is stored in the DataCouts cell, replacing the Nothing placed by the
            ' insert.
            rowcreee.SetCellValue("DataCouts", datacoutslist)

            ' The summary material and labour cells are reset to zero amounts in "P.C." units,
            ' matching the two blank cost lines.
            rowcreee.SetCellValue("qteMat", 0)
            rowcreee.SetCellValue("unitesMat", "P.C.")
            rowcreee.SetCellValue("coutUniMat", 0)
            rowcreee.SetCellValue("qteMD", 0)
            rowcreee.SetCellValue("unitesMD", "P.C.")
            rowcreee.SetCellValue("coutUniMD", 0)
            rowcreee.SetCellValue("Matériel", 0)
            rowcreee.SetCellValue("Main d'oeuvre", 0)
            rowcreee.SetCellValue("Divers", 0)
            rowcreee.SetCellValue("Total", 0)
        Else

            ' For a real item, the costs and time defaults come from the catalogue through
            ' getCoutsTempsItem. That call fills the list and the five ByRef values below.
            Dim dataCoutsList As New ArrayList

            Dim dataCoutsQtiteAuto As Boolean
            Dim dataCoutsQuantite As Double
            Dim dataCoutsUnites As String
            Dim dataCoutsHeuresParUni As Double
            Dim dataCoutsHeuresTotal As Double


            getCoutsTempsItem(itemKey, dataCoutsList, dataCoutsQtiteAuto, dataCoutsQuantite, dataCoutsUnites, dataCoutsHeuresParUni, dataCoutsHeuresTotal)

            rowcreee.SetCellValue("TempsQuantiteAuto", dataCoutsQtiteAuto)
            rowcreee.SetCellValue("TempsQuantite", dataCoutsQuantite)

            ' When the catalogue gives no time unit, the first cost line's unit is used instead.
            ' In VB a Nothing string also equals "", so an unset unit falls back the same way.
            If (dataCoutsUnites = "") And (dataCoutsList.Count > 0) Then
                rowcreee.SetCellValue("TempsUnites", CType(dataCoutsList(0), StructCouts).unites)
            Else
                rowcreee.SetCellValue("TempsUnites", dataCoutsUnites)
            End If

            ' Formula units follow the first cost line and stay as inserted when the item has no
            ' cost lines.
            If dataCoutsList.Count > 0 Then
                rowcreee.SetCellValue("FormuleUnites", CType(dataCoutsList(0), StructCouts).unites)
            End If

            rowcreee.SetCellValue("TempsNbHeuresParUni", dataCoutsHeuresParUni)
            rowcreee.SetCellValue("TempsNbHeures", dataCoutsHeuresTotal)
            rowcreee.SetCellValue("DataCouts", dataCoutsList)

        End If

        'enregistrer
        fenetrePrin.UltraToolbarsManager1.Tools.Item("Enregistrer").SharedProps.Enabled = True
    End Sub

    Public Sub supprActivite(ByVal noActivite As String)
        ' The project removes the activity by number. The grid row, if any, is not touched here.
        projetCourant.supprActivite(noActivite)

        'enregistrer
        fenetrePrin.UltraToolbarsManager1.Tools.Item("Enregistrer").SharedProps.Enabled = True
    End Sub

    Public Sub getItemsComplets(ByVal listeCompleteRows As Infragistics.Win.UltraWinDataSource.UltraDataRowsCollection, _
                                ByVal typeDonnees As String, _
                                Optional ByVal noParent As String = "", Optional ByVal noGrandParent As String = "")
        ' Reads catalogue entries of the given data type into the rows collection. The optional
        ' parent and grandparent numbers default to empty strings and are passed on unchanged.
        bdItems.getItemsComplets(listeCompleteRows, typeDonnees, noParent, noGrandParent)
    End Sub

    Public Sub ajouteItemComplet(ByVal typeDonnees As String, ByVal numero As String, _
                     ByVal ordre As Integer, Optional ByVal noParent As String = "", Optional ByVal noGrandParent As String = "")

        ' Adds a catalogue entry at position ordre under the optional parent and grandparent
        ' numbers. Catalogue changes leave the project save state alone.
        bdItems.ajouteItemComplet(typeDonnees, numero, ordre, noParent, noGrandParent)
    End Sub

    Public Sub supprItemComplet(ByVal numero As String, ByVal typeDonnees As String, Optional ByVal noParent As String = "", Optional ByVal noGrandParent As String = "")
        ' Catalogue deletion, with the same optional parent and grandparent arguments as the other
        ' item calls.
        bdItems.supprItemComplet(numero, typeDonnees, noParent, noGrandParent)
    End Sub

    Public Sub modifierItemComplet(ByVal numero As String, ByVal nom As String, ByVal typeDonnees As String, Optional ByVal noParent As String = "", Optional ByVal noGrandParent As String = "")
        ' Renames a catalogue entry identified by number, type and optional ancestors.
        bdItems.modifierItemComplet(numero, nom, typeDonnees, noParent, noGrandParent)
    End Sub

    Public Sub deplacerSousCateg(ByVal destNumCateg As String, ByVal sourceNumCateg As String, ByVal sourceNumScateg As String)
        ' Moves a subcategory, identified by its source category and its own number, under the
        ' destination category in the catalogue.
        bdItems.deplacerSousCateg(destNumCateg, sourceNumCateg, sourceNumScateg)
    End Sub

    Public Sub modifierPropItem(ByRef rangee As Infragistics.Win.UltraWinGrid.UltraGridRow, ByVal noParent As String, ByVal noGrandParent As String)
        ' The grid row is passed by reference and handed as a whole to the catalogue, which reads
        ' the item's properties from it.
        bdItems.modifierPropItem(rangee, noParent, noGrandParent)
    End Sub

    Public Sub supprCout(ByVal noLigne As Integer)
        ' Removes a cost line from the current activity, so setNoActiviteCourante must have run
        ' first. This is a project change, hence the Enregistrer tool below.
        activiteCourante.supprCout(noLigne)

        'enregistrer
        fenetrePrin.UltraToolbarsManager1.Tools.Item("Enregistrer").SharedProps.Enabled = True
    End Sub

    Public Sub modifierTempsItem(ByVal noItem As String, ByVal typeActivite As String, ByVal TempsReqVal As Double, ByVal unitesMesure As String)
        ' Stores the time required per unit of measure for an item and activity type in the
        ' catalogue.
        bdItems.modifierTempsItem(noItem, typeActivite, TempsReqVal, unitesMesure)
    End Sub

    Public Sub modifierCoutsItem(ByVal noItem As String, ByVal typeActivite As String, ByVal rangee As Infragistics.Win.UltraWinGrid.UltraGridRow)
        ' Writes the cost lines held in the grid row to the catalogue for the item and activity
        ' type.
        bdItems.modifierCoutsItem(noItem, typeActivite, rangee)
    End Sub

    Public Sub getCoutsItem(ByVal noItem As String, ByRef typeActivite As String, ByRef tableauCouts As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        ' Fills the data source with the catalogue's cost lines for the item. typeActivite is
        ' ByRef, so the catalogue may write back into it.
        bdItems.getCoutsItem(noItem, typeActivite, tableauCouts)
    End Sub

    Sub getCoutsTempsItem(ByVal noItem As String, ByRef datacoutslist As ArrayList, ByRef tempsquantiteauto As Boolean, ByRef tempsquantite As Double, ByRef tempsunites As String, ByRef tempsnbheuresparuni As Double, ByRef tempsnbheures As Double)
        ' Used by ajouterActivite to fetch an item's cost lines and time defaults in one call.
        ' Every argument after noItem is an output filled by the catalogue.
        bdItems.getCoutsTempsItem(noItem, datacoutslist, tempsquantiteauto, tempsquantite, tempsunites, tempsnbheuresparuni, tempsnbheures)
    End Sub

    Public Sub supprCoutItem(ByVal noItem As String, ByVal typeActivite As String, ByVal noLigne As Integer)
        bdItems.supprCoutItem(noItem, typeActivite, noLigne)
    End Sub

    Public Sub getTempsItem(ByVal noItem As String, ByVal typeActivite As String, ByRef heuresParUnite As Double, ByRef unitesPourHeures As String)
        ' Both time values are outputs written by the catalogue for the item and activity type.
        bdItems.getTempsItem(noItem, typeActivite, heuresParUnite, unitesPourHeures)
    End Sub

    Public Sub ajusterQuantiteActivite(ByVal noActivite As Integer, ByVal surfPlancher As Double, ByVal surfPlafond As Double, ByVal surfMurs As Double, ByVal perimetre As Double, ByVal heuresParUnite As Double, ByVal unitesPourHeures As String, ByRef qteMat As Double, ByRef unitesMat As String, ByRef coutUniMat As Double, ByRef totalMat As Double, ByRef qteMD As Double, ByRef unitesMD As String, ByRef coutUniMD As Double, ByRef totalMD As Double, ByRef totalDiv As Double, ByRef totalTotal As Double)
        ' The surfaces, perimeter and time factor go in. The project writes the material, labour,
        ' miscellaneous and grand totals, with their quantities, units and unit costs, into the
        ' ByRef outputs.
        projetCourant.ajusterQuantiteActivite(noActivite, surfPlancher, surfPlafond, surfMurs, perimetre, heuresParUnite, unitesPourHeures, qteMat, unitesMat, coutUniMat, totalMat, qteMD, unitesMD, coutUniMD, totalMD, totalDiv, totalTotal)
    End Sub

    ''' <summary>
    ''' Rewrites InfosGenerales from the given fields, plus names and phones taken from the first
    ''' Client, Exp and Ass contacts. A classification with no row leaves its names and phones
    ''' empty.
    ''' </summary>
    Public Sub modifierInfosProj(ByVal noProjet As String, ByVal noProjetExt As String, ByVal description As String, ByVal typeProjet As String, ByVal typeBatiment As String, ByVal NoRueProjet As String, ByVal VilleProjet As String, ByVal ProvinceProjet As String, ByVal PaysProjet As String, ByVal CodePostalProjet As String, ByVal preparePar As String)
        'Contacts Client
        Dim NomComplClient As String = ""
        ' Every contact field starts empty, so a classification with no row leaves "" rather than
        ' Nothing in the UPDATE.
        Dim TelTravailClient As String = ""
        Dim TelMaisonClient As String = ""
        Dim TelCellClient As String = ""
        'Contacts Expert
        Dim NomComplExp As String
        Dim ExpertFrom As String = ""
        Dim ExpertFromCard As String = ""
        'Contacts Assureur
        Dim NomComplAss As String
        Dim AssFrom As String = ""
        Dim AssFromCard As String = ""

        'adresse
        Dim Adresse As String

        'Connection
        Dim connection As SqliteConnection
        ' Opens projet.db directly with the SQLite client, outside the Projet object. The Finally
        ' block closes and disposes whatever was opened.
        connection = New SqliteConnection("URI=file:" & VarGlob.currentDirectory & "\db\projet.db,version=3")
        Dim command As SqliteCommand = Nothing
        Dim dataReader As SqliteDataReader = Nothing
        Try
        connection.Open()
        command = connection.CreateCommand

        ' Only the first row read for each classification is used. Further rows with the same
        ' classification are ignored.
        command.CommandText = "SELECT * FROM Contacts WHERE Classification = 'Client'"
        dataReader = command.ExecuteReader()
        If dataReader.Read Then
            NomComplClient = CType(dataReader("NomFiche"), String)
            TelTravailClient = CType(dataReader("TelTravail"), String)
            ' A non-empty extension is appended after the work number. For example, work phone "A"
            ' with extension "7" becomes "A ext. 7".
            If dataReader("PosteTravail") <> "" Then
                TelTravailClient += " ext. " + dataReader("PosteTravail")
            End If
            TelMaisonClient = CType(dataReader("TelMaison"), String)
            TelCellClient = CType(dataReader("Cell"), String)
        End If
        dataReader.Close()

        command.CommandText = "SELECT * FROM Contacts WHERE Classification = 'Exp'"
        dataReader = command.ExecuteReader()
        If dataReader.Read Then
            Dim NomFiche As String = CType(dataReader("NomFiche"), String)
            ' The person's first and last name joined by a space, used when the record has no name
            ' of its own.
            Dim NomFichePerso As String = CType(dataReader("PrenomPersonne") + " " + dataReader("NomPersonne"), String)
            Dim TravailTel As String = CType(dataReader("TelTravail"), String)
            If dataReader("PosteTravail") <> "" Then
                TravailTel += " ext. " + dataReader("PosteTravail")
            End If
            Dim AutreTel As Object = dataReader("TelMaison")
            Dim TelCell As Object = dataReader("Cell")

            ' The record name wins when set; otherwise the person's full name is used.
            If NomFiche <> "" And NomFiche IsNot Nothing Then
                ExpertFrom = NomFiche
            Else
                ExpertFrom = NomFichePerso
            End If

            ' Phone priority is cell, then work phone with its extension, then home. For example,
            ' an empty cell with work "B" and extension "3" gives "B ext. 3".
            If (TelCell <> "") And (TelCell IsNot Nothing) Then
                ExpertFromCard = CType(TelCell, String)
            Else
                If TravailTel <> "" And TravailTel IsNot Nothing Then
                    ExpertFromCard = TravailTel
                Else
                    ExpertFromCard = CType(AutreTel, String)
                End If
            End If
        End If
        dataReader.Close()

        ' Same rules as the Exp contact, writing into the insurer fields.
        command.CommandText = "SELECT * FROM Contacts WHERE Classification = 'Ass'"
        dataReader = command.ExecuteReader()
        If dataReader.Read Then
            Dim NomFiche As String = CType(dataReader("NomFiche"), String)
            Dim NomFichePerso As String = CType(dataReader("PrenomPersonne") + " " + dataReader("NomPersonne"), String)
            Dim TravailTel As String = CType(dataReader("TelTravail"), String)
            If dataReader("PosteTravail") <> "" Then
                TravailTel += " ext. " + dataReader("PosteTravail")
            End If
            Dim AutreTel As Object = dataReader("TelMaison")
            Dim TelCell As Object = dataReader("Cell")

            If NomFiche <> "" And NomFiche IsNot Nothing Then
                AssFrom = NomFiche
            Else
                AssFrom = NomFichePerso
            End If

            If (TelCell <> "") And (TelCell IsNot Nothing) Then
                AssFromCard = CType(TelCell, String)
            Else
                If TravailTel <> "" And TravailTel IsNot Nothing Then
                    AssFromCard = TravailTel
                Else
                    AssFromCard = CType(AutreTel, String)
                End If
            End If
        End If
        dataReader.Close()

        ' The address is built from street and city on separate lines, the province in parentheses
        ' only when given, then the postal code. Street "A", city "B", province "C", code "D"
        ' gives A, "B (C)", D on three lines.
        Adresse = NoRueProjet + vbCrLf + VilleProjet
        If ProvinceProjet <> "" Then
            Adresse = Adresse + " (" + ProvinceProjet + ")"
        End If
        Adresse = Adresse + vbCrLf + CodePostalProjet

        ' The reading command is disposed before a new one is created. The Finally block then
        ' disposes the second command.
        command.Dispose()

        'Update de la bd
        command = connection.CreateCommand
        ' Each value has its single quotes doubled so it stays inside its SQL string literal. With
        ' no WHERE clause, every row of InfosGenerales is set to these values.
        command.CommandText = "UPDATE InfosGenerales SET NoProjet = '" & noProjet.Replace("'", "''") _
            & "', NoProjetExt ='" & noProjetExt.Replace("'", "''") _
            & "', Description = '" & description.Replace("'", "''") _
            & "', TypeProjet = '" & typeProjet.Replace("'", "''") _
            & "', TypeBatiment = '" & typeBatiment.Replace("'", "''") _
            & "', Adresse = '" & Adresse.Replace("'", "''") _
            & "', Contact = '" & NomComplClient.Replace("'", "''") _
            & "', TelBureau = '" & TelTravailClient.Replace("'", "''") _
            & "', TelMaison = '" & TelMaisonClient.Replace("'", "''") _
            & "', TelCell = '" & TelCellClient.Replace("'", "''") _
            & "', ExpertName = '" & ExpertFrom.Replace("'", "''") _
            & "', ExpertTel = '" & ExpertFromCard.Replace("'", "''") _
            & "', AssureurName = '" & AssFrom.Replace("'", "''") _
            & "', AssureurTel = '" & AssFromCard.Replace("'", "''") _
            & "', NoRueProjet = '" & NoRueProjet.Replace("'", "''") _
            & "', VilleProjet = '" & VilleProjet.Replace("'", "''") _
            & "', ProvinceProjet = '" & ProvinceProjet.Replace("'", "''") _
            & "', PaysProjet = '" & PaysProjet.Replace("'", "''") _
            & "', CodePostalProjet = '" & CodePostalProjet.Replace("'", "''") _
            & "', PreparePar = '" & preparePar.Replace("'", "''") & "'"

        command.ExecuteNonQuery()

        'enregistrer
        fenetrePrin.UltraToolbarsManager1.Tools.Item("Enregistrer").SharedProps.Enabled = True

        Finally
        'clean up
        connection.Close()
        ' The reader and command may still be Nothing if opening the connection threw, hence the
        ' checks before disposing.
        If dataReader IsNot Nothing Then dataReader.Dispose()
        If command IsNot Nothing Then command.Dispose()
        connection.Dispose()
        End Try
    End Sub

    Public Sub getInfosProj(ByRef noProjet As String, ByRef noProjetExt As String, ByRef description As String, ByRef typeProjet As String, ByRef typeBatiment As String, ByRef noRueProjet As String, ByRef villeProjet As String, ByRef provinceProjet As String, ByRef paysProjet As String, ByRef codePostalProjet As String, ByRef preparePar As String)
        'Connection
        Dim connection As SqliteConnection
        ' Reads the project's general information directly from projet.db with its own connection.
        connection = New SqliteConnection("URI=file:" & VarGlob.currentDirectory & "\db\projet.db,version=3")
        connection.Open()
        Dim command As SqliteCommand = connection.CreateCommand
        Dim dataReader As SqliteDataReader

        command.CommandText = "SELECT * FROM InfosGenerales"
        dataReader = command.ExecuteReader()

        ' Only the first row of InfosGenerales is used.
        If dataReader.Read Then
            noProjet = CType(dataReader("NoProjet"), String)
            noProjetExt = CType(dataReader("NoProjetExt"), String)
            description = CType(dataReader("Description"), String)
            typeProjet = CType(dataReader("TypeProjet"), String)
            typeBatiment = CType(dataReader("TypeBatiment"), String)
            noRueProjet = CType(dataReader("NoRueProjet"), String)
            villeProjet = CType(dataReader("VilleProjet"), String)
            provinceProjet = CType(dataReader("ProvinceProjet"), String)
            paysProjet = CType(dataReader("PaysProjet"), String)
            codePostalProjet = CType(dataReader("CodePostalProjet"), String)
            ' Falls back to the global user name only when the reader returns Nothing for
            ' PreparePar.
            If (dataReader("PreparePar") IsNot Nothing) Then
                preparePar = CType(dataReader("PreparePar"), String)
            Else
                preparePar = VarGlob.nomUsagerGlob
            End If

        Else
            ' With no row, every field is returned empty and the author defaults to the global
            ' user name, so callers always get usable strings.
            noProjet = ""
            noProjetExt = ""
            description = ""
            typeProjet = ""
            typeBatiment = ""
            noRueProjet = ""
            villeProjet = ""
            provinceProjet = ""
            paysProjet = ""
            codePostalProjet = ""
            preparePar = VarGlob.nomUsagerGlob
        End If


        'clean up
        dataReader.Close()
        connection.Close()
        dataReader.Dispose()
        command.Dispose()
        connection.Dispose()
    End Sub

    Public Sub afficherRapport(ByVal typeRapport As String, ByRef dataErreurs As Infragistics.Win.UltraWinDataSource.UltraDataSource, Optional ByRef listeNoeuds As ArrayList = Nothing, Optional ByVal exportToPdf As Boolean = False, Optional ByVal pdfFile As String = "", Optional ByVal rtfFile As String = "")
        Dim unRapport As Rapport

        ' The report reads the default project database. The PDF and RTF options are passed
        ' through to the report.
        unRapport = New Rapport(typeRapport, VarGlob.currentDirectory & "\db\projet.db", exportToPdf, pdfFile, rtfFile)

        ' The report gets the main window before it is shown, since afficherRapport runs right
        ' after.
        unRapport.fenetrePrin = Me.fenetrePrin
        unRapport.afficherRapport()
    End Sub

    Public Sub setOrdreEtAncetres(ByRef nodesList As ArrayList)
        ' The node list is passed by reference to the project, which sets order and ancestor
        ' information from it.
        projetCourant.setOrdreEtAncetres(nodesList)
    End Sub

    Public Sub getCategories(ByRef dataCategories As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        ' Fills the data source with the catalogue's categories.
        bdItems.getCategories(dataCategories)
    End Sub

    Public Sub getImagesW(ByVal idProprietaire As String, ByRef image1 As System.Drawing.Image, ByRef image2 As System.Drawing.Image, ByRef image3 As System.Drawing.Image, ByRef image1check As Boolean, ByRef image2check As Boolean, ByRef image3check As Boolean, ByRef image1enabled As Boolean, ByRef image2enabled As Boolean, ByRef image3enabled As Boolean)
        ' The three images, their check states and their enabled states are all outputs written by
        ' the project for the given owner.
        projetCourant.getImagesW(idProprietaire, image1, image2, image3, image1check, image2check, image3check, image1enabled, image2enabled, image3enabled)
    End Sub

    Public Sub getImages(ByVal idProprietaireImages As String, ByVal typeImages As String, ByRef listeImages As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        ' "Item" reads images from the catalogue and "Division" from the project. Any other type
        ' leaves listeImages untouched.
        If typeImages = "Item" Then
            bdItems.getImages(idProprietaireImages, listeImages)
        ElseIf typeImages = "Division" Then
            projetCourant.getImages(idProprietaireImages, listeImages)
        End If
    End Sub


    Public Sub getNotes(ByVal idProprietaireImages As String, ByVal typeImages As String, ByRef listeNotes As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        ' Notes always come from the project. typeImages is accepted but does not change where
        ' they are read.
        projetCourant.getNotes(idProprietaireImages, listeNotes)
    End Sub


    'Ecrit le image bd
    Public Sub modifierImages(ByVal idProprietaireImages As String, ByVal typeImages As String, ByRef listeImages As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        ' Same routing as getImages. Only "Division" updates the tree node's photo flag afterward.
        If typeImages = "Item" Then
            bdItems.modifierImages(idProprietaireImages, listeImages)
        ElseIf typeImages = "Division" Then
            projetCourant.modifierImages(idProprietaireImages, listeImages)

            'set le flag
            If listeImages.Rows.Count > 0 And Not fenetrePrin.Pieces.ActiveNode Is Nothing Then
                ' The flag is True only when images remain and some tree node is active. In all
                ' other cases it is False. The node keyed by idProprietaireImages must exist in
                ' the tree.
                CType(fenetrePrin.Pieces.GetNodeByKey(idProprietaireImages).Tag, Node).aPhotos = True
            Else
                CType(fenetrePrin.Pieces.GetNodeByKey(idProprietaireImages).Tag, Node).aPhotos = False
            End If
        End If
    End Sub

    Public Sub modifierImagesW(ByVal idProprietaire As String, ByRef image1 As System.Drawing.Image, ByRef image2 As System.Drawing.Image, ByRef image3 As System.Drawing.Image, ByVal image1check As Boolean, ByVal image2check As Boolean, ByVal image3check As Boolean)
        ' Saves the three images and their check states for the owner through the project.
        projetCourant.modifierImagesW(idProprietaire, image1, image2, image3, image1check, image2check, image3check)
    End Sub

    Public Sub modifierNotes(ByVal idProprietaireImages As String, ByVal typeImages As String, ByRef listeNotes As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        ' Notes are saved through the project whatever typeImages says. The tree flag is then set
        ' by the same rule as the photo flag.
        projetCourant.modifierNotes(idProprietaireImages, listeNotes)


        'set le flag
        If listeNotes.Rows.Count > 0 And Not fenetrePrin.Pieces.ActiveNode Is Nothing Then
            ' aNotes becomes True only with at least one note and an active tree node. The node
            ' keyed by idProprietaireImages must exist in the tree.
            CType(fenetrePrin.Pieces.GetNodeByKey(idProprietaireImages).Tag, Node).aNotes = True
        Else
            CType(fenetrePrin.Pieces.GetNodeByKey(idProprietaireImages).Tag, Node).aNotes = False
        End If
    End Sub

    Public Sub getAutresProprietes(ByRef pourcentProfit As Double, ByRef pourcentAdmin As Double, ByRef pourcentTaxes As Double, ByRef pourcentDepr As Double, ByRef pourcentFrais As Double, ByRef taxesMd As Boolean, ByRef includeFeesInUnitCost As Boolean)
        ' The five percentages and the two flags are outputs filled by the project.
        projetCourant.getAutresProprietes(pourcentProfit, pourcentAdmin, pourcentTaxes, pourcentDepr, pourcentFrais, taxesMd, includeFeesInUnitCost)
    End Sub


    Public Sub setAutresProprietes(ByVal pourcentProfit As Double, ByVal pourcentAdmin As Double, ByVal pourcentTaxes As Double, ByVal pourcentDepr As Double, ByVal pourcentFrais As Double, ByVal taxesMd As Boolean, ByVal includeFeesInUnitCost As Boolean)
        ' Stores the percentages and flags in the project. Because this changes the project, the
        ' Enregistrer tool is enabled afterward.
        projetCourant.setAutresProprietes(pourcentProfit, pourcentAdmin, pourcentTaxes, pourcentDepr, pourcentFrais, taxesMd, includeFeesInUnitCost)

        'enregistrer
        fenetrePrin.UltraToolbarsManager1.Tools.Item("Enregistrer").SharedProps.Enabled = True
    End Sub


    'Sub pour ajouter un item dans les onglets de la barre des items
    Public Sub ajoutItemBarre(ByVal typeActivite As String, ByVal noItem As String, ByVal nomItem As String, ByVal noCategItem As String, ByVal categItem As String, ByVal sousCategItem As String, ByVal fournitQte As Double, ByVal fournitUnites As String)
        ' The window's item tabs and item bar are supplied here, so callers only pass the item's
        ' own data.
        projetCourant.ajoutItemBarre(typeActivite, fenetrePrin.ListeItemsTabs, fenetrePrin.ListeItems, noItem, nomItem, noCategItem, categItem, sousCategItem, fournitQte, fournitUnites)
    End Sub


    'Sub pour supprimer un item dans les onglets de la barre des items
    Public Sub supprItemBarre(ByVal ListeItemsTabs As Infragistics.Win.UltraWinTabControl.UltraTabControl, ByVal ListeItems As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar, ByVal itemKey As String)
        ' Unlike ajoutItemBarre, the caller supplies the tab control and bar to remove the item
        ' from.
        projetCourant.supprItemBarre(ListeItemsTabs, ListeItems, itemKey)
    End Sub

    Public Sub modifierOrdreItem(ByVal type As String, ByVal numero As String, Optional ByVal numeroParent As String = "", Optional ByVal numeroGrandParent As String = "", Optional ByVal ordre As Integer = 0)
        ' Changes an entry's position among its siblings in the catalogue. The optional ancestors
        ' and ordre default to "" and 0.
        bdItems.modifierOrdreItem(type, numero, numeroParent, numeroGrandParent, ordre)
    End Sub

    Public Sub getNotesProjet(ByRef notes As String)
        ' notes is filled by the project.
        projetCourant.getNotesProjet(notes)
    End Sub

    Public Sub setNotesProjet(ByRef notes As String)
        ' Stores the project notes. This member does not enable the Enregistrer tool.
        projetCourant.setNotesProjet(notes)
    End Sub


    'Code pour verifier projet
    Public Sub verifierprojet(ByRef verificationErreurs As Infragistics.Win.UltraWinDataSource.UltraDataSource, ByRef nodesList As ArrayList)
        ' The project fills the error data source after checking the given node list.
        projetCourant.verifierprojet(verificationErreurs, nodesList)
    End Sub

    Public Sub modifierCouleur(ByVal couleur As String)
        ' Colour change on the current Piece only. The tree node's appearance is not updated here.
        pieceCourante.modifierCouleur(couleur)
    End Sub

    Public Sub modifierForme(ByVal typeForme As String, ByRef mursVisibles As ArrayList, ByVal panelSurfPrin As Boolean, ByVal panelSurfExt As Boolean)
        ' Stores the shape type, visible walls and panel flags on the current Piece.
        pieceCourante.modifierForme(typeForme, mursVisibles, panelSurfPrin, panelSurfExt)

        'pas d'enregistrement, car calcule en meme temps que l'ajout/suppression/modification d'un mur
    End Sub

    Public Sub getForme(ByRef typeForme As String, ByRef mursVisibles As ArrayList, ByRef panelSurfPrin As Boolean, ByRef panelSurfExt As Boolean)
        ' All four arguments are outputs read from the current Piece.
        pieceCourante.getForme(typeForme, mursVisibles, panelSurfPrin, panelSurfExt)
    End Sub

    Public Sub clearDimensions()
        ' Clears the current Piece's dimensions. The dimension grid is not refreshed here.
        pieceCourante.clearDimensions()
    End Sub

    Public Sub clearForme()
        pieceCourante.clearForme()
    End Sub


    Public Function getTypeFormeSeulement() As String
        ' Returns only the shape type of the current Piece, without the wall list.
        Return pieceCourante.getTypeFormeSeulement()
    End Function

    Public Sub setOrdreActivite(ByVal noActivite As Integer, ByVal Ordre As Integer)
        ' Sets the position of one activity within the current Piece.
        pieceCourante.setOrdreActivite(noActivite, Ordre)
    End Sub

    Public Sub calculeCoutPC()
        ' Recomputes costs across the whole project.
        projetCourant.calculeCoutPC()
    End Sub

    Public Sub resetSousCategItem(ByVal noActivite As Integer)
        ' Resets the subcategory of one activity on the current Piece.
        pieceCourante.resetSousCategItem(noActivite)
    End Sub

    Public Sub fournitItem(ByVal noItem As String, ByVal fournitQte As Double, ByVal fournitUnites As String)
        ' Writes the quantity and units the item supplies to the catalogue.
        bdItems.fournitItem(noItem, fournitQte, fournitUnites)
    End Sub

    Public Sub loadContactsProjet(ByRef cardsClient As Object, ByRef cardsAss As Object, ByRef cardsExp As Object, ByRef cardsPro As Object, ByRef cardsFour As Object, ByRef cardsST As Object)
        ' The six card objects are passed by reference, one per contact classification, and the
        ' project fills them.
        projetCourant.loadContactsProjet(cardsClient, cardsAss, cardsExp, cardsPro, cardsFour, cardsST)
    End Sub
    Public Sub saveContactsProjet(ByRef cardsClient As Object, ByRef cardsAss As Object, ByRef cardsExp As Object, ByRef cardsPro As Object, ByRef cardsFour As Object, ByRef cardsST As Object)
        ' Saves the six card collections back through the project.
        projetCourant.saveContactsProjet(cardsClient, cardsAss, cardsExp, cardsPro, cardsFour, cardsST)
    End Sub

    Public Function recherche(ByVal ChampRecherche As String, ByVal ValeurRecherchee As String, ByRef listeNoeuds As ArrayList) As ArrayList
        ' The project searches the nodes for a field value and returns the matches as an
        ' ArrayList.
        Return projetCourant.recherche(ChampRecherche, ValeurRecherchee, listeNoeuds)
    End Function

    Public Function rechercheQte(ByVal DescriptionActivite As String, ByVal ComboTypeCout As String, ByVal QteRecherchee As Object, ByVal CoutRecherche As Object, ByRef listeNoeuds As ArrayList) As ArrayList
        ' Quantity and cost criteria are passed as Object so the project can tell an empty
        ' criterion apart from a number.
        Return projetCourant.rechercheQte(DescriptionActivite, ComboTypeCout, QteRecherchee, CoutRecherche, listeNoeuds)
    End Function

    Public Sub getEstimeVSReel(ByRef couts As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        ' The three cost-management views share getGestionCouts and modifierGestionCouts, with
        ' only the view name changing.
        projetCourant.getGestionCouts(couts, "EstimeVSReel")
    End Sub

    Public Sub modifierEstimeVSReel(ByRef couts As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        ' Writes the estimate-versus-actual rows back under the same view name used to read them.
        projetCourant.modifierGestionCouts(couts, "EstimeVSReel")
    End Sub

    Public Sub getDepreciation(ByRef couts As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        projetCourant.getGestionCouts(couts, "Depreciation")
    End Sub

    Public Sub modifierDepreciation(ByRef couts As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        projetCourant.modifierGestionCouts(couts, "Depreciation")
    End Sub

    Public Sub getConciliationEstimes(ByRef couts As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        projetCourant.getGestionCouts(couts, "ConciliationEstimes")
    End Sub

    Public Sub modifierConciliationEstimes(ByRef couts As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        projetCourant.modifierGestionCouts(couts, "ConciliationEstimes")
    End Sub

    Public Sub getFactures(ByRef listeFactures As Infragistics.Win.UltraWinDataSource.UltraDataSource, ByVal vraiNomCateg As String)
        ' Invoices are read for one category, named by vraiNomCateg.
        projetCourant.getFactures(listeFactures, vraiNomCateg)
    End Sub

    Public Sub modifierFactures(ByRef listeFactures As Infragistics.Win.UltraWinDataSource.UltraDataSource, ByVal vraiNomCateg As String)
        ' Saves the invoice rows for the same category name.
        projetCourant.modifierFactures(listeFactures, vraiNomCateg)
    End Sub

    Public Sub saveListeMurs(ByRef listeMurs As ArrayList)
        'enregistrer
        pieceCourante.saveListeMurs(listeMurs)
    End Sub

    Public Sub saveScreenShotForme(ByRef screenshot As System.Drawing.Image)
        ' The screenshot is stored on the current Piece.
        pieceCourante.saveScreenShotForme(screenshot)
    End Sub

    Public Function getScreenShotShape() As System.Drawing.Image
        ' Reads the screenshot of the current Piece.
        Return pieceCourante.getScreenShotShape()
    End Function


    'obtenir le screenshot d'une quelconque piece, sans affecter la piece courante
    Public Function getScreenShotShape(ByVal noPiece As Integer) As System.Drawing.Image
        ' A throwaway Piece is loaded from the default database, so pieceCourante stays as it was.
        Dim tempPiece As Piece = New Piece(VarGlob.currentDirectory + "\db\projet.db", noPiece)

        Return tempPiece.getScreenShotShape()
    End Function

    Public Function getListeMurs(ByRef myDevice As Microsoft.DirectX.Direct3D.Device) As ArrayList
        ' The Direct3D device is passed to the current Piece, which builds the wall list with it.
        Return pieceCourante.getListeMurs(myDevice)
    End Function

    Public Sub getHauteurMursIntGraph(ByRef hauteurVal As Double, ByRef mursIntVal As Double)
        ' Both values are outputs read from the current Piece.
        pieceCourante.getHauteurMursIntGraph(hauteurVal, mursIntVal)
    End Sub

    Public Sub setHauteurGraph(ByVal hauteurVal As Double)
        ' Stores the graphic height on the current Piece.
        pieceCourante.setHauteurGraph(hauteurVal)
    End Sub

    Public Sub setMursIntGraph(ByVal mursIntVal As Double)
        ' Stores the interior-wall value on the current Piece.
        pieceCourante.setMursIntGraph(mursIntVal)
    End Sub

    Public Function pieceGraphique() As Boolean
        ' Asks the current Piece whether it is in graphic mode.
        Return pieceCourante.pieceGraphique()
    End Function

    Sub setModeGraphique(ByVal modeGraphique As Boolean)
        ' Switches graphic mode on the current Piece.
        pieceCourante.setModeGraphique(modeGraphique)
    End Sub

    Sub setIndexMursSelectionnes(ByRef indexes As String)
        ' Passes the selected wall indexes, as one string, to the current activity.
        activiteCourante.setIndexMursSelectionnes(indexes)
    End Sub

    Function getIndexMursSelectionnes() As String
        ' With no current activity, an empty string stands for no wall selected.
        If (Not activiteCourante Is Nothing) Then
            Return activiteCourante.getIndexMursSelectionnes()
        Else
            Return ""
        End If
    End Function


    Sub setSurfaceSelectionneeBool(ByVal selectionBool As Boolean)
        ' Does nothing when no activity is current.
        If (Not activiteCourante Is Nothing) Then
            activiteCourante.setSurfaceSelectionneeBool(selectionBool)
        End If
    End Sub


    Function getSurfaceSelectionneeBool() As Boolean
        ' With no current activity, the function ends without Return, so VB yields False.
        If (Not activiteCourante Is Nothing) Then
            Return activiteCourante.getSurfaceSelectionneeBool()
        End If
    End Function


    Public Function getCompteurTemps() As Long
        ' Returns the time counter held by the project.
        Return projetCourant.getCompteurTemps()
    End Function

    Public Sub setCompteurTemps(ByVal compteurTemps As Long)
        ' Stores the time counter in the project.
        projetCourant.setCompteurTemps(compteurTemps)
    End Sub

    Public Sub getItemFromCode(ByRef noCategOut As String, ByRef noSousCategOut As String, ByVal code As String)
        ' The category and subcategory numbers for a code are outputs written by the catalogue.
        bdItems.getItemFromCode(noCategOut, noSousCategOut, code)
    End Sub

    Public Sub getTaxes(ByRef pourcentTPS As Double, ByRef pourcentTVQ As Double, ByRef pourcentTotal As Double, ByRef ancienneMethode As Boolean, ByRef numeroTPS As String, ByRef numeroTVQ As String)
        ' All six tax values are outputs filled by the project.
        projetCourant.getTaxes(pourcentTPS, pourcentTVQ, pourcentTotal, ancienneMethode, numeroTPS, numeroTVQ)
    End Sub
    Public Sub setTaxes(ByVal pourcentTPS As Double, ByVal pourcentTVQ As Double, ByVal pourcentTotal As Double, ByVal ancienneMethode As Boolean, ByVal numeroTPS As String, ByVal numeroTVQ As String)
        ' Stores the tax rates, method flag and registration numbers in the project.
        projetCourant.setTaxes(pourcentTPS, pourcentTVQ, pourcentTotal, ancienneMethode, numeroTPS, numeroTVQ)
    End Sub

    Public Sub getVersements(ByRef pourcentSignature As Double, ByRef pourcentMiTravaux As Double)
        ' Both payment percentages are outputs filled by the project.
        projetCourant.getVersements(pourcentSignature, pourcentMiTravaux)
    End Sub

    Public Sub setVersements(ByVal pourcentSignature As Double, ByVal pourcentMiTravaux As Double)
        ' Stores the two payment percentages in the project.
        projetCourant.setVersements(pourcentSignature, pourcentMiTravaux)
    End Sub

    Public Sub getMateriauPorteFen(ByVal porteOuFen As String, ByRef materiauData As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        ' Fills the materials available for a door or a window from the catalogue.
        bdItems.getMateriauPorteFen(porteOuFen, materiauData)
    End Sub

    Public Sub getActivitesAccessoires(ByVal porteOuFen As String, ByVal materiau As String, ByVal foulage As String, ByRef activitesAccessoires As Infragistics.Win.UltraWinDataSource.UltraDataSource, ByVal foulagebool As Boolean)
        ' Accessory activities depend on the door or window, the material and the flashing choice.
        bdItems.getActivitesAccessoires(porteOuFen, materiau, foulage, activitesAccessoires, foulagebool)
    End Sub

    Public Function getItemCompletFromCode(ByVal EntreeCodeText As String, ByRef noItemOut As String, ByRef nomItemOut As String, ByRef typeActiviteOut As String, ByRef nomCategOut As String, ByRef nomSousCategOut As String, ByRef fournitQteOut As Double, ByRef fournitUnitesOut As String) As Boolean
        ' Returns the catalogue's Boolean result for the code and fills the seven item outputs.
        Return bdItems.getItemCompletFromCode(EntreeCodeText, noItemOut, nomItemOut, typeActiviteOut, nomCategOut, nomSousCategOut, fournitQteOut, fournitUnitesOut)
    End Function

    Public Sub modifierPorteBarre(ByVal numero As Integer, ByVal descriptionBarre As String, ByVal largeur As Double, ByVal hauteur As Double, ByVal materiauCadrage As String, ByVal typePorteOuFen As Integer, ByRef activitesItem As Infragistics.Win.UltraWinDataSource.UltraDataSource, ByRef activitesAccessoires As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        ' The project updates the door or window entry with its size and framing material. The two
        ' activity data sources are passed to the same call.
        projetCourant.modifierPorteBarre(numero, descriptionBarre, largeur, hauteur, materiauCadrage, typePorteOuFen, activitesItem, activitesAccessoires)
    End Sub

    Public Sub loadPortesEtFenetres(ByRef barrePortesFen As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar)
        ' The project fills the door and window bar.
        projetCourant.loadPortesEtFenetres(barrePortesFen)
    End Sub

    Public Sub ajoutActivitesPorteFen(ByRef fenetreProprietesPiece As ProprietesBase, ByVal numero As Integer, ByRef nextNoActivite As Integer)
        ' nextNoActivite is passed by reference, so numbers the project assigns to the new
        ' activities stay in step with the caller's counter.
        projetCourant.ajoutActivitesPorteFen(fenetreProprietesPiece, numero, nextNoActivite)
    End Sub

    Public Sub supprimerActivitesPorteFen(ByVal key As Integer)
        ' Removes, through the project, the activities tied to the door or window with this key.
        projetCourant.supprimerActivitesPorteFen(key)
    End Sub

    Public Sub initEditPorteFen(ByVal numero As Integer, ByRef descriptionBarre As String, ByRef largeur As Double, ByRef hauteur As Double, ByRef activitesItem As Infragistics.Win.UltraWinDataSource.UltraDataSource, ByRef activitesAccessoires As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        ' The description, size and two activity data sources are filled by the project for
        ' editing.
        projetCourant.initEditPorteFen(numero, descriptionBarre, largeur, hauteur, activitesItem, activitesAccessoires)
    End Sub

    Public Function getTypePorteOuFen(ByVal numero As Integer, ByRef materiauCadrage As String) As Integer
        ' Returns the door-or-window type as an integer and writes the framing material into
        ' materiauCadrage.
        Return projetCourant.getTypePorteOuFen(numero, materiauCadrage)
    End Function

    Public Sub getTableDepreciation(ByVal numeroSousCategorie As String, ByRef DataDepreciation As Infragistics.Win.UltraWinDataSource.UltraDataSource)
    End Sub

    Public Sub setTableDepreciation(ByVal numeroSousCategorie As String, ByRef DataDepreciation As Infragistics.Win.UltraWinDataSource.UltraDataSource)
    End Sub

    Public Sub getCategoriesEtSousCategProjet(ByRef listeCategEtSCateg As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        ' Fills the data source with the categories and subcategories that appear in the project.
        projetCourant.getCategoriesEtSousCategProjet(listeCategEtSCateg)
    End Sub

    Public Function getNbMurs() As Integer
        ' Wall count of the current Piece.
        Return pieceCourante.getNbMurs()
    End Function

    Public Function pieceAPhotos() As Boolean
        ' Photo and notes flags come from the current Piece, not from the tree Node.
        Return pieceCourante.pieceAPhotos()
    End Function

    Public Function pieceANotes() As Boolean
        Return pieceCourante.pieceANotes()
    End Function

    Public Function getRepertoirePhotos() As String
        ' The photo folder is held by the project.
        Return projetCourant.getRepertoirePhotos()
    End Function

    Public Sub setRepertoirePhotos(ByVal repertoire As String)
        ' Stores the photo folder in the project.
        projetCourant.setRepertoirePhotos(repertoire)
    End Sub

    ''' <summary>
    ''' Clears the chosen kinds of data from the tree's Node objects and the window, then has the
    ''' project clear the same kinds from its data. A progress window stays up for the whole run.
    ''' </summary>
    Public Sub nettoyage(ByVal PhotosCheck As Boolean, ByVal NotesCheck As Boolean, ByVal FormesCheck As Boolean, ByVal ActivitesCheck As Boolean, ByVal PortesCheck As Boolean, ByVal ItemsCheck As Boolean)

        VarGlob.pb.UltraProgressBar1.Value = 0
        VarGlob.pb.Message.Text = "Nettoyage du projet en cours..."
        VarGlob.pb.Show()
        ' Lets the progress window paint before the work below runs on the same thread.
        Application.DoEvents()


        'Supprimer les valeurs dans la variable Node.tag pour dans les noeuds
        Dim listeNoeuds As New ArrayList
        For Each unNoeud As Infragistics.Win.UltraWinTree.UltraTreeNode In fenetrePrin.Pieces.Nodes
            listeNoeuds.Add(unNoeud)
            ' Each top-level node is added, and toutesLesNodes is given the node and the list to
            ' extend. The loop below then works on every node gathered.
            fenetrePrin.toutesLesNodes(unNoeud, listeNoeuds)
        Next

        For Each unNoeud As Infragistics.Win.UltraWinTree.UltraTreeNode In listeNoeuds

            Dim noeud As Node = CType(unNoeud.Tag, Node)

            If FormesCheck Then
                ' Shape data, screenshots, surfaces, adjustments and dimensions are all reset, so
                ' the piece has no geometry left.
                noeud.listeMurs.Clear()
                noeud.ScreenShotForme = Nothing
                noeud.ScreenShotFormeBW = Nothing
                noeud.Perimetre = 0
                noeud.SurfacePlancher = 0
                noeud.SurfacePlafond = 0
                noeud.SurfaceMurs = 0
                noeud.AjustementPlancher = 0
                noeud.AjustementPlafond = 0
                noeud.AjustementPerimetre = 0
                noeud.AjustementMurs = 0
                noeud.Dimensions.Clear()
            End If

            If ActivitesCheck Then
                ' Activities are removed and both cost totals are replaced with new Cout objects.
                noeud.Activites.Clear()
                noeud.CoutEnfants = New Cout
                noeud.CoutNoeud = New Cout
                ' Filter counts from row 1 onward are set to 0, and row 0 is left as is. These
                ' window-level resets sit inside the node loop, so they run again for each node
                ' with the same result.
                For i = 1 To fenetrePrin.FiltreCombo.Rows.Count - 1
                    fenetrePrin.FiltreCombo.Rows(i).Cells("Nombre").Value = 0
                Next
                fenetrePrin.refreshFiltre()
            End If

            If PhotosCheck Then
                noeud.aPhotos = False
            End If

            If NotesCheck Then
                noeud.aNotes = False
            End If

            If PortesCheck Then
                ' Empties the calculation-sheet entries in the calculation bar.
                fenetrePrin.BarreCalcul.Groups(0).Items.Clear()
            End If

            If ItemsCheck Then
                ' Item groups are removed and every item tab hidden before the bar is laid out
                ' again.
                fenetrePrin.ListeItems.Groups.Clear()
                For i = 0 To fenetrePrin.ListeItemsTabs.Tabs.Count - 1
                    fenetrePrin.ListeItemsTabs.Tabs(i).Visible = False
                Next
                fenetrePrin.ItemsBar_Resize(Nothing, Nothing)
            End If

        Next

        ' The in-memory state is cleared first. The arguments are passed in a different order from
        ' this method's own parameters, so keep them matched by name when editing.
        projetCourant.nettoyage(FormesCheck, ActivitesCheck, PhotosCheck, NotesCheck, PortesCheck, ItemsCheck)
        VarGlob.pb.Hide()
    End Sub

    Public Sub executerRequete(ByVal requete As String)

        Dim connection As SqliteConnection
        ' Runs the given text as-is against projet.db and discards any result rows.
        connection = New SqliteConnection("URI=file:" & VarGlob.currentDirectory & "\db\projet.db,version=3")
        connection.Open()
        Dim command As SqliteCommand = connection.CreateCommand
        command.CommandText = requete
        command.ExecuteNonQuery()
        command.Dispose()
        connection.Close()
        connection.Dispose()

    End Sub

    Public Sub dumpHD(ByRef nodeslist As ArrayList, ByRef nodesDeletees As ArrayList, ByRef activitesDeletees As ArrayList)
        ' The node list and the two deletion lists go to the project, which writes them to disk.
        projetCourant.dumpHD(nodeslist, nodesDeletees, activitesDeletees)
    End Sub

    Public Function changeCoutUniPourcentBD(ByVal nouveauTaux As Double) As Integer
        ' Applies a new rate to unit costs in the catalogue and returns the catalogue's integer
        ' result.
        Return bdItems.changeCoutUniPourcentBD(nouveauTaux)
    End Function

    Public Function changeCoutUni(ByRef itemsData As Infragistics.Win.UltraWinDataSource.UltraDataSource, ByVal nouveauTaux As Double) As Integer
        ' Same rate change, applied through the item data source.
        Return bdItems.changeCoutUni(itemsData, nouveauTaux)
    End Function

    Public Function changeCoutUniPourcentProj(ByRef fenetrePrin As Gartetec.MainBase, ByRef listeNoeuds() As Object, ByVal ajustement As Double) As Integer
        ' The window, node array and adjustment go to the project, which returns its integer
        ' result.
        Return projetCourant.changeCoutUniPourcentProj(fenetrePrin, listeNoeuds, ajustement)
    End Function

    Public Function changeCoutUniProj(ByRef fenetrePrin As Gartetec.MainBase, ByRef listeNumeroStarts As Generic.List(Of String), ByRef listeCategs As Generic.List(Of String), ByRef listeNoeuds() As Object, ByVal nouveauTaux As Double) As Integer
        ' Limits the rate change to the given number prefixes and categories across the listed
        ' nodes.
        Return projetCourant.changeCoutUniProj(fenetrePrin, listeNumeroStarts, listeCategs, listeNoeuds, nouveauTaux)
    End Function

    Public Sub exportItemsAsExcel(ByRef filenameExcel As String)
        ' Exports the catalogue items to the given Excel file name.
        bdItems.exportItemsAsExcel(filenameExcel)
    End Sub

    Public Sub importItemsAsExcel(ByRef filenameExcel As String)
        ' Imports catalogue items from the given Excel file name.
        bdItems.importItemsAsExcel(filenameExcel)
    End Sub

    Public Sub getCategCount(ByRef listeCategs As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        ' Fills the data source with the project's categories and their counts.
        projetCourant.getCategCount(listeCategs)
    End Sub

End Class
