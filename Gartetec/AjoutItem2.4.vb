' Lets the user manage the items of the selected category and subcategory. It reorders them by
' drag and drop, commits edits with Enter, switches image display modes, saves supply quantities
' and labour time, converts between hourly and unit labour cost, fills the activity type list and
' jumps to an item from its code. DragOver records the target row and whether the mark is above or
' below it in UltraGrid_DropHightLight_DrawFilter, and DragDrop reads those two values back.
' Numeric editors keep their value in Tag and a formatted copy in Text. Every save through facade
' is keyed on the rows currently selected in CategoriesList, SousCategList and ItemsList.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors

Partial Public Class AjoutItem2
    Inherits System.Windows.Forms.Form

#Region "Rearrangement du ordre des items par drag and drop"


    'Reordonne les elements par drag and drop
    Private Sub ItemsList_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ItemsList.DragDrop

        Dim rowToDrop As UltraGridRow = CType(e.Data.GetData(GetType(UltraGridRow)), UltraGridRow)
        ' Destination and enHaut were stored by the last DragOver call; enHaut True means the mark
        ' is drawn on the top edge of Destination, so the dragged row goes before it.
        Dim Destination As UltraGridRow = UltraGrid_DropHightLight_DrawFilter.dropRow
        Dim dropIndex As Integer
        ' dropIndex is the index of the last grid row that must end up before the dragged row.
        If UltraGrid_DropHightLight_DrawFilter.enHaut Then
            dropIndex = Destination.Index - 1
        Else
            dropIndex = Destination.Index
        End If

        ' Renumbers Ordre from 1, skipping the dragged row wherever it sits. For example, dragging
        ' row 0 below row 2 of five rows makes rows 1 and 2 become 1 and 2, the dragged row 3, and
        ' rows 3 and 4 become 4 and 5.
        Dim i As Integer = 1

        For j As Integer = 0 To dropIndex
            If Not ItemsList.Rows(j).Cells("NumeroSansPrefixe").Value = rowToDrop.Cells("NumeroSansPrefixe").Value Then
                ItemsList.Rows(j).Cells("Ordre").Value = i
                ' Every renumbered row is persisted at once, keyed by its NumeroSansPrefixe plus
                ' the selected subcategory and category.
                facade.modifierOrdreItem("Items", ItemsList.Rows(j).Cells("NumeroSansPrefixe").Value, SousCategList.Selected.Rows(0).Cells("NumeroSansPrefixe").Value, CategoriesList.Selected.Rows(0).Cells("Numero").Value, ItemsList.Rows(j).Cells("Ordre").Value)
                i = i + 1
            End If
        Next
        ' The dragged row takes the Destination's current Ordre plus one, and the counter
        ' continues from there for the rows that follow.
        i = Destination.Cells("Ordre").Value + 1
        rowToDrop.Cells("Ordre").Value = i
        facade.modifierOrdreItem("Items", rowToDrop.Cells("NumeroSansPrefixe").Value, SousCategList.Selected.Rows(0).Cells("NumeroSansPrefixe").Value, CategoriesList.Selected.Rows(0).Cells("Numero").Value, rowToDrop.Cells("Ordre").Value)
        i = i + 1
        ' Rows after the drop point keep their grid order and get consecutive numbers after the
        ' dragged row, again skipping it.
        For j As Integer = dropIndex + 1 To ItemsList.Rows.Count - 1
            If Not ItemsList.Rows(j).Cells("NumeroSansPrefixe").Value = rowToDrop.Cells("NumeroSansPrefixe").Value Then
                ItemsList.Rows(j).Cells("Ordre").Value = i
                facade.modifierOrdreItem("Items", ItemsList.Rows(j).Cells("NumeroSansPrefixe").Value, SousCategList.Selected.Rows(0).Cells("NumeroSansPrefixe").Value, CategoriesList.Selected.Rows(0).Cells("Numero").Value, ItemsList.Rows(j).Cells("Ordre").Value)
                i = i + 1
            End If
        Next
        ' Re-runs the subcategory selection handler after every order has been written through
        ' facade.
        SousCategList_AfterSelectChange(Nothing, Nothing)
        ' Clears the stored target and removes the drop mark, which also fires the filter's
        ' Invalidate event.
        UltraGrid_DropHightLight_DrawFilter.setRow(Nothing, False)
    End Sub

    Private Sub ItemsList_DragOver(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ItemsList.DragOver
        Dim rowToDrop As UltraGridRow = CType(e.Data.GetData(GetType(UltraGridRow)), UltraGridRow)

        'Find the row at the Drop location
        Dim Destination As UltraGridRow
        ' Starts as None, so the drop is refused unless a valid row is found under the pointer
        ' below.
        e.Effect = DragDropEffects.None

        ' Note that we must convert screen coordinates to client coordinates.
        Dim p As Point = ItemsList.PointToClient(New Point(e.X, e.Y))

        ' Use the mouse's X/Y to find the UIElement that the mouse event is
        ' taking place over.
        Dim elem As Infragistics.Win.UIElement = ItemsList.DisplayLayout.UIElement.ElementFromPoint(p)


        If Not elem Is Nothing Then
            Destination = CType(elem.GetContext(GetType(UltraGridRow)), UltraGridRow)
            ' Both the dragged payload and the row under the pointer must be grid rows; otherwise
            ' the effect stays None.
            If (Not rowToDrop Is Nothing) And (Not Destination Is Nothing) Then
                Dim nbColonnes As Integer = rowToDrop.Cells.Count
                ' Only a dragged row with exactly 12 cells is accepted as a drop payload.
                If nbColonnes = 12 Then
                    ' middi is the row's bottom edge, and subtracting half of haut gives the
                    ' vertical middle. For a row spanning 100 to 120, the split is at 110, so p.Y
                    ' 115 marks below and p.Y 105 marks above.
                    Dim middi As Integer = (Destination.GetUIElement.ClipRect.Bottom)
                    Dim haut As Integer = (Destination.GetUIElement.ClipRect.Bottom - Destination.GetUIElement.ClipRect.Top)
                    'Set the TopDrow as flag for the positon of the drop mark
                    If (p.Y > (middi - (haut / 2))) Then
                        UltraGrid_DropHightLight_DrawFilter.setRow(Destination, False)
                    Else
                        UltraGrid_DropHightLight_DrawFilter.setRow(Destination, True) 'dessinne la ligne sur le haut de laligne
                    End If
                    ' Move is set only after the mark has been placed, so DragDrop always finds a
                    ' stored target for an accepted drop.
                    e.Effect = DragDropEffects.Move ' Indicate legal drop
                    Dim UltraGrid As UltraGrid
                    UltraGrid = CType(elem.GetContext(GetType(UltraGrid)), UltraGrid)


                    If UltraGrid IsNot Nothing Then
                        ' Auto-scrolls one line while the pointer is within 35 pixels of the
                        ' grid's bottom or top, so drops can reach rows outside the view.
                        If p.Y > UltraGrid.ClientRectangle.Bottom - 35 Then
                            UltraGrid.ActiveRowScrollRegion.Scroll(RowScrollAction.LineDown)
                        ElseIf p.Y < UltraGrid.ClientRectangle.Top + 35 Then
                            UltraGrid.ActiveRowScrollRegion.Scroll(RowScrollAction.LineUp)
                        End If
                    End If
                End If
            End If
        End If
    End Sub




    'Annule le drag and drop lorsque la touche Echap est enfoncee
    Private Sub ItemsList_QueryContinueDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.QueryContinueDragEventArgs) Handles ItemsList.QueryContinueDrag
        If e.EscapePressed Then
            e.Action = DragAction.Cancel
        End If
    End Sub

    Private Sub ItemsList_DragLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemsList.DragLeave
        ' Clears the stored target so no stale mark stays drawn after the pointer leaves the grid.
        UltraGrid_DropHightLight_DrawFilter.setRow(Nothing, False)
    End Sub

    'Lorsque la fonction setRow de UltraGrid_DropHightLight_DrawFilter est appelle avec Nothing, la methode invalidate des grilles est appele pour qu'elle s'actualise
    Private Sub UltraGrid_DropHightLight_DrawFilter_Invalidate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_DropHightLight_DrawFilter.Invalidate
        Me.CategoriesList.Invalidate()
        Me.SousCategList.Invalidate()
        Me.ItemsList.Invalidate()
    End Sub

