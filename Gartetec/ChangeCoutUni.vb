' Lets the user tick categories, subcategories and items in a three-level tree and apply one new
' unit cost to the ticked entries, in the item database through the facade, in the open project
' through the main window, or both. Categories load in loadCategories. Subcategories and items
' load only when their parent row is first expanded. Check states are kept consistent by
' CellDataUpdated: clearing a box clears its ancestors, and any change is copied down to the rows
' already loaded. The numeric rate lives in NouveauTaux.Tag, while Text only displays it. Both
' public fields must be set before loadCategories or the update button is used.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinDataSource
Imports Infragistics.Win.Misc

Public Class ChangeCoutUni
	Public facade As FacadeControleur
	Public fenetrePrin As MainBase

	Private Sub ChangeCoutUni_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
		' Tag holds the rate that the update reads, and Text is only its display, so the two start
		' out matching at zero.
		Me.NouveauTaux.Tag = 0
		Me.NouveauTaux.Text = "0,00" + " $"
	End Sub

	Public Sub loadCategories()
		facade.getItemsComplets(Me.ItemsDataCategOnly.Rows, "Categories", Nothing, Nothing)
		For i As Integer = 0 To Me.ItemsDataCategOnly.Rows.Count - 1
			' The icon index is the category number capped at the last image, so Numero 12 with 10
			' images uses image 9.
			Dim numIcone As Integer = Math.Min(CInt(Me.ItemsDataCategOnly.Rows(i).GetCellValue("Numero")), fenetrePrin.IconesBarreItem.Images.Count - 1)
			Me.ItemsDataCategOnly.Rows(i).SetCellValue("Icone", fenetrePrin.IconesBarreItem.Images(numIcone), False)
		Next
		Me.ItemsTreeGrid.DataBind()
	End Sub

	Private Sub ItemsTreeGrid_BeforeRowExpanded(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CancelableRowEventArgs) Handles ItemsTreeGrid.BeforeRowExpanded
		If e.Row.Band.Key = "Categories" Then
			Dim categ As UltraDataRow = Me.ItemsDataCategOnly.Rows(e.Row.Index)
			' Children are fetched only while the list is empty, so each branch is loaded once.
			' New rows copy the parent's check state so an already ticked branch stays ticked.
			If categ.GetChildRows(0).Count = 0 Then
				facade.getItemsComplets(categ.GetChildRows(0), "SousCategories", CStr(categ.GetCellValue("Numero")), Nothing)
				For Each row As UltraDataRow In categ.GetChildRows(0)
					row.SetCellValue("Checked", categ.GetCellValue("Checked"), False)
				Next
			End If

		ElseIf e.Row.Band.Key = "SousCategories" Then
			' The data row is found by the grid row's position under its parent, which relies on
			' the grid keeping the data source's row order.
			Dim sousCateg As UltraDataRow = Me.ItemsDataCategOnly.Rows(e.Row.ParentRow.Index).GetChildRows(0)(e.Row.Index)

			If sousCateg.GetChildRows(0).Count = 0 Then
				facade.getItemsComplets(sousCateg.GetChildRows(0), "ItemsSimplifies", CStr(sousCateg.GetCellValue("Numero")), CStr(sousCateg.ParentRow.GetCellValue("Numero")))
				For Each row As UltraDataRow In sousCateg.GetChildRows(0)
					row.SetCellValue("Checked", sousCateg.GetCellValue("Checked"), False)
				Next
			End If
		End If

	End Sub

	Private Sub ItemsTreeGrid_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles ItemsTreeGrid.CellChange
		' Committing the row at once pushes the edit into the data source, which raises
		' CellDataUpdated and runs the check propagation.
		e.Cell.Row.Update()
	End Sub

	Private Sub ItemsDataCategOnly_CellDataUpdated(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinDataSource.CellDataUpdatedEventArgs) Handles ItemsDataCategOnly.CellDataUpdated
		Dim checked As Object = e.NewValue
		' Only a cleared box moves upward, because a parent cannot stay ticked when one of its
		' children is not. Ticking a child leaves its parents unchanged.
		If checked = False Then
			If Not e.Row.ParentRow Is Nothing Then
				e.Row.ParentRow.SetCellValue("Checked", checked, False)
				If Not e.Row.ParentRow.ParentRow Is Nothing Then
					e.Row.ParentRow.ParentRow.SetCellValue("Checked", checked, False)
				End If
			End If
		End If
		' The change reaches children and grandchildren that are already loaded. Rows loaded later
		' take their parent's state when the parent is expanded.
		If e.Row.Band.ChildBands.Count > 0 Then
			For Each row2 As UltraDataRow In e.Row.GetChildRows(0)
				row2.SetCellValue("Checked", checked, False)
				If row2.Band.ChildBands.Count > 0 Then
					For Each row3 As UltraDataRow In row2.GetChildRows(0)
						row3.SetCellValue("Checked", checked, False)

					Next
				End If
			Next
		End If
	End Sub

	Private Sub MAJNouveauTaux_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MAJNouveauTaux.Click
		Dim msgBox As New CustomDialog
		msgBox.Xpic.Visible = False
		msgBox.Text = "Confirmer mise à jour de la B.D."
		msgBox.Message.Text = "Vous avez coché Appliquer à la B.D. d'items. Ce changement sera PERMANENT et affectera tous vos projets futurs. Êtes-vous sûr de vouloir continuer?"
		Dim nbItemsLocal As Integer
		If Me.AppliquerBD.Checked = True Then
			' Answering No cancels the whole click, including the project update.
			If msgBox.ShowDialog() = Windows.Forms.DialogResult.No Then
				Exit Sub
			End If
			If fenetrePrin.fenetreAjoutItem.Visible Then fenetrePrin.fenetreAjoutItem.Hide()
			nbItemsLocal = facade.changeCoutUni(ItemsDataCategOnly, Me.NouveauTaux.Tag)
			MessageBox.Show(nbItemsLocal.ToString + " item(s) mis à jour dans la B.D.", "Mise à jour de la B.D. terminée")
			' The add-item window is hidden during the database update and then reloads its
			' categories so that it shows the new costs.
			fenetrePrin.fenetreAjoutItem.loadCategories()

		End If
		' This step runs independently of the database step, so both, either or neither can run.
		If Me.AppliquerProjet.Checked = True Then
			Dim nbItemsProjet As Integer
			nbItemsProjet = fenetrePrin.RemplacerToutCoutMD(ItemsDataCategOnly, Me.NouveauTaux.Tag)
			MessageBox.Show(nbItemsProjet.ToString + " item(s) mis à jour dans le projet", "Mise à jour du projet terminée")
		End If
	End Sub

	Private Sub NouveauTaux_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles NouveauTaux.BeforeExitEditMode
		Dim automateValidation As Infragistics.Win.UltraWinEditors.UltraTextEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraTextEditor)
		' valideArgent is given both the typed text and Tag, and the update later reads its rate
		' from Tag.
		ValideEntree.valideArgent(automateValidation.Text, automateValidation.Tag)
	End Sub

	Private Sub NouveauTaux_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles NouveauTaux.AfterEnterEditMode
		Dim txtBox As Infragistics.Win.UltraWinEditors.UltraTextEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraTextEditor)
		' On entering edit mode the formatted display is replaced by the bare rate, so 12.5 shows
		' as 12.50 with the current culture's separators.
		txtBox.Text = CDbl(txtBox.Tag).ToString("N2")
		txtBox.SelectAll()
	End Sub


	Private Sub NouveauTaux_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NouveauTaux.KeyDown
		If e.KeyCode = Keys.Enter Then
			' Enter ends editing and keeps the change, which triggers the BeforeExitEditMode
			' validation.
			NouveauTaux.Editor.ExitEditMode(False, True)
		End If
	End Sub


	Private Sub CheckAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckAll.CheckedChanged
		' Only rows that are already loaded are affected.
		For Each row As UltraDataRow In Me.ItemsDataCategOnly.Rows
			row.SetCellValue("Checked", Me.CheckAll.Checked, False)
			If row.Band.ChildBands.Count > 0 Then
				For Each row2 As UltraDataRow In row.GetChildRows(0)
					row2.SetCellValue("Checked", Me.CheckAll.Checked, False)
					If row2.Band.ChildBands.Count > 0 Then
						For Each row3 As UltraDataRow In row2.GetChildRows(0)
							row3.SetCellValue("Checked", Me.CheckAll.Checked, False)

						Next
					End If
				Next
			End If
		Next
	End Sub
End Class
