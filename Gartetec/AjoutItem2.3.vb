Imports Infragistics.Win.UltraWinGrid

Partial Public Class AjoutItem2
    Inherits System.Windows.Forms.Form


    '/////////////////////////////////////////LISTE DE COUTS//////////////////////////////////////////////////

    Private Sub TableauCouts_AfterRowUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles TableauCouts.AfterRowUpdate
        'S'il s'agit d'un nouvel enregistrement, je met-à-jour le numéro de ligne
        'Valeur du plus haut NoLigne que je trouve
        If e.Row.Cells("NoLigne").Value Is DBNull.Value Then
            Dim NoLigneBD As Integer = 0
            For i As Integer = 0 To CoutsItems.Rows.Count - 1
                If Not CoutsItems.Rows(i).GetCellValue("NoLigne") Is DBNull.Value Then
                    If CoutsItems.Rows(i).GetCellValue("NoLigne") >= NoLigneBD Then
                        ' This keeps the highest NoLigne plus one whatever the row order. For
                        ' stored values 3, 1, 5 it goes to 4, stays at 4, then becomes 6. With no
                        ' numbered row the new line gets 0. The new row itself is skipped because
                        ' its NoLigne is still DBNull.
                        NoLigneBD = Convert.ToInt32(CoutsItems.Rows(i).GetCellValue("NoLigne")) + 1
                    End If
                End If
            Next
            ' Numbering happens before the save below, so the database call receives a line number
            ' for new rows.
            e.Row.Cells("NoLigne").Value = NoLigneBD
        End If

        'S'il y avait déjà quelque chose de sélectionné avant un update de ligne
        If ItemsList.Selected.Rows.Count > 0 Then
            'J'inscris les modifications dans la base de données
            facade.modifierCoutsItem(Me.ItemsList.Selected.Rows(0).Cells("Numero").Value, Me.TypeActivitesCombo.Text, e.Row)
            'Je calcule le coût horaire
            Me.CalculeCoutHoraire()
        End If
    End Sub

    ''' <summary>
    ''' This runs for every column on each exit from edit mode, but only the unit cost and quantity
    ''' columns are checked. When the exit is not cancelled, the shared calculator is hidden if it
    ''' is showing.
    ''' </summary>
    Private Sub TableauCouts_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeExitEditModeEventArgs) Handles TableauCouts.BeforeExitEditMode
        'Validation des données avant un update de ligne
        'Si c'est un update navigationnel ou programmatique

        If Not e.CancellingEditOperation Then

            'Si le nombre entré dans Coût unitaire est incorrect
            If Me.TableauCouts.ActiveCell.Column.Key = "Coût unitaire" Then
                'Si l'utilisateur a laissé la valeur vide, je la mets à zéro
                If Me.TableauCouts.ActiveCell.Text = "" Then
                    ' CancelUpdate discards the typed text first, so the 0 written next is the
                    ' only pending value.
                    Me.TableauCouts.ActiveCell.CancelUpdate()
                    Me.TableauCouts.ActiveCell.Value = 0
                    If VarGlob.calcuGlob.Visible Then VarGlob.calcuGlob.Hide()
                    Exit Sub

                    'Sinon, la valeur non-vide entrée n'est pas valide
                Else
                    'Si le nombre n'est pas valide, je donne un message approprié
                    If Not ValideEntree.ValideEditor(Me.TableauCouts.ActiveCell) Then
                        MessageBox.Show("Nombre non valide", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        'Si l'utilisateur a activé l'effet ForceExit, je fais un cancel update
                        If e.ForceExit Then
                            Me.TableauCouts.ActiveCell.CancelUpdate()
                            Me.TableauCouts.ActiveCell.Value = Me.TableauCouts.ActiveCell.OriginalValue
                            If VarGlob.calcuGlob.Visible Then VarGlob.calcuGlob.Hide()
                            Exit Sub
                            'Sinon, je reste sur la cellule actuelle
                        Else
                            ' Without ForceExit, e.Cancel keeps the cell in edit mode. The
                            ' original value is restored and selected so the user can retype it.
                            Me.TableauCouts.ActiveCell.CancelUpdate()
                            Me.TableauCouts.ActiveCell.Value = Me.TableauCouts.ActiveCell.OriginalValue
                            Me.TableauCouts.ActiveCell.SelectAll()
                            e.Cancel = True
                        End If
                    End If
                End If

                'Si la quantité entrée dans Qté est incorrecte
            ElseIf Me.TableauCouts.ActiveCell.Column.Key = "Qté" Then
                'Mais il peut aussi contenir le mot réservé 'Graph.'

                'Si l'utilisateur a laissé la valeur vide ou entré le mot-clé Graph., la valeur est valide
                If Not Me.TableauCouts.ActiveCell.Text = "Graph." Then

                    'Si le nombre n'est pas valide, je donne un message approprié
                    If Not ValideEntree.ValideEditorQteGraph(Me.TableauCouts.ActiveCell) Then
                        ' Quantity accepts a decimal number or the "Graph." keyword, and an
                        ' invalid entry is handled the same way as in the unit cost column.
                        MessageBox.Show("Nombre non valide (Valeur acceptée: 'Graph.' ou nombre décimal)", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        'Si l'utilisateur a activé l'effet ForceExit, je fais un cancel update
                        If e.ForceExit Then
                            Me.TableauCouts.ActiveCell.CancelUpdate()
                            Me.TableauCouts.ActiveCell.Value = Me.TableauCouts.ActiveCell.OriginalValue
                            If VarGlob.calcuGlob.Visible Then VarGlob.calcuGlob.Hide()
                            Exit Sub
                            'Sinon, je reste sur la cellule actuelle
                        Else
                            Me.TableauCouts.ActiveCell.CancelUpdate()
                            Me.TableauCouts.ActiveCell.Value = Me.TableauCouts.ActiveCell.OriginalValue
                            Me.TableauCouts.ActiveCell.SelectAll()
                            e.Cancel = True
                        End If
                    End If
                Else
                    ' The exact, case-sensitive text "Graph." is accepted without the numeric
                    ' check. This exit also skips the calculator hide at the end.
                    Exit Sub
                End If

            End If

            'Ensuite, si rien n'a été annulé à l'aide du code ci-haut
            If Not e.Cancel Then
                'Je vérifie si le mini-calculette existe dans la mémoire
                If VarGlob.calcuGlob.Visible Then
                    'Si c'est le cas, je la cache
                    VarGlob.calcuGlob.Hide()
                End If
            End If

        End If
    End Sub

    Private Sub SupprCout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupprCout.Click
        'Fonction permettant de supprimer un coût de la base de données
        'D'abord, je vérifie si un coût du tableau a été sélectionné
        For i = 0 To Me.TableauCouts.Rows.Count - 1
            'Ensuite, si la ligne i est sélectionnée et que ce n'est pas une nouvelle rangée
            If Me.TableauCouts.Rows(i).Selected And Not Me.TableauCouts.Rows(i).Cells("NoLigne").Value Is DBNull.Value Then
                Dim msgBox As CustomDialog = New CustomDialog
                msgBox.Message.Text = "Désirez-vous vraiment supprimer ce coût ?"
                msgBox.ShowDialog()
                'Si l'utilisateur confirme la suppression de l'item
                If msgBox.DialogResult = DialogResult.Yes Then
                    ' The database row is removed first, keyed by the selected item, the activity
                    ' type and NoLigne, and the grid row follows. An item must be selected in
                    ' ItemsList.
                    facade.supprCoutItem(Me.ItemsList.Selected.Rows(0).Cells("Numero").Value, Me.TypeActivitesCombo.Text, Me.TableauCouts.Rows(i).Cells("NoLigne").Value)
                    ' False suppresses the grid's own delete prompt, since the dialog above has
                    ' already asked.
                    Me.TableauCouts.Rows(i).Delete(False)
                    ' Only the first selected saved line is deleted per click. Rows without a
                    ' NoLigne are never sent to the database.
                    Exit For
                Else
                    'L'utilisateur ne veut pas supprimer la ligne
                End If
            End If
        Next

        'Je recalcule le coût horaire
        Me.CalculeCoutHoraire()
    End Sub

    Private Sub TypeCoutsCombo_BeforeDropDown(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TypeCoutsCombo.BeforeDropDown
        'Première boucle: Cache toutes les options auxquelles les
        'trois conditions suivantes sont remplies:
        '- L'Unité est assignée à un Type, dans Coûts Items
        '- Le Type a une correspondance, dans Coûts Items
        '- L'Unité sélectionnée, dans Tableau de Coûts, existe.
        '- Il correspond à l'Unité assignée à Item

        Dim i As Integer
        Dim j As Integer
        For i = 0 To Me.TypeCoutsCombo.Rows.Count - 1
            For j = 0 To Me.CoutsItems.Rows.Count - 1
                If Not Me.CoutsItems.Rows(j).GetCellValue("Unités") Is DBNull.Value And _
                  Not Me.CoutsItems.Rows(j).GetCellValue("Type") Is DBNull.Value And _
                  Not Me.TableauCouts.ActiveRow.Cells("Unités").Value Is DBNull.Value Then

                    If Me.TypeCoutsCombo.Rows(i).Cells(0).Value = Me.CoutsItems.Rows(j).GetCellValue("Type") And Me.TableauCouts.ActiveRow.Cells("Unités").Value = Me.CoutsItems.Rows(j).GetCellValue("Unités") Then
                        ' Each cost type already paired in CoutsItems with the unit of the active
                        ' cost line is hidden, so the same type and unit pair cannot be chosen
                        ' twice. Nothing is hidden while that line has no unit. TableauCouts must
                        ' have an active row when the list opens.
                        Me.TypeCoutsCombo.Rows(i).Hidden = True
                    End If
                End If
            Next
        Next

    End Sub

    Private Sub TypeCoutsCombo_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles TypeCoutsCombo.AfterCloseUp
        'Rend tous les types visibles au prochain dropdown
        Dim i As Integer
        For i = 0 To Me.TypeCoutsCombo.Rows.Count - 1
            ' BeforeDropDown only ever hides rows, so every row is shown again on close. Otherwise
            ' hidden types would build up across different lines.
            Me.TypeCoutsCombo.Rows(i).Hidden = False
        Next
    End Sub

    Private Sub UnitesCombo_BeforeDropDown(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles UnitesCombo.BeforeDropDown
        'Première boucle: Cache toutes les options auxquelles les
        'trois conditions suivantes sont remplies:
        '- L'Unité est assignée à un Type, dans Coûts Items
        '- Le Type a une correspondance, dans Coûts Items
        '- Le Type sélectionné, dans Tableau de Coûts, existe
        '- Il correspond au Type assigné à Item

        Dim i As Integer
        Dim j As Integer
        For i = 0 To Me.UnitesCombo.Rows.Count - 1
            For j = 0 To Me.CoutsItems.Rows.Count - 1
                If Not Me.CoutsItems.Rows(j).GetCellValue("Unités") Is DBNull.Value And _
                        Not Me.CoutsItems.Rows(j).GetCellValue("Type") Is DBNull.Value And _
                        Not Me.TableauCouts.ActiveRow.Cells("Type").Value Is DBNull.Value Then
                    If Me.UnitesCombo.Rows(i).Cells(0).Value = Me.CoutsItems.Rows(j).GetCellValue("Unités") And Me.TableauCouts.ActiveRow.Cells("Type").Value = Me.CoutsItems.Rows(j).GetCellValue("Type") Then
                        ' This mirrors the type list: units already paired with the active line's
                        ' type are hidden.
                        Me.UnitesCombo.Rows(i).Hidden = True
                    End If
                End If
            Next
        Next
    End Sub

    Private Sub UnitesCombo_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnitesCombo.AfterCloseUp
        'Rend toutes les unitées visibles au prochain dropdown
        Dim i As Integer
        For i = 0 To Me.UnitesCombo.Rows.Count - 1
            ' This is the same reset as for the type list.
            Me.UnitesCombo.Rows(i).Hidden = False
        Next
    End Sub

    Private Sub UnitesMesureCombo_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnitesMesureCombo.AfterCloseUp

        ' This saves the whole item row with its sub-category and category keys. One row must be
        ' selected in each of ItemsList, SousCategList and CategoriesList.
        facade.modifierPropItem(Me.ItemsList.Selected.Rows(0), Me.SousCategList.Selected.Rows(0).Cells("NumeroSansPrefixe").Value, Me.CategoriesList.Selected.Rows(0).Cells("Numero").Value)
        ' The modification date is set only in the grid after the save, and it is shown as
        ' day/month/year.
        Me.ItemsList.Selected.Rows(0).Cells("DateModif").Value = DateTime.Now
        Me.DateModifText.Text = DateTime.Now.ToString("dd/MM/yyyy")

    End Sub

    '//////////////////////////////////////////////////////////////////////////////////////
    Private Sub ImagesBouton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImagesBouton.Click
        'Fonction qui permet de modifier ou d'enlever les images d'un item donné
        If Me.ItemsList.Selected.Rows.Count > 0 Then


            Dim nvImage As New Images()
            nvImage.typeImages = "Item"
            nvImage.nomProprietaireImages = Me.ItemsList.Selected.Rows(0).Cells("Nom").Value
            nvImage.idProprietaireImages = Me.ItemsList.Selected.Rows(0).Cells("Numero").Value
            nvImage.facade = Me.facade
            nvImage.ShowDialog()

            'Si l'utilisateur a choisi une image, j'actualise le picturebox et les données dans la base
            If Not nvImage.imagePreview Is Nothing Then
                ' An empty preview after the dialog closes means the image was removed, so the
                ' cell is cleared.
                Me.ItemsList.Selected.Rows(0).Cells("Image").Value = nvImage.imagePreview
            Else
                'Sinon, j'enlève l'image, s'il y en avait une d'attachée à l'item
                Me.ItemsList.Selected.Rows(0).Cells("Image").Value = DBNull.Value
            End If
            'Je reset l'image pour qu'elle s'adapte à un autre format
            Me.PictureBox1.Image = nvImage.imagePreview
            ' The save comes after the Image cell is set, so the stored row carries the new image
            ' or its removal.
            facade.modifierPropItem(Me.ItemsList.Selected.Rows(0), Me.SousCategList.Selected.Rows(0).Cells("NumeroSansPrefixe").Value, Me.CategoriesList.Selected.Rows(0).Cells("Numero").Value)
            Me.ItemsList.Selected.Rows(0).Cells("DateModif").Value = DateTime.Now
            Me.DateModifText.Text = DateTime.Now.ToString("dd/MM/yyyy")

        End If
    End Sub

    Private Sub NotesText_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotesText.Validated
        'Action sur le contenu du champs NotesText quand son focus est enlevé
        'Enregistre la modification du nom dans la liste de départ (uniquement en local)
        'Et dans la base de données

        If Me.ItemsList.Selected.Rows.Count > 0 Then
            ' The note is copied into the row before the save because modifierPropItem receives
            ' the row itself. This runs each time the field loses focus, even when the text is
            ' unchanged.
            Me.ItemsList.Selected.Rows(0).Cells("Notes").Value = Me.NotesText.Text
            facade.modifierPropItem(Me.ItemsList.Selected.Rows(0), Me.SousCategList.Selected.Rows(0).Cells("NumeroSansPrefixe").Value, Me.CategoriesList.Selected.Rows(0).Cells("Numero").Value)
        End If
    End Sub

    Private Sub AjoutBarreItems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AjoutBarreItems.Click
        'Fonction de bouton Ajouter dans la barre d'objet
        'Avant d'ajouter l'item, je vérifie s'il y a un item de sélectionné
        'Et une catégorie de sélectionné
        If Me.ItemsList.Selected.Rows.Count > 0 And Me.CategoriesList.Selected.Rows.Count > 0 Then
            ' The call reads the first selected row of ItemsList, CategoriesList and
            ' SousCategList. Afterwards the main window's item bar is resized, its pane is
            ' activated for keyboard resizing, and Save is enabled even when nothing was added.
            facade.ajoutItemBarre(Me.TypeActivitesCombo.Text, Me.ItemsList.Selected.Rows(0).Cells("Numero").Value, Me.ItemsList.Selected.Rows(0).Cells("Nom").Value, Me.CategoriesList.Selected.Rows(0).Cells("Numero").Value, Me.CategoriesList.Selected.Rows(0).Cells("Nom").Value, Me.SousCategList.Selected.Rows(0).Cells("Nom").Value, Me.ItemsList.Selected.Rows(0).Cells("FournitQte").Value, Me.ItemsList.Selected.Rows(0).Cells("FournitUnites").Value)
            'Je recalcule la largeur du bouton et la grandeur de l'arbre
            'des éléments de la BarreItems dans Form1
            fenetrePrin.ItemsBar_Resize(Nothing, Nothing)
        End If

        'Je donne le focus à l'UltraPanel des objets de devis pour que
        'partir du clavier, le resize marche
        fenetrePrin.UltraDockManager1.ControlPanes("ListeItems").Activate()

        'Peu importe les conditions précédentes, puisque cela est fait depuis
        'les boutons d'ajout, il y a potentiellement des changements à enregistrer
        fenetrePrin.UltraToolbarsManager1.Tools("Enregistrer").SharedProps.Enabled = True

    End Sub

    '/////CATEGORIES////////////////////////////////////////////////////////////////////////////////////////////////////////

    Private Sub CategoriesList_SelectionDrag(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CategoriesList.SelectionDrag
        'Je lance le drag
        CategoriesList.DoDragDrop(CategoriesList.Selected.Rows(0), DragDropEffects.Move)
    End Sub

    Private Sub CategoriesList_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles CategoriesList.DragOver
        'Changer l'icône quand la rangée n'est pas sur un ItemsList

        'Je récupère la ligne draguée
        Dim draggedRow As UltraGridRow = DirectCast(e.Data.GetData(GetType(UltraGridRow)), UltraGridRow)


        'Je met par défaut l'action sur isallowed
        e.Effect = DragDropEffects.None
        ' Drag coordinates arrive in screen space and are converted to the grid's client space
        ' before the hit test.
        Dim pt As Point = Me.CategoriesList.PointToClient(New Point(e.X, e.Y))

        'Je détermine ensuite quelle est la rangée sur laquelle je drop mon objet
        Dim uie As Infragistics.Win.UIElement = DirectCast(Me.CategoriesList.DisplayLayout.UIElement, Infragistics.Win.UIElement).ElementFromPoint(pt)

        If Not uie Is Nothing Then
            ' GetContext gives Nothing when the pointer is not over a row. The effect then stays
            ' None.
            Dim dropRow As UltraGridRow = DirectCast(DirectCast(uie.GetContext(GetType(UltraGridRow)), UltraGridRow), UltraGridRow)
            'Maintenant que j'ai les deux rangées, je vérifie si les rangées existent
            If Not draggedRow Is Nothing And Not dropRow Is Nothing Then
                'Je vérifie que l'objet que j'essaie de dropper est de la bonne entité
                'Si c'est une catégorie qui est draggée
                If draggedRow.Cells.Count = 5 And draggedRow.Cells(0).Column.Key = "Numero" Then

                    'Je détermine si le drop sera en haut (première moitié) ou dans le bas
                    Dim BottomOfRow As Integer = dropRow.GetUIElement().ClipRect.Bottom
                    ' The row is split at half its clipped height. For a row clipped from Y=100 to
                    ' Y=120 the split is at 110: a pointer Y greater than 110 marks the drop below
                    ' the row, otherwise above it. The / operator divides as floating point, so an
                    ' odd height splits on a half pixel.
                    Dim RowHeight As Integer = dropRow.GetUIElement().ClipRect.Bottom - dropRow.GetUIElement().ClipRect.Top
                    'Je met cette valeur en haute
                    'Si la souris tombe dans la partie basse d'une rangée
                    If pt.Y > BottomOfRow - RowHeight / 2 Then
                        ' setRow records the target row and whether the drop goes above it, and
                        ' DragDrop reads both back. It must therefore run before Move is allowed.
                        UltraGrid_DropHightLight_DrawFilter.setRow(dropRow, False)
                    Else
                        UltraGrid_DropHightLight_DrawFilter.setRow(dropRow, True)
                    End If


                    ' Move is allowed only when both rows exist and the dragged row has five cells
                    ' with Numero as its first column key. Otherwise the effect stays None and the
                    ' drop is refused.
                    e.Effect = DragDropEffects.Move

                    'Je récupère maintenant l'ultragrid autour de la dropRow
                    Dim grid As UltraGrid = DirectCast(uie.GetContext(GetType(UltraGrid)), UltraGrid)
                    If Not grid Is Nothing Then
                        ' While the pointer stays within 35 pixels of the grid's bottom or top edge,
                        ' the grid scrolls one line on each DragOver event.
                        If pt.Y > grid.ClientRectangle.Bottom - 35 Then
                            grid.ActiveRowScrollRegion.Scroll(RowScrollAction.LineDown)
                        ElseIf pt.Y < grid.ClientRectangle.Top + 35 Then
                            grid.ActiveRowScrollRegion.Scroll(RowScrollAction.LineUp)
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub CategoriesList_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles CategoriesList.DragDrop
        ' The target row and its above/below flag come from the draw filter as last set by
        ' DragOver, not from the point where the drop happened.
        Dim draggedRow As UltraGridRow = DirectCast(e.Data.GetData(GetType(UltraGridRow)), UltraGridRow)
        'Je récupère l'UltraGridRow de destination
        Dim dropRow As UltraGridRow = UltraGrid_DropHightLight_DrawFilter.dropRow
        'Je calcule l'indexe de la ligne dropée
        Dim nvIndexItem As Integer
        'Si l'objet doit être dropé dans le haut
        If UltraGrid_DropHightLight_DrawFilter.enHaut Then
            ' Choosing the upper half stops the first loop one row before the drop row, so the
            ' dragged row lands just above it. With rows A, B, C, D and D dropped on the upper
            ' half of B (index 1), the loop runs for A only: A=1, D=2, then B=3, C=4. On the upper
            ' half of row 0 the index is -1, the first loop does not run, and the dragged row gets
            ' 1.
            nvIndexItem = dropRow.Index - 1
        Else
            nvIndexItem = dropRow.Index
        End If
        'Compteur de nvOrdre
        Dim newOrder As Integer = 1
        'Je boucle dans toutes les lignes avant l'endroit du drop (ou exactement à sa position)
        For i As Integer = 0 To nvIndexItem Step 1

            'Pour chacune des lignes avant l'insert, je change l'ordre dans la DB en la switchant juste avant l'arrivée
            If Not CategoriesList.Rows(i).Cells("Numero").Value = draggedRow.Cells("Numero").Value Then
                ' The dragged row is skipped in both loops, so it takes exactly one number and the
                ' Ordre values form a gapless run from 1 to the row count.
                CategoriesList.Rows(i).Cells("Ordre").Value = newOrder
                ' Each renumbered row is written to the database by its own call, in the grid's
                ' current display order.
                facade.modifierOrdreItem("Categories", Me.CategoriesList.Rows(i).Cells("Numero").Value, , , Me.CategoriesList.Rows(i).Cells("Ordre").Value)
                newOrder += 1
            End If
        Next

        'À la position d'insert, j'ajoute l'objet dragué
        draggedRow.Cells("Ordre").Value = newOrder
        facade.modifierOrdreItem("Categories", draggedRow.Cells("Numero").Value, , , draggedRow.Cells("Ordre").Value)
        newOrder += 1

        'Je boucle dans toutes les lignes après l'endroit du drop
        For i As Integer = nvIndexItem + 1 To CategoriesList.Rows.Count - 1 Step 1

            'Pour chacune des lignes après l'insert, je change l'ordre dans la DB
            If Not CategoriesList.Rows(i).Cells("Numero").Value = draggedRow.Cells("Numero").Value Then
                CategoriesList.Rows(i).Cells("Ordre").Value = newOrder
                facade.modifierOrdreItem("Categories", Me.CategoriesList.Rows(i).Cells("Numero").Value, , , Me.CategoriesList.Rows(i).Cells("Ordre").Value)
                ' After this loop, DataBind and RefreshSort(False) reapply the band's sorted
                ' columns to the new Ordre values, and the highlight is then cleared.
                newOrder += 1
            End If
        Next

        'Je fais un data bind avant de faire un resort du CategoriesList
        CategoriesList.DataBind()

        'J'indique à la liste des Catégories à resort, mais sans update son grid d'affichage
        CategoriesList.DisplayLayout.Bands(0).SortedColumns.RefreshSort(False)

        'Je mets le dropRow à null de manière à reseter son highlight
        UltraGrid_DropHightLight_DrawFilter.setRow(Nothing, False)
    End Sub

    Private Sub CategoriesList_QueryContinueDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.QueryContinueDragEventArgs) Handles CategoriesList.QueryContinueDrag
        'Je force l'arrêt du Drag and Drop quand on appuie sur échap
        If e.EscapePressed Then
            ' Escape cancels the whole drag, so no DragDrop runs and no order is saved.
            e.Action = DragAction.Cancel
        End If
    End Sub

    ''' <summary>
    ''' Clearing the target here removes the highlight when the pointer leaves the grid, and a later
    ''' DragOver sets it again.
    ''' </summary>
    Private Sub CategoriesList_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CategoriesList.DragLeave
        'Je retire le highlight de la row cible quand le drag quitte le controle
        UltraGrid_DropHightLight_DrawFilter.setRow(Nothing, False)
    End Sub

    '//////SOUS-CATEGORIES/////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub SousCategList_SelectionDrag(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SousCategList.SelectionDrag
        'Je lance le drag
        SousCategList.DoDragDrop(SousCategList.Selected.Rows(0), DragDropEffects.Move)

    End Sub
    Private Sub SousCategList_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles SousCategList.DragDrop
        Dim draggedRow As UltraGridRow = DirectCast(e.Data.GetData(GetType(UltraGridRow)), UltraGridRow)
        'Je récupère l'UltraGridRow de destination
        Dim dropRow As UltraGridRow = UltraGrid_DropHightLight_DrawFilter.dropRow
        'Je calcule l'indexe de la ligne dropée
        Dim nvIndexItem As Integer
        'Si l'objet doit être dropé dans le haut
        If UltraGrid_DropHightLight_DrawFilter.enHaut Then
            nvIndexItem = dropRow.Index - 1
        Else
            nvIndexItem = dropRow.Index
        End If
        'Compteur de nvOrdre
        Dim newOrder As Integer = 1
        'Je boucle dans toutes les lignes avant l'endroit du drop (ou exactement à sa position)
        For i As Integer = 0 To nvIndexItem Step 1

            'Pour chacune des lignes avant l'insert, je change l'ordre dans la DB en la switchant juste avant l'arrivée
            If Not SousCategList.Rows(i).Cells("NumeroSansPrefixe").Value = draggedRow.Cells("NumeroSansPrefixe").Value Then
                SousCategList.Rows(i).Cells("Ordre").Value = newOrder
                facade.modifierOrdreItem("SousCategories", Me.SousCategList.Rows(i).Cells("NumeroSansPrefixe").Value, Me.CategoriesList.Selected.Rows(0).Cells("Numero").Value, , Me.SousCategList.Rows(i).Cells("Ordre").Value)
                newOrder += 1
            End If
        Next

        'À la position d'insert, j'ajoute l'objet dragué
        draggedRow.Cells("Ordre").Value = newOrder
        ' Sub-category orders are saved under the category selected in CategoriesList, which must
        ' have a selected row.
        facade.modifierOrdreItem("SousCategories", draggedRow.Cells("NumeroSansPrefixe").Value, Me.CategoriesList.Selected.Rows(0).Cells("Numero").Value, , draggedRow.Cells("Ordre").Value)
        newOrder += 1

        'Je boucle dans toutes les lignes après l'endroit du drop
        For i As Integer = nvIndexItem + 1 To SousCategList.Rows.Count - 1 Step 1

            'Pour chacune des lignes après l'insert, je change l'ordre dans la DB
            If Not SousCategList.Rows(i).Cells("NumeroSansPrefixe").Value = draggedRow.Cells("NumeroSansPrefixe").Value Then
                SousCategList.Rows(i).Cells("Ordre").Value = newOrder
                facade.modifierOrdreItem("SousCategories", Me.SousCategList.Rows(i).Cells("NumeroSansPrefixe").Value, Me.CategoriesList.Selected.Rows(0).Cells("Numero").Value, , Me.SousCategList.Rows(i).Cells("Ordre").Value)
                ' Instead of resorting in place, the list is reloaded through the category
                ' selection handler, which is called with Nothing for both arguments.
                newOrder += 1
            End If
        Next

        'Je recharge la liste des sous-catégories pour la retrier
        CategoriesList_AfterSelectChange(Nothing, Nothing)

        'Je mets le dropRow à null de manière à reseter son highlight
        UltraGrid_DropHightLight_DrawFilter.setRow(Nothing, False)

    End Sub

    Private Sub SousCategList_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles SousCategList.DragOver
        'Changer l'icône quand la rangée n'est pas sur un ItemsList

        'Je récupère la ligne draguée
        Dim draggedRow As UltraGridRow = DirectCast(e.Data.GetData(GetType(UltraGridRow)), UltraGridRow)


        'Je met par défaut l'action sur isallowed
        e.Effect = DragDropEffects.None
        Dim pt As Point = Me.SousCategList.PointToClient(New Point(e.X, e.Y))

        'Je détermine ensuite quelle est la rangée sur laquelle je drop mon objet
        Dim uie As Infragistics.Win.UIElement = DirectCast(Me.SousCategList.DisplayLayout.UIElement, Infragistics.Win.UIElement).ElementFromPoint(pt)

        If Not uie Is Nothing Then
            Dim dropRow As UltraGridRow = DirectCast(DirectCast(uie.GetContext(GetType(UltraGridRow)), UltraGridRow), UltraGridRow)
            'Maintenant que j'ai les deux rangées, je vérifie si les rangées existent
            If Not draggedRow Is Nothing And Not dropRow Is Nothing Then
                'Je vérifie que l'objet que j'essaie de dropper est de la bonne entité
                'Si c'est une sous-catégorie qui est draggée
                If draggedRow.Cells.Count = 5 AndAlso draggedRow.Band.Columns.Exists("NumeroSansPrefixe") Then
                    'Je détermine si le drop sera en haut (première moitié) ou dans le bas
                    Dim BottomOfRow As Integer = dropRow.GetUIElement().ClipRect.Bottom
                    Dim RowHeight As Integer = dropRow.GetUIElement().ClipRect.Bottom - dropRow.GetUIElement().ClipRect.Top
                    'Je met cette valeur en haute
                    'Si la souris tombe dans la partie basse d'une rangée
                    If pt.Y > BottomOfRow - RowHeight / 2 Then
                        UltraGrid_DropHightLight_DrawFilter.setRow(dropRow, False)
                    Else
                        UltraGrid_DropHightLight_DrawFilter.setRow(dropRow, True)
                    End If


                    ' Here the only check on the dragged row is its five cells.
                    e.Effect = DragDropEffects.Move

                    'Je récupère maintenant l'ultragrid autour de la dropRow
                    Dim grid As UltraGrid = DirectCast(uie.GetContext(GetType(UltraGrid)), UltraGrid)
                    If Not grid Is Nothing Then
                        If pt.Y > grid.ClientRectangle.Bottom - 35 Then
                            grid.ActiveRowScrollRegion.Scroll(RowScrollAction.LineDown)
                        ElseIf pt.Y < grid.ClientRectangle.Top + 35 Then
                            grid.ActiveRowScrollRegion.Scroll(RowScrollAction.LineUp)
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub SousCategList_QueryContinueDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.QueryContinueDragEventArgs) Handles SousCategList.QueryContinueDrag
        'Je force l'arrêt du Drag and Drop quand on appuie sur échap
        If e.EscapePressed Then
            e.Action = DragAction.Cancel
        End If
    End Sub

    Private Sub SousCategList_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SousCategList.DragLeave
        'Je retire le highlight de la row cible quand le drag quitte le controle
        UltraGrid_DropHightLight_DrawFilter.setRow(Nothing, False)
    End Sub

    ''' <summary>
    ''' This starts a move drag carrying the first selected item row, which drop handlers retrieve
    ''' by its UltraGridRow type.
    ''' </summary>
    Private Sub ItemsList_SelectionDrag(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ItemsList.SelectionDrag
        'Je lance le drag
        ItemsList.DoDragDrop(ItemsList.Selected.Rows(0), DragDropEffects.Move)
    End Sub

End Class