#End Region

    Private Sub nomItemText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nomItemText.KeyDown
        ' Key code 13 is Enter, and pressing it runs the same save as leaving the field, without
        ' moving focus.
        If e.KeyCode = 13 Then
            nomItemText_Validated(Nothing, Nothing)
        End If
    End Sub

    Private Sub NotesText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NotesText.KeyDown
        ' Enter commits the notes the same way the Validated handler does.
        If e.KeyCode = 13 Then
            NotesText_Validated(Nothing, Nothing)
        End If
    End Sub

    Private Sub CodeText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CodeText.KeyDown
        ' Enter commits the code the same way the Validated handler does.
        If e.KeyCode = 13 Then
            CodeText_Validated(Nothing, Nothing)
        End If
    End Sub

    Private Sub TableauCouts_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TableauCouts.KeyDown
        If e.KeyCode = 13 Then
            ' Leaving and re-entering edit mode commits the cell's value to the grid while the
            ' user keeps editing the same cell.
            TableauCouts.PerformAction(UltraGridAction.ExitEditMode)
            TableauCouts.PerformAction(UltraGridAction.EnterEditMode)
            ' Marks the key as handled so the grid does not also process Enter itself.
            e.Handled = True
        End If
    End Sub

    Public Sub Minimize_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'Si la fenetre est entierement agrandie
        If (Me.Size.Height > 200) Then
            ' Any height above 200 counts as expanded, so the form collapses to a 40-pixel strip
            ' and shows image index 1; otherwise it is restored to 416 with image 0.
            Me.Size = New Size(New Point(Me.Size.Width, 40))
            Me.Minimize.Appearance.Image = 1
        Else
            Me.Size = New Size(New Point(Me.Size.Width, 416))
            Me.Minimize.Appearance.Image = 0
        End If
    End Sub

