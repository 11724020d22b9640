' Manages a three-level catalogue of categories, subcategories and items shown in three linked
' Infragistics grids, and edits the properties of the selected item. Selection cascades downward:
' loadCategories binds the categories and selects the first visible one, whose AfterSelectChange
' loads and selects subcategories, whose handler loads and selects items, whose handler fills the
' property fields and cost rows. Add, rename and delete buttons on each level go through facade
' and then rerun the matching load step, so the lower grids stay in step. Item field edits are
' written back to the selected item row, stamped with the current date and saved through
' facade.modifierPropItem. Accept hands the selected item to fenetreProprietesPiece as a new
' activity in the current piece.
Imports System.Windows.Forms.Application
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinDataSource
Imports Infragistics.Win.UltraWinEditors

Partial Public Class AjoutItem2
    Inherits System.Windows.Forms.Form

    'Ajoute la gestion des filtres d'affichage de la grille et affiche ou non un avertissement
    'si on utilise la version DEMO
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        ' Runs when the window handle is created, not on Load; all three grids share the same
        ' drop-highlight draw filter.
        CategoriesList.DrawFilter = Me.UltraGrid_DropHightLight_DrawFilter
        SousCategList.DrawFilter = Me.UltraGrid_DropHightLight_DrawFilter
        ItemsList.DrawFilter = Me.UltraGrid_DropHightLight_DrawFilter

        If versionDemoGlob Then
            WarningDemo.Visible = True
        Else
            WarningDemo.Visible = False
        End If

        ' Every property editor reports to onItemModified when an edit ends, and every combo
        ' reports when its list closes, so any change to the item's fields stamps and saves it.
        AddHandler NotesText.AfterExitEditMode, AddressOf onItemModified
        AddHandler FournitQte.AfterExitEditMode, AddressOf onItemModified
        AddHandler TempsNbHeuresParUni.AfterExitEditMode, AddressOf onItemModified
        AddHandler CoutHoraire.AfterExitEditMode, AddressOf onItemModified
        AddHandler TypeActivitesCombo.AfterCloseUp, AddressOf onItemModified
        AddHandler FournitUnites.AfterCloseUp, AddressOf onItemModified
        AddHandler TempsUnites.AfterCloseUp, AddressOf onItemModified
        AddHandler TableauCouts.AfterExitEditMode, AddressOf onItemModified
    End Sub

    Private Sub onItemModified(ByVal sender As Object, ByVal e As Object)
        ' The item must be selected, but the subcategory and category grids are also read at
        ' Rows(0) below, so they need a selected row as well.
        If Not ItemsList Is Nothing AndAlso Not ItemsList.Selected Is Nothing AndAlso ItemsList.Selected.Rows.Count > 0 Then
            ItemsList.Selected.Rows(0).Cells("DateModif").Value = System.DateTime.Now
            DateModifText.Text = System.DateTime.Now.ToString("dd/MM/yyyy")

            ' The row is passed with its parent keys: the subcategory's NumeroSansPrefixe and the
            ' category's Numero.
            facade.modifierPropItem(ItemsList.Selected.Rows(0), SousCategList.Selected.Rows(0).Cells("NumeroSansPrefixe").Value, CategoriesList.Selected.Rows(0).Cells("Numero").Value)
        End If
    End Sub

    'charge les categories du type d'activite selectionne, les affiches dans la grille, et selectionne
    ' le premier
    Private Sub AjoutItem2_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Only the showing transition matters; hiding the form leaves the state as it is.
        If Me.Visible = True Then
            Dim ligne As UltraGridRow
            For Each ligne In Me.CategoriesList.Rows
                ' Picks the category whose Nom equals the filter text of the main window; setting
                ' Selected fires CategoriesList_AfterSelectChange, which reloads the lower grids.
                If ligne.Cells("Nom").Value = fenetrePrin.FiltreCombo.Text Then
                    ligne.Selected = True
                    Me.CategoriesList.ActiveRowScrollRegion.ScrollRowIntoView(ligne)
                    Exit For
                End If
            Next ligne

            ' Resets the shared ...Choisi selection values and the search box, so nothing from an
            ' earlier visit carries over.
            nomItemChoisi = ""
            noItemChoisi = ""
            fournitUnitesChoisi = ""
            fournitQteChoisi = 0
            nomCategChoisi = ""
            nomSousCategChoisi = ""
            typeActivitesChoisi = ""
            tempsUnitesChoisi = ""
            tempsNbHeuresParUniChoisi = 0
            dataCoutsChoisi = New ArrayList
            SearchTextBox.Text = ""
        End If
    End Sub

    '-charge les categories
    '-Il faut s'assurer que les categories vides sont filtrees
    '-Le premier element de la grille est ensuite selectionne (ce qui provoque le chargement des données
    ' des autres grilles)
    Public Sub loadCategories()
        Dim i As Integer
        facade.getItemsComplets(CategoriesData.Rows, "Categories")

        For i = 0 To CategoriesData.Rows.Count - 1
            Dim tempNo As Integer
            ' The icon index is clamped to the last image, so a category numbered 12 with 10
            ' images gets image 9.
            tempNo = Math.Min(CInt(CategoriesData.Rows(i).GetCellValue("Numero")), fenetrePrin.IconesBarreItem.Images.Count - 1)
            CategoriesData.Rows(i).SetCellValue("Icone", fenetrePrin.IconesBarreItem.Images(tempNo))
        Next i

        ' The Like filter on Nom is rebuilt from filtreCategories on every load; rows it excludes
        ' are ignored by the first-row selection below.
        CategoriesList.DisplayLayout.Bands(0).ColumnFilters("Nom").FilterConditions.Clear()
        CategoriesList.DisplayLayout.Bands(0).ColumnFilters("Nom").FilterConditions.Add(FilterComparisionOperator.Like, filtreCategories)
        CategoriesList.DataBind()
        If CategoriesList.Rows.GetFilteredInNonGroupByRows.Length > 0 Then
            ProprietesGroup.Enabled = True
            ' Selecting the first visible category starts the whole cascade through the
            ' subcategory and item handlers.
            CategoriesList.Rows.GetFilteredInNonGroupByRows()(0).Selected = True
            CategoriesList.Rows.GetFilteredInNonGroupByRows()(0).Activated = True
        Else
            ' With no visible category, the lower grids and the picture are cleared and the
            ' property panel is disabled, so nothing stale stays editable.
            SousCategData.Rows.Clear()
            ItemsData.Rows.Clear()
            ProprietesGroup.Enabled = False
            PictureBox1.Image = Nothing
        End If
    End Sub

    'loading of dependant grids
    Private Sub CategoriesList_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles CategoriesList.AfterSelectChange
        If CategoriesList.Selected.Rows.Count > 0 Then
            ' Subcategories are fetched for the selected category's Numero, then bound.
            facade.getItemsComplets(SousCategData.Rows, "SousCategories", CategoriesList.Selected.Rows(0).Cells("Numero").Value)
            SousCategList.DataBind()

            If SousCategList.Rows.GetFilteredInNonGroupByRows.Length = 0 Then
                ItemsData.Rows.Clear()
                ProprietesGroup.Enabled = False
                PictureBox1.Image = Nothing
            Else
                ProprietesGroup.Enabled = True
                ' Selecting the first visible subcategory fires SousCategList_AfterSelectChange,
                ' which loads the items.
                SousCategList.Rows.GetFilteredInNonGroupByRows()(0).Selected = True
            End If
        Else
            ' Reached when the selection is cleared; the items are emptied, though the subcategory
            ' rows stay.
            ItemsData.Rows.Clear()
            ProprietesGroup.Enabled = False
            PictureBox1.Image = Nothing

        End If

    End Sub

    Private Sub SousCategList_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles SousCategList.AfterSelectChange
        If CategoriesList.Selected.Rows.Count > 0 And SousCategList.Selected.Rows.Count > 0 Then
            ' Items are keyed by subcategory Numero and category Numero; DataBind below runs even
            ' when no fetch took place.
            facade.getItemsComplets(ItemsData.Rows, "Items", SousCategList.Selected.Rows(0).Cells("Numero").Value, CategoriesList.Selected.Rows(0).Cells("Numero").Value)
        End If
        ItemsList.DataBind()
        If ItemsList.Rows.GetFilteredInNonGroupByRows.Length = 0 Then
            ProprietesGroup.Enabled = False
            PictureBox1.Image = Nothing
        Else
            ProprietesGroup.Enabled = True
            ' Selecting the first visible item fires ItemsList_AfterSelectChange, which fills the
            ' property fields.
            ItemsList.Rows.GetFilteredInNonGroupByRows()(0).Selected = True
        End If
    End Sub

    'chargement des proprietes de l'item selectionné
    Private Sub ItemsList_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles ItemsList.AfterSelectChange
        ' typeActivite starts unset and is read back into the combo after getCoutsItem.
        Dim typeActivite As String
        If SousCategList.Selected.Rows.Count > 0 And ItemsList.Selected.Rows.Count > 0 Then
            nomItemText.Text = ItemsList.Selected.Rows(0).Cells("Nom").Value
            ' DateModif is shown as day/month/year.
            DateModifText.Text = CDate(ItemsList.Selected.Rows(0).Cells("DateModif").Value).ToString("dd/MM/yyyy")

            NotesText.Text = ItemsList.Selected.Rows(0).Cells("Notes").Value
            CodeText.Text = ItemsList.Selected.Rows(0).Cells("Code").Value

            'chargement du JPEG
            If ItemsList.Selected.Rows(0).Cells("Image").Value IsNot DBNull.Value Then
                PictureBox1.Image = ItemsList.Selected.Rows(0).Cells("Image").Value
            Else
                PictureBox1.Image = Nothing
            End If

            ' The raw quantity is kept in Tag; a zero quantity shows as an empty box, any other
            ' value is formatted with two decimals using frLocaleGlob.
            FournitQte.Tag = ItemsList.Selected.Rows(0).Cells("FournitQte").Value
            If FournitQte.Tag = 0 Then
                FournitQte.Text = ""
            Else
                FournitQte.Text = Convert.ToDouble(FournitQte.Tag, frLocaleGlob).ToString("N2")
            End If
            FournitUnites.Text = ItemsList.Selected.Rows(0).Cells("FournitUnites").Value

            ' CoutsItems is filled for the item's Numero, and its rows drive the cost table.
            facade.getCoutsItem(ItemsList.Selected.Rows(0).Cells("Numero").Value, typeActivite, Me.CoutsItems)
            TypeActivitesCombo.Text = typeActivite

            ' An item with no cost rows gets two defaults, Matériel at 0 and Main d'oeuvre at 1,
            ' both in P.C. units with a zero amount, and the activity type is set to Remplacer.
            If CoutsItems.Rows.Count = 0 Then
                CoutsItems.Rows.Add(False, 0, "Matériel", "Graph.", "P.C.", 0)
                CoutsItems.Rows.Add(False, 1, "Main d'oeuvre", "Graph.", "P.C.", 0)
                UnitesMat.Text = "P.C."
                TypeActivitesCombo.Text = "Remplacer"
            Else
                UnitesMat.Text = CoutsItems.Rows(0).GetCellValue("Unités")
            End If

            ' The hours per unit land in Tag and the time unit in TempsUnites.Text, and the hours
            ' are then shown with four decimals.
            facade.getTempsItem(ItemsList.Selected.Rows(0).Cells("Numero").Value, "", TempsNbHeuresParUni.Tag, TempsUnites.Text)
            TempsNbHeuresParUni.Text = CDbl(TempsNbHeuresParUni.Tag).ToString("N4")
            ' A zero time prints as 0,0000 under a comma-decimal culture and is then shown blank,
            ' just as a zero quantity is.
            If TempsNbHeuresParUni.Text = "0,0000" Then
                TempsNbHeuresParUni.Text = ""
            End If

            ' Runs last, once the cost rows and time fields have been refreshed for this item.
            CalculeCoutHoraire()
        End If
    End Sub

    Private Sub AjoutCategBouton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AjoutCategBouton.Click
        Dim nextKey As String
        Dim nextOrder As Integer

        If CategoriesData.Rows.Count > 0 Then
            ' The new order is the last row's Ordre plus one, for example 4 gives 5; this is the
            ' highest Ordre only if the rows are held in Ordre order.
            nextOrder = CategoriesData.Rows(CategoriesData.Rows.Count - 1).GetCellValue("Ordre") + 1
        Else
            nextOrder = 0
        End If
        nextKey = trouveNextKey(CategoriesData, "Numero")
        facade.ajouteItemComplet("Categories", nextKey, nextOrder)
        ' Reloading selects the first visible category, not the one just added.
        loadCategories()
    End Sub


    Private Sub ModifCategBouton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModifCategBouton.Click
        If CategoriesList.Selected.Rows.Count > 0 Then
            ' The Nom column is normally NoEdit; it is unlocked here and locked again in
            ' CategoriesList_AfterExitEditMode once the edit ends and is saved.
            CategoriesList.DisplayLayout.Bands(0).Columns("Nom").CellActivation = Activation.AllowEdit

            CategoriesList.Selected.Rows(0).Cells("Nom").Activate()
            CategoriesList.PerformAction(UltraGridAction.EnterEditMode)
        End If
    End Sub

    Private Sub SupprCategBouton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupprCategBouton.Click
        If CategoriesList.Selected.Rows.Count > 0 Then
            Dim dialogue As CustomDialog = New CustomDialog()
            dialogue.Message.Text = "Attention: la suppression d'un item se retrouvant dans un autre projet pourrait causer une erreur dans les prix de ce projet. Continuer?"
            dialogue.ShowDialog()
            ' Nothing is deleted unless the dialog returns Yes.
            If dialogue.DialogResult = Windows.Forms.DialogResult.Yes Then
                facade.supprItemComplet(CategoriesList.Selected.Rows(0).Cells("Numero").Value, "Categories")
                ' The grid row's Index is used as the position in CategoriesData when removing the
                ' row.
                CategoriesData.Rows.RemoveAt(CategoriesList.Selected.Rows(0).Index)
                If CategoriesData.Rows.Count = 0 Then
                    SousCategData.Rows.Clear()
                    ItemsData.Rows.Clear()
                    ProprietesGroup.Enabled = False
                    PictureBox1.Image = Nothing
                Else
                    ' If removing the row left nothing selected, the first row is selected, which
                    ' reloads the lower grids.
                    If CategoriesList.Selected.Rows.Count = 0 Then CategoriesList.Rows(0).Selected = True
                End If
            End If
        End If
    End Sub

    '-remet l'activité en mode édition, place la bonne valeur dans la base de données
    Private Sub CategoriesList_AfterExitEditMode(ByVal sender As System.Object, ByVal e As EventArgs) Handles CategoriesList.AfterExitEditMode
        Dim noCateg As String
        Dim nomCateg As String
        ' If the edit ended with no row selected, the active row, the one just edited, is selected
        ' so that its name is saved.
        If CategoriesList.Selected.Rows.Count = 0 And Not ((CategoriesList.ActiveRow Is Nothing)) Then CategoriesList.ActiveRow.Selected = True
        If CategoriesList.Selected.Rows.Count > 0 Then
            noCateg = CategoriesList.Selected.Rows(0).Cells("Numero").Value
            nomCateg = CategoriesList.Selected.Rows(0).Cells("Nom").Value
            facade.modifierItemComplet(noCateg, nomCateg, "Categories")
        End If
        ' Locks the name column again whether or not a save took place.
        CategoriesList.DisplayLayout.Bands(0).Columns("Nom").CellActivation = Activation.NoEdit
    End Sub

    'ajout, suppression, modif et sauvegarde d'une sous-categorie
    '-ajout de l'item avec un numero qui est incremente par rapport a ceux qui sont deja utilises
    '-l'item ajoute est selectionne
    Private Sub AjoutSCatBouton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AjoutSCatBouton.Click
        UltraGroupBox2.Focus()
        If CategoriesList.Selected.Rows.Count > 0 Then
            Dim nextKey As String
            Dim nextOrder As Integer
            ' The key only has to be unused among this category's subcategories, since only
            ' SousCategData is scanned.
            nextKey = trouveNextKey(SousCategData, "NumeroSansPrefixe")
            If SousCategData.Rows.Count > 0 Then
                nextOrder = SousCategData.Rows(SousCategData.Rows.Count - 1).GetCellValue("Ordre") + 1
            Else
                nextOrder = 0
            End If
            facade.ajouteItemComplet("SousCategories", nextKey, nextOrder, CategoriesList.Selected.Rows(0).Cells("Numero").Value)
            ' The category handler is called directly to reload the subcategories and select the
            ' first one.
            CategoriesList_AfterSelectChange(Nothing, Nothing)
        End If
    End Sub

    Private Sub SupprSCatBouton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupprSCatBouton.Click
        If SousCategList.Selected.Rows.Count > 0 Then

            Dim dialogue As CustomDialog = New CustomDialog()
            dialogue.Message.Text = "Attention: la suppression d'un item se retrouvant dans un autre projet causera une erreur a l'ouverture de ce projet. Continuer?"
            dialogue.ShowDialog()
            If dialogue.DialogResult = Windows.Forms.DialogResult.Yes Then
                ' A subcategory is identified by its own NumeroSansPrefixe together with the
                ' parent category's Numero.
                facade.supprItemComplet(SousCategList.Selected.Rows(0).Cells("NumeroSansPrefixe").Value, "SousCategories", CategoriesList.Selected.Rows(0).Cells("Numero").Value)
                SousCategData.Rows.RemoveAt(SousCategList.Selected.Rows(0).Index)
                If SousCategData.Rows.Count = 0 Then
                    ItemsData.Rows.Clear()
                    ProprietesGroup.Enabled = False
                    PictureBox1.Image = Nothing
                Else
                    ' Keeps a subcategory selected after the removal so the item grid is reloaded.
                    If SousCategList.Selected.Rows.Count = 0 Then SousCategList.Rows(0).Selected = True
                End If
            End If
        End If
    End Sub

    Private Sub ModifSCatBouton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModifSCatBouton.Click
        If SousCategList.Selected.Rows.Count > 0 Then
            SousCategList.DisplayLayout.Bands(0).Columns("Nom").CellActivation = Activation.AllowEdit
            SousCategList.Selected.Rows(0).Cells("Nom").Activate()
            SousCategList.PerformAction(UltraGridAction.EnterEditMode)
        End If
    End Sub

    Private Sub SousCategList_AfterExitEditMode(ByVal sender As System.Object, ByVal e As EventArgs) Handles SousCategList.AfterExitEditMode
        Dim noCateg As String
        Dim noSCateg As String
        Dim nomSCateg As String
        ' Same rule as for categories: the active row is selected so the edited name is the one
        ' saved.
        If SousCategList.Selected.Rows.Count = 0 And Not ((SousCategList.ActiveRow Is Nothing)) Then SousCategList.ActiveRow.Selected = True
        If SousCategList.Selected.Rows.Count > 0 And CategoriesList.Selected.Rows.Count > 0 Then
            noCateg = CategoriesList.Selected.Rows(0).Cells("Numero").Value
            noSCateg = SousCategList.Selected.Rows(0).Cells("NumeroSansPrefixe").Value
            nomSCateg = SousCategList.Selected.Rows(0).Cells("Nom").Value
            facade.modifierItemComplet(noSCateg, nomSCateg, "SousCategories", noCateg)
        End If
        ' Locks the subcategory name column again after any edit ends.
        SousCategList.DisplayLayout.Bands(0).Columns("Nom").CellActivation = Activation.NoEdit
    End Sub

    'ajout, suppression, modif et sauvegarde d'un item
    '-ajout de l'item avec un numero qui est incremente par rapport a ceux qui sont deja utilises
    '-l'item ajoute est selectionne
    Private Sub AjoutItemBouton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AjoutItemBouton.Click

        If SousCategList.Selected.Rows.Count > 0 Then
            Dim nextKey As String
            Dim nextOrder As Integer

            'sauve les modifs de l'item courant
            If (ItemsList.Selected.Rows.Count > 0) Then
                ' Saves the current item's name before the grid reloads and the selection moves
                ' away from it.
                nomItemText_Validated(Nothing, Nothing)
            End If

            'cree le nouvel item
            nextKey = trouveNextKey(ItemsData, "NumeroSansPrefixe")
            If ItemsData.Rows.Count > 0 Then
                nextOrder = ItemsData.Rows(ItemsData.Rows.Count - 1).GetCellValue("Ordre") + 1
            Else
                nextOrder = 0
            End If
            facade.ajouteItemComplet("Items", nextKey, nextOrder, SousCategList.Selected.Rows(0).Cells("NumeroSansPrefixe").Value, CategoriesList.Selected.Rows(0).Cells("Numero").Value)
            ' Reloads the items and selects the first one; the line below then moves the selection
            ' to the last row.
            SousCategList_AfterSelectChange(Nothing, Nothing)

            'selectionne le nouvel item
            ItemsList.Rows(ItemsList.Rows.Count - 1).Selected = True

            'met le focus sur le nom de l'item
            nomItemText.Focus()
        End If
    End Sub

    Private Sub SupprItemBouton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupprItemBouton.Click

        If ItemsList.Selected.Rows.Count > 0 Then
            Dim dialogue As CustomDialog = New CustomDialog()
            dialogue.Message.Text = "Attention: la suppression d'un item se retrouvant dans un autre projet causera une erreur a l'ouverture de ce projet. Continuer?"
            dialogue.ShowDialog()
            If dialogue.DialogResult = Windows.Forms.DialogResult.Yes Then
                ' An item is identified by its NumeroSansPrefixe, its subcategory's
                ' NumeroSansPrefixe and its category's Numero.
                facade.supprItemComplet(ItemsList.Selected.Rows(0).Cells("NumeroSansPrefixe").Value, "Items", SousCategList.Selected.Rows(0).Cells("NumeroSansPrefixe").Value, CategoriesList.Selected.Rows(0).Cells("Numero").Value)
                ItemsData.Rows.RemoveAt(ItemsList.Selected.Rows(0).Index)
                If ItemsData.Rows.Count = 0 Then
                    ProprietesGroup.Enabled = False
                    PictureBox1.Image = Nothing
                Else
                    ' Selecting row 0 refills the property fields once the deleted item is gone.
                    If ItemsList.Selected.Rows.Count = 0 Then ItemsList.Rows(0).Selected = True
                End If
            End If
        End If
    End Sub

    '-applique les modifs sur l'objet et sauvegarde le tout
    Private Sub nomItemText_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles nomItemText.Validated
        If ItemsList.Selected.Rows.Count > 0 Then
            ' The name is written into the grid row first, so the row passed to modifierPropItem
            ' carries it.
            ItemsList.Selected.Rows(0).Cells("Nom").Value = nomItemText.Text

            Dim rowTemp As UltraGridRow
            rowTemp = ItemsList.Selected.Rows(0)

            facade.modifierPropItem(rowTemp, SousCategList.Selected.Rows(0).Cells("NumeroSansPrefixe").Value, CategoriesList.Selected.Rows(0).Cells("Numero").Value)

            ' The modification date is stamped on the row and shown after the save.
            ItemsList.Selected.Rows(0).Cells("DateModif").Value = System.DateTime.Now
            DateModifText.Text = System.DateTime.Now.ToString("dd/MM/yyyy")
        End If
    End Sub

    'n'accepte le changement de code que si le code n'est pas deja utilise
    Private Sub CodeText_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodeText.Validated
        ' Runs only when an item is selected and the typed code differs from the stored one.
        If Not ItemsList.Selected.Rows.Count <= 0 AndAlso CodeText.Text <> ItemsList.Selected.Rows(0).Cells("Code").Value Then
            Dim code As String
            Dim nom As String

            If CodeText.Text = "" Then
                ' An empty code is treated like an unused one ("-1"), so clearing the box removes
                ' the item's code.
                code = "-1"
            Else
                ' code and nom are filled from the lookup of the typed code; the value "-1" is
                ' what lets the change through below.
                facade.getItemFromCode(code, nom, CodeText.Text)
            End If

            If code = "-1" Then
                ' The change is accepted: the code is stored in the row, saved and date-stamped,
                ' like a name change.
                ItemsList.Selected.Rows(0).Cells("Code").Value = CodeText.Text

                Dim rowTemp As UltraGridRow
                rowTemp = ItemsList.Selected.Rows(0)

                facade.modifierPropItem(rowTemp, SousCategList.Selected.Rows(0).Cells("NumeroSansPrefixe").Value, CategoriesList.Selected.Rows(0).Cells("Numero").Value)

                ItemsList.Selected.Rows(0).Cells("DateModif").Value = System.DateTime.Now
                DateModifText.Text = System.DateTime.Now.ToString("dd/MM/yyyy")
            Else
                ' The code is taken by another item, so an error is shown.
                MessageBox.Show("Ce code est déjà utilisé par un autre item", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' The stored code is left unchanged, and the box shows it again.
                CodeText.Text = ItemsList.Selected.Rows(0).Cells("Code").Value
            End If
        End If
    End Sub

    'trouve le plus petit numero qui n'a pas encore ete utilisé: pas tres eficace mais ca fait l'affaire
    Public Function trouveNextKey(ByVal table As UltraDataSource, ByVal champ As String) As String
        Dim nextKey As Integer
        Dim found As Boolean
        ' Scanning starts at 1 and restarts from the first row after each hit, so row order does
        ' not matter: values 1, 2 and 4 give 3, and an empty table gives 1.
        nextKey = 1
        found = True

        While found = True
            found = False
            For Each ligne As UltraDataRow In table.Rows
                ' The cell value is compared with the integer candidate, so the field must hold
                ' numbers or numeric text.
                If ligne.GetCellValue(champ) = nextKey Then
                    found = True
                    nextKey += 1
                    Exit For
                End If
            Next
        End While
        Return nextKey.ToString
    End Function

    'ajoute l'item selectionne comme activité dans la piece courante
    Private Sub Accept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Accept.Click
        ' An item must be selected and a piece must be active in the main window's Pieces tree.
        If (ItemsList.Selected.Rows.Count > 0) And (fenetrePrin.Pieces.ActiveNode IsNot Nothing) Then
            ' Passes the item's Numero, the edited name and activity type, four False flags, an
            ' empty string, the category and subcategory names, the stored quantity and units, and
            ' the next activity number from the main window.
            fenetreProprietesPiece.ajouterActivite(ItemsList.Selected.Rows(0).Cells("Numero").Value, nomItemText.Text, _
                                                   TypeActivitesCombo.Text, False, False, False, False, "", CategoriesList.Selected.Rows(0).Cells("Nom").Value, SousCategList.Selected.Rows(0).Cells("Nom").Value, _
                                                   ItemsList.Selected.Rows(0).Cells("FournitQte").Value, ItemsList.Selected.Rows(0).Cells("FournitUnites").Value, fenetreProprietesPiece.fenetrePrin.nextNoActivite)
        End If


    End Sub


    Private Sub TypeActivitesCombo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TypeActivitesCombo.Validated
        ' An empty activity type is never saved; otherwise it is stored for the selected item's
        ' Numero.
        If ItemsList.Selected.Rows.Count > 0 And Not TypeActivitesCombo.Text = "" Then
            facade.setTypeActivite(ItemsList.Selected.Rows(0).Cells("Numero").Value, TypeActivitesCombo.Text)
        End If
    End Sub

End Class
