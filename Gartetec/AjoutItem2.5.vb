Partial Public Class AjoutItem2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hands the chosen item back to the caller, sizes the form's panels, filters the three lists
    ''' from a search box and keeps the cost table's rows in step with the chosen cost type.
    ''' ChoisirPorteFen_Click copies the selected item's name, number, supply quantity, time values
    ''' and cost rows into fields, then hides the form so its owner can read them. A search clears
    ''' and re-adds wildcard filters on the three grids, then selects the first visible row of each.
    ''' Picking a cost type adds or deletes the second cost row, and a deleted row is also removed
    ''' through facade.
    ''' </summary>
    Public nomItemChoisi As String

    ''' <summary>
    ''' With no selected item nothing is copied, and the form is only hidden.
    ''' </summary>
    Private Sub ChoisirPorteFen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChoisirPorteFen.Click
        If ItemsList.Selected.Rows.Count > 0 Then
            nomItemChoisi = nomItemText.Text
            noItemChoisi = ItemsList.Selected.Rows(0).Cells("Numero").Value
            fournitUnitesChoisi = FournitUnites.Text
            ' Tag holds the validated decimal quantity, while Text is only its display.
            fournitQteChoisi = FournitQte.Tag
            If CategoriesList.Selected.Rows.Count > 0 Then
                nomCategChoisi = CategoriesList.Selected.Rows(0).Cells("Nom").Value
            End If
            If SousCategList.Selected.Rows.Count > 0 Then
                nomSousCategChoisi = SousCategList.Selected.Rows(0).Cells("Nom").Value
            End If
            typeActivitesChoisi = TypeActivitesCombo.Text
            'ici pour assurer que le nb d'heures par unite soit mis à jour sans avoir à modifier la qte ou les unites
            tempsNbHeuresParUniChoisi = TempsNbHeuresParUni.Tag
            ' When no time unit was entered, the unit of the first cost row is used, if one
            ' exists.
            If TempsUnites.Text = "" And CoutsItems.Rows.Count > 0 Then
                tempsUnitesChoisi = CoutsItems.Rows(0).GetCellValue("Unités")
            Else
                tempsUnitesChoisi = TempsUnites.Text
            End If

            ' Each cost table row becomes one StructCouts built from its line number, type, units
            ' and unit cost. The other arguments are passed as 0, 0 and True. Entries are
            ' appended, because this method does not clear dataCoutsChoisi first.
            For i As Integer = 0 To TableauCouts.Rows.Count - 1
                With TableauCouts.Rows(i) 'lignes du tableau de couts
                    dataCoutsChoisi.Add(New StructCouts(.Cells("NoLigne").Value, _
                                                        .Cells("Type").Value, _
                                                        0, _
                                                        .Cells("Unités").Value, _
                                                        .Cells("Coût unitaire").Value, _
                                                        0, _
                                                        True))
                End With
            Next
        End If
        ' Unlike the Closing handler, this checks that an owner is set before giving it focus.
        If Owner IsNot Nothing Then
            Owner.Focus()
        End If
        Hide()
    End Sub

    Private Sub TableauCouts_ClickCellButton(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles TableauCouts.ClickCellButton
        ' The calculator opens at the clicked cell's top-right corner, in screen coordinates, and
        ' receives the cell it writes its result back to.
        calcuGlob.locationVoulue = New Point(TableauCouts.RectangleToScreen(e.Cell.GetUIElement.Rect).Right, _
                                        TableauCouts.RectangleToScreen(e.Cell.GetUIElement.Rect).Top)
        calcuGlob.editeur = e.Cell
        If e.Cell.Column.Key = "Qté" Then
            calcuGlob.typeEditeur = "CellQuantiteString"
        Else
            calcuGlob.typeEditeur = "CellQuantite"
        End If
        calcuGlob.boutonClick()
    End Sub

    ''' <summary>
    ''' Each cell change is committed to the row at once. With exactly two rows, a unit change on
    ''' the first row is copied to the second row only while that row still shows "P.C.". For
    ''' example, setting "Heures" on the first row makes the second row "Heures".
    ''' TempsUnites_Validated then saves the time unit and recomputes the hourly cost.
    ''' </summary>
    Private Sub TableauCouts_AfterCellUpdate(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles TableauCouts.AfterCellUpdate
        e.Cell.Row.Update()
        If e.Cell.Row.Index = 0 And TableauCouts.Rows.Count = 2 Then
            If e.Cell.Column.Key = "Unités" Then
                If TableauCouts.Rows(1).Cells("Unités").Value = "P.C." Then
                    TableauCouts.Rows(1).Cells("Unités").Value = e.Cell.Value
                    TempsUnites.Text = e.Cell.Value
                    TempsUnites_Validated(Nothing, Nothing)
                End If
            End If
        End If
    End Sub

    Private Sub AjoutItem2_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Owner IsNot Nothing Then
            ' Widths are shares of a 1020-wide layout. At a width of 1020 the four boxes are 216,
            ' 160, 248 and 392 wide, and at 2040 the first is 432. Heights leave 40 pixels, scaled
            ' by dpiScaleGlob. Nothing is resized until an owner is set.
            UltraGroupBox1.Size = New Size(New Point(Convert.ToInt32((216D / 1020D) * Size.Width), Size.Height - 40 * dpiScaleGlob))
            UltraGroupBox2.Size = New Size(New Point(Convert.ToInt32((160D / 1020D) * Size.Width), Size.Height - 40 * dpiScaleGlob))
            UltraGroupBox3.Size = New Size(New Point(Convert.ToInt32((248D / 1020D) * Size.Width), Size.Height - 40 * dpiScaleGlob))
            ProprietesGroup.Size = New Size(New Point(Convert.ToInt32((392D / 1020D) * Size.Width), Size.Height - 40 * dpiScaleGlob))

            ' Each list is 20 scaled pixels narrower and 50 shorter than its box, and all three
            ' take their height from the first box. The items list also gives up Panel1's height,
            ' so the image panel stays visible below it.
            CategoriesList.Size = New Size(UltraGroupBox1.Size.Width - 20 * dpiScaleGlob, _
                UltraGroupBox1.Size.Height - 50 * dpiScaleGlob)
            SousCategList.Size = New Size(UltraGroupBox2.Size.Width - 20 * dpiScaleGlob, _
                UltraGroupBox1.Size.Height - 50 * dpiScaleGlob)
            ItemsList.Size = New Size(UltraGroupBox3.Size.Width - 20 * dpiScaleGlob, _
                UltraGroupBox1.Size.Height - 50 * dpiScaleGlob - Panel1.Size.Height)

            ' Each list's single visible name column fills the list's width.
            CategoriesList.DisplayLayout.Bands(0).Columns("Nom").Width = CategoriesList.Size.Width
            SousCategList.DisplayLayout.Bands(0).Columns("Nom").Width = SousCategList.Size.Width
            ItemsList.DisplayLayout.Bands(0).Columns("Nom").Width = ItemsList.Size.Width
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ImagesBouton_Click(Nothing, Nothing)
    End Sub

    Private Sub AjoutItem2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Applies the proportional layout once when the form is first loaded.
        AjoutItem2_Resize(Nothing, Nothing)
    End Sub

    Private Sub SearchTextBox_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchTextBox.ValueChanged
        ' Old conditions are cleared first, so only the current text filters the lists, and an
        ' empty search leaves them unfiltered. Categories and sub-categories match on searchData,
        ' and items match on Nom. The text is wrapped in asterisks so any name containing it
        ' matches.
        CategoriesList.DisplayLayout.Bands(0).ColumnFilters("searchData").FilterConditions.Clear()
        SousCategList.DisplayLayout.Bands(0).ColumnFilters("searchData").FilterConditions.Clear()
        ItemsList.DisplayLayout.Bands(0).ColumnFilters("Nom").FilterConditions.Clear()
        If SearchTextBox.Text <> "" Then
            CategoriesList.DisplayLayout.Bands(0).ColumnFilters("searchData").FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.Like, "*" & SearchTextBox.Text & "*")
            SousCategList.DisplayLayout.Bands(0).ColumnFilters("searchData").FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.Like, "*" & SearchTextBox.Text & "*")
            ItemsList.DisplayLayout.Bands(0).ColumnFilters("Nom").FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.Like, "*" & SearchTextBox.Text & "*")
        End If
        ' After rebinding, the first visible row of each list becomes active and selected. When a
        ' list has no visible row, its active row is cleared.
        CategoriesList.DataBind()
        If CategoriesList.ActiveRowScrollRegion.VisibleRows.Count > 0 Then
            CategoriesList.ActiveRow = CategoriesList.ActiveRowScrollRegion.VisibleRows(0).Row
            If CategoriesList.ActiveRow Is Nothing = False Then
                CategoriesList.ActiveRow.Selected = True
            End If
        Else
            CategoriesList.ActiveRow = Nothing
        End If
        If SousCategList.ActiveRowScrollRegion.VisibleRows.Count > 0 Then
            SousCategList.ActiveRow = SousCategList.ActiveRowScrollRegion.VisibleRows(0).Row
            If SousCategList.ActiveRow Is Nothing = False Then
                SousCategList.ActiveRow.Selected = True
            End If
        Else
            SousCategList.ActiveRow = Nothing
        End If
        If ItemsList.ActiveRowScrollRegion.VisibleRows.Count > 0 Then
            ItemsList.ActiveRow = ItemsList.ActiveRowScrollRegion.VisibleRows(0).Row
            If ItemsList.ActiveRow Is Nothing = False Then
                ItemsList.ActiveRow.Selected = True
            End If
        Else
            ItemsList.ActiveRow = Nothing
        End If
        ' Focus and the caret return to the end of the search text, so typing continues after the
        ' selection moves.
        SearchTextBox.Focus()
        SearchTextBox.SelectionStart = SearchTextBox.TextLength
    End Sub

    Private Sub UltraLabel13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton1.Click
        SearchTextBox.Text = ""
    End Sub

    Private Sub AjoutItem2_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Deactivate
    End Sub

    ''' <summary>
    ''' The cost type list is rebuilt on every drop-down. The first row may be "Matériel" or "Mat.
    ''' et m.d.", and any other row may only be "Main d'oeuvre".
    ''' </summary>
    Private Sub TableauCouts_BeforeCellListDropDown(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.CancelableCellEventArgs) Handles TableauCouts.BeforeCellListDropDown
        TypeCouts.Rows.Clear()
        If e.Cell.Row.Index = 0 Then
            TypeCouts.Rows.Add(New Object() {"Matériel"})
            TypeCouts.Rows.Add(New Object() {"Mat. et m.d."})
        Else
            TypeCouts.Rows.Add(New Object() {"Main d'oeuvre"})
        End If
    End Sub

    Private Sub TableauCouts_AfterCellListCloseUp(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles TableauCouts.AfterCellListCloseUp
        If e.Cell.Text = "Mat. et m.d." Then
            If TableauCouts.Rows.Count = 2 Then
                TableauCouts.Rows(0).Update()
                facade.supprCoutItem(ItemsList.Selected.Rows(0).Cells("Numero").Value, TypeActivitesCombo.Text, TableauCouts.Rows(1).Cells("NoLigne").Value)
                TableauCouts.Rows(1).Delete(False)
            End If
        ElseIf e.Cell.Text = "Matériel" Then
            If TableauCouts.Rows.Count = 1 Then
                CoutsItems.Rows.Add(True)
                TableauCouts.DataBind()
                If TableauCouts.Rows.Count > 1 Then
                    TableauCouts.Rows(0).Cells("NoLigne").Value = 0
                    TableauCouts.Rows(1).Cells("NoLigne").Value = 1
                    TableauCouts.Rows(1).Update()
                End If
            End If
        End If
        e.Cell.Row.Update()
    End Sub

    ''' <summary>
    ''' Moving focus before the selection changes lets the focused editor validate and save to the
    ''' item that is still selected.
    ''' </summary>
    Private Sub CategoriesList_BeforeSelectChange(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeSelectChangeEventArgs) Handles CategoriesList.BeforeSelectChange
        ProprietesGroup.Focus()
    End Sub

    Private Sub SousCategList_BeforeSelectChange(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeSelectChangeEventArgs) Handles SousCategList.BeforeSelectChange
        ProprietesGroup.Focus()
    End Sub

    ''' <summary>
    ''' A double-click on a selected item accepts it, just like Accept_Click.
    ''' </summary>
    Private Sub ItemsList_DoubleClickRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles ItemsList.DoubleClickRow
        If e.Row.Selected Then
            Accept_Click(Nothing, Nothing)
        End If
    End Sub

End Class