#Region "Changement pour ne pas fermer la fenetre mais la cacher"

    Private Sub AjoutItem_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Moving focus off the current editor lets that editor's Validating and Validated handlers
        ' run before the form disappears.
        Me.UltraGroupBox4.Focus()
        ' Cancelling the close keeps the form instance and its state, so it can be shown again
        ' later.
        e.Cancel = True
        Me.Owner.Focus()
        Me.Hide()
    End Sub

#End Region

#Region "Gestion du visionement des images dans la listes des items"

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        If e.Tool.Key = "Image de l'item sélectionné" Then
            ItemsList.DisplayLayout.Bands(0).Columns("Image").Hidden = True
            Panel1.Size = New Size(New Point(Panel1.Size.Width, 112))
            ' In all three modes the list fills the form height minus 80 and minus the preview
            ' panel; on a 416-pixel form that is 224 with the 112-pixel panel and 336 without it.
            ItemsList.Size = New Size(New Point(ItemsList.Size.Width, Me.Size.Height - 80 - Panel1.Size.Height))
        ElseIf e.Tool.Key = "Image de tous les items" Then
            ItemsList.DisplayLayout.Bands(0).Columns("Image").Hidden = False
            Panel1.Size = New Size(New Point(Panel1.Size.Width, 0))
            ItemsList.Size = New Size(New Point(ItemsList.Size.Width, Me.Size.Height - 80 - Panel1.Size.Height))
        ElseIf e.Tool.Key = "Texte seulement" Then
            ItemsList.DisplayLayout.Bands(0).Columns("Image").Hidden = True
            Panel1.Size = New Size(New Point(Panel1.Size.Width, 0))
            ItemsList.Size = New Size(New Point(ItemsList.Size.Width, Me.Size.Height - 80 - Panel1.Size.Height))
        End If
    End Sub

#End Region

#Region "Onglet Fourniture"

    Private Sub FournitQte_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles FournitQte.Validating
        ' The validator receives both the text and the Tag, and on success the Tag is the value
        ' written to the grid and saved.
        If Not ValideEntree.ValideTempsReq(FournitQte.Text, FournitQte.Tag) Then
            MessageBox.Show("Vous devez entrer un nombre décimal plus grand que zéro", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Cancelling keeps focus in the field, and the value is reset to zero with a
            ' comma-decimal display.
            e.Cancel = True
            FournitQte.Tag = Decimal.Zero
            FournitQte.Text = "0,00"
        Else
            If ItemsList.Selected.Rows.Count > 0 Then
                ItemsList.Selected.Rows(0).Cells("FournitQte").Value = FournitQte.Tag
                ' Quantity and units are always saved together, using whatever units are currently
                ' typed.
                facade.fournitItem(ItemsList.Selected.Rows(0).Cells("Numero").Value, FournitQte.Tag, FournitUnites.Text)
            End If
        End If
    End Sub

    Private Sub FournitUnites_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles FournitUnites.Validated
        If ItemsList.Selected.Rows.Count > 0 Then
            ItemsList.Selected.Rows(0).Cells("FournitUnites").Value = FournitUnites.Text
            ' Sends the stored quantity Tag together with the new units, so a units change never
            ' drops the quantity.
            facade.fournitItem(ItemsList.Selected.Rows(0).Cells("Numero").Value, FournitQte.Tag, FournitUnites.Text)
        End If

    End Sub

    Private Sub FournitQte_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FournitQte.KeyDown
        If e.KeyCode = 13 Then
            ' Enter moves focus to the group box, which raises FournitQte_Validating and so
            ' triggers the check and save.
            UltraGroupBox1.Focus()
        End If
    End Sub

    Private Sub FournitUnites_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter moves focus to the group box so the field's validation runs.
        If e.KeyCode = 13 Then
            UltraGroupBox1.Focus()
        End If
    End Sub

    Private Sub FournitParUnite_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter moves focus to the group box so the field's validation runs.
        If e.KeyCode = 13 Then
            UltraGroupBox1.Focus()
        End If
    End Sub

#End Region

#Region "Onglet Temps et cout"

#Region "TempsNbHeures"

    Private Sub TempsNbHeuresParUni_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles TempsNbHeuresParUni.BeforeExitEditMode
        ' An invalid entry is not cancelled here; nothing is saved and the editor leaves edit
        ' mode.
        If ValideEntree.valideNb4Dec(Me.TempsNbHeuresParUni.Text, Me.TempsNbHeuresParUni.Tag) Then
            ' A zero value is shown as an empty field rather than 0,000.
            If Me.TempsNbHeuresParUni.Text = "0,000" Then
                Me.TempsNbHeuresParUni.Text = ""
            End If
            ' Saves only when exactly one item is selected, using the Tag value and the current
            ' units.
            If Me.ItemsList.Selected.Rows.Count = 1 Then
                facade.modifierTempsItem(Me.ItemsList.Selected.Rows(0).Cells("Numero").Value, "", Me.TempsNbHeuresParUni.Tag, Me.TempsUnites.Text)
            End If
        End If
    End Sub

    Private Sub TempsUnites_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TempsUnites.Validated
        If Me.ItemsList.Selected.Rows.Count = 1 Then
            ' Saves the time with the new units, then recomputes the hourly cost, because the
            ' per-unit conversion depends on those units.
            facade.modifierTempsItem(Me.ItemsList.Selected.Rows(0).Cells("Numero").Value, "", Me.TempsNbHeuresParUni.Tag, Me.TempsUnites.Text)
            'Si le cout horaire est deja entre, il faut recalculer le cout
            Me.CalculeCoutHoraire()
        End If
    End Sub

    Private Sub TempsNbHeuresParUni_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles TempsNbHeuresParUni.AfterEnterEditMode
        ' In edit mode the field shows the stored Tag with four decimals, and the whole text is
        ' selected so typing replaces it.
        Me.TempsNbHeuresParUni.Text = CDbl(Me.TempsNbHeuresParUni.Tag).ToString("N4")
        Me.TempsNbHeuresParUni.SelectAll()
    End Sub

#End Region

#Region "Cout horaire"

    Private Sub CoutHoraire_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles CoutHoraire.BeforeExitEditMode
        If ValideEntree.valideNombreSeulement(Me.CoutHoraire.Text, Me.CoutHoraire.Tag) Then
            ' Only a valid hourly cost is pushed into the labour rows of the cost table.
            Me.CalculeCoutHoraireInverse()
        End If
    End Sub

    Private Sub CoutHoraire_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles CoutHoraire.AfterEnterEditMode
        ' In edit mode the field shows the stored Tag with two decimals, and the whole text is
        ' selected.
        Me.CoutHoraire.Text = CDbl(Me.CoutHoraire.Tag).ToString("N2")
        Me.CoutHoraire.SelectAll()
    End Sub

    'Calcule le cout horaire seulement a partir des couts entre pour la main d'oeuvre, il faut qu'ils soit en heure ou en heure par unite
    Private Sub CalculeCoutHoraire()
        'Si les conditions ne sont pas rempli, met a vide le tag et le text du cout horaire
        Me.CoutHoraire.Tag = 0
        ' If no labour row qualifies, the hourly cost stays at Tag 0 with an empty display.
        Me.CoutHoraire.Text = ""
        ' Only labour rows count, and when several rows qualify the last one wins.
        For Each row As Infragistics.Win.UltraWinDataSource.UltraDataRow In Me.CoutsItems.Rows
            If row.GetCellValue("Type") = "Main d'oeuvre" Then
                If row.GetCellValue("Unités") = "Heures" Then
                    Me.CoutHoraire.Tag = row.GetCellValue("Coût unitaire")
                    Me.CoutHoraire.Text = CDbl(Me.CoutHoraire.Tag).ToString("N2")
                ElseIf row.GetCellValue("Unités") = Me.TempsUnites.Value AndAlso CDbl(Me.TempsNbHeuresParUni.Tag) <> 0 Then
                    Me.CoutHoraire.Tag = row.GetCellValue("Coût unitaire") / CDbl(Me.TempsNbHeuresParUni.Tag)
                    Me.CoutHoraire.Text = CDbl(Me.CoutHoraire.Tag).ToString("N2")
                End If
            End If
        Next

    End Sub

    'Calcule les valeurs des couts unitaires a partir du cout horaire et met a jour un item dans la bd
    Private Sub CalculeCoutHoraireInverse()
        'Calcule le cout de la main d'oeuvre dans la table des cout en fonction de la valeur de cout horaire entree si les unites sont en heure ou heures par unite
        For Each row As Infragistics.Win.UltraWinDataSource.UltraDataRow In Me.CoutsItems.Rows
            If row.GetCellValue("Type") = "Main d'oeuvre" Then
                If row.GetCellValue("Unités") = "Heures" Then
                    ' This reverses CalculeCoutHoraire: a row priced per hour takes the hourly
                    ' cost directly.
                    row.SetCellValue("Coût unitaire", Me.CoutHoraire.Tag, True)
                ElseIf row.GetCellValue("Unités") = Me.TempsUnites.Value AndAlso CDbl(Me.TempsNbHeuresParUni.Tag) <> 0 Then
                    ' A row priced per time unit gets hourly cost times hours per unit; for
                    ' example, 30.00 at 1.5 hours gives 45.00.
                    row.SetCellValue("Coût unitaire", Me.CoutHoraire.Tag * CDbl(Me.TempsNbHeuresParUni.Tag), True)
                End If
            End If
        Next
        'Met a jour tous les couts de l'item dans la bd
        If Me.ItemsList.Selected.Rows.Count > 0 Then
            Dim row As UltraGridRow
            ' Every row of TableauCouts is saved with the current activity type, not just the
            ' labour rows that changed.
            For Each row In Me.TableauCouts.Rows
                facade.modifierCoutsItem(Me.ItemsList.Selected.Rows(0).Cells("Numero").Value, Me.TypeActivitesCombo.Text, row)

            Next
        End If
    End Sub

#End Region

#Region "Type d'activites"

    Private Sub TypeActivitesCombo_BeforeDropDown(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TypeActivitesCombo.BeforeDropDown
        If CategoriesList.Selected.Rows.Count > 0 Then
            Select Case CategoriesList.Selected.Rows(0).Cells("Nom").Value
                Case "Peinture Décoration"
                    ' The activity rows are added each time the list opens, with False in the
                    ' first column, and AfterCloseUp removes them again. Categories not listed add
                    ' nothing.
                    TypeActivites.Rows.Add(False, "Peinturer")
                    TypeActivites.Rows.Add(False, "Sabler/vernir")
                    TypeActivites.Rows.Add(False, "Gratter/glaiser")
                Case "Démolition"
                    TypeActivites.Rows.Add(False, "Démolir")
                Case "Nettoyage, Neutralisation"
                    TypeActivites.Rows.Add(False, "Laver/nettoyer")
                    TypeActivites.Rows.Add(False, "Laver et désinfecter")
                    TypeActivites.Rows.Add(False, "Réparer")
            End Select
        End If
    End Sub

    Private Sub TypeActivitesCombo_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles TypeActivitesCombo.AfterCloseUp
        If CategoriesList.Selected.Rows.Count > 0 Then
            Dim ligne As Infragistics.Win.UltraWinDataSource.UltraDataRow

            Select Case CategoriesList.Selected.Rows(0).Cells("Nom").Value
                Case "Peinture Décoration"
                    ' Removes the rows that BeforeDropDown added. Decrementing i makes the next
                    ' pass read the row that shifted into the freed index, because the For bound
                    ' is fixed at entry.
                    For i As Integer = 0 To TypeActivites.Rows.Count - 1
                        ligne = TypeActivites.Rows.Item(i)
                        If (ligne.GetCellValue(0) = "Peinturer") Or (ligne.GetCellValue(0) = "Sabler/vernir") Or (ligne.GetCellValue(0) = "Gratter/glaiser") Then
                            TypeActivites.Rows.Remove(ligne, False)
                            i = i - 1
                            ' Ends the handler when the removed row was the last one. For example,
                            ' with rows A, Peinturer, Sabler/vernir and Gratter/glaiser, the three
                            ' removals bring i to 0 with one row left, and the handler exits.
                            If i = TypeActivites.Rows.Count - 1 Then

                                Exit Sub
                            End If
                        End If
                    Next
                Case "Démolition"
                    For i As Integer = 0 To TypeActivites.Rows.Count - 1
                        ligne = TypeActivites.Rows.Item(i)

                        If ligne.GetCellValue(0) = "Démolir" Then
                            TypeActivites.Rows.Remove(ligne, False)
                            i = i - 1
                            If i = TypeActivites.Rows.Count - 1 Then

                                Exit Sub
                            End If
                        End If
                    Next

                Case "Nettoyage, Neutralisation"
                    For i As Integer = 0 To TypeActivites.Rows.Count - 1
                        ligne = TypeActivites.Rows.Item(i)
                        If (ligne.GetCellValue(0) = "Laver/nettoyer") Or (ligne.GetCellValue(0) = "Laver et désinfecter") Or (ligne.GetCellValue(0) = "Réparer") Then
                            TypeActivites.Rows.Remove(ligne, False)
                            i = i - 1
                            If i = TypeActivites.Rows.Count - 1 Then

                                Exit Sub
                            End If
                        End If
                    Next
            End Select
        End If

    End Sub

#End Region

#End Region

    'Selectionne une categorie, une sous-categorie et un item lorsque le code a ete entre dans la zone de texte
    Private Sub EntreeCodeText_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EntreeCodeText.ValueChanged
        ' Runs on every change of the text, so the lookup is retried after each keystroke.
        If Not facade Is Nothing And Not EntreeCodeText.Text = "" Then
            Dim numeroCateg, numeroSousCateg As String
            ' facade fills both numbers from the code, and "-1" for the category means the code
            ' was not found, leaving every selection unchanged.
            facade.getItemFromCode(numeroCateg, numeroSousCateg, Me.EntreeCodeText.Text)
            If Not numeroCateg = "-1" Then
                Dim row As UltraGridRow
                ' Searches the grids in the order category, subcategory, item, so each later grid
                ' is read after the earlier selection has been made.
                For Each row In Me.CategoriesList.Rows
                    If row.Cells("Numero").Value = numeroCateg Then
                        row.Activate()
                        row.Selected = True
                        Exit For
                    End If
                Next
                For Each row In Me.SousCategList.Rows
                    If row.Cells("NumeroSansPrefixe").Value = numeroSousCateg Then
                        row.Activate()
                        row.Selected = True
                        Exit For
                    End If
                Next
                For Each row In Me.ItemsList.Rows
                    ' The item row is matched on its full Code against the entered text, not on a
                    ' number.
                    If row.Cells("Code").Value = Me.EntreeCodeText.Text Then
                        row.Activate()
                        row.Selected = True
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub

End Class
