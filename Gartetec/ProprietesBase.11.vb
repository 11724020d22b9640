' Handles the second tab of the properties form, where activities, cost centres and variables are
' edited in grids. stripperFormuleEnleverNonTransf prepares a list of activities for insertion: it
' substitutes variables into one another, numbers each activity from the main window's counter,
' drops those not marked for transfer and puts variable values into the remaining formulas.
' FusionActivites_Click merges activity rows that match on description, surfaces, time settings
' and cost centres, summing their quantities, percentages or formulas. The other handlers copy
' side-control values into the single selected activity row, switch between normal and expert
' formula modes, and colour tree nodes by their dirty flag.
Partial Class ProprietesBase
	Inherits System.Windows.Forms.Form

	' deuxieme onglet du controle

	Public Sub stripperFormuleEnleverNonTransf(ByRef activitesAInserer As ArrayList)
		' début de la fonction qui retire les formules et les décompose
		facade.setListeActivites(activitesAInserer, TableauActivites)

		Dim i As Integer
		' nbActs is read once and lowered by hand whenever an activity is removed, so the While
		' loop below stays in step with the shrinking list.
		Dim nbActs As Integer = activitesAInserer.Count
		Dim j As Integer


		' Each variable's calculated value starts as a copy of its raw Valeur; the pairwise pass
		' below rewrites only these copies.
		For i = 0 To DataVariables.Rows.Count - 1
			DataVariables.Rows(i).SetCellValue("ValeurCalculee", DataVariables.Rows(i).GetCellValue("Valeur"))
		Next


		Dim ancDescr As String
		Dim nouvDescr As String
		Dim ancValCal As String
		Dim nouvValCalc As String
		' Every ordered pair of distinct variables is visited. If the first variable's value
		' mentions the second's bracketed name, that reference is replaced by the second's value
		' in parentheses; otherwise the reverse substitution is tried. For example, if A is "2*"
		' followed by B's token and B is "3+1", A becomes "2*(3+1)", and the parentheses keep the
		' operator precedence.
		For variable1 As Integer = 0 To DataVariables.Rows.Count - 1
			For variable2 As Integer = 0 To DataVariables.Rows.Count - 1
				If variable1 <> variable2 Then
					ancDescr = DataVariables.Rows(variable1).GetCellValue("Description")
					nouvDescr = DataVariables.Rows(variable2).GetCellValue("Description")
					ancValCal = DataVariables.Rows(variable1).GetCellValue("ValeurCalculee")
					nouvValCalc = DataVariables.Rows(variable2).GetCellValue("ValeurCalculee")
					ancDescr = ancDescr.Trim
					nouvDescr = nouvDescr.Trim
					ancValCal = stripEspacesNomVariable(ancValCal)
					nouvValCalc = stripEspacesNomVariable(nouvValCalc)
					' Both sides are lower-cased for the test, and Replace uses
					' CompareMethod.Text, so a name matches whatever its case.
					If ancValCal.ToLower.Contains(getVariableAvecCrochets(nouvDescr).ToLower) Then
						ancValCal = Replace(ancValCal, getVariableAvecCrochets(nouvDescr), "(" & nouvValCalc & ")", 1, -1, CompareMethod.Text)
					ElseIf nouvValCalc.ToLower.Contains(getVariableAvecCrochets(ancDescr).ToLower) Then
						nouvValCalc = Replace(nouvValCalc, getVariableAvecCrochets(ancDescr), "(" & ancValCal & ")", 1, -1, CompareMethod.Text)
					End If
					' Trimmed descriptions and rewritten values are stored at once, so later pairs
					' work on the substitutions already made here.
					DataVariables.Rows(variable1).SetCellValue("Description", ancDescr)
					DataVariables.Rows(variable2).SetCellValue("Description", nouvDescr)
					DataVariables.Rows(variable1).SetCellValue("ValeurCalculee", ancValCal)
					DataVariables.Rows(variable2).SetCellValue("ValeurCalculee", nouvValCalc)
				End If
			Next
		Next

		Dim act As activiteSimple

		i = 0
		' Every activity takes the next number from the main window's counter and advances it,
		' including one that is then removed for not being transferred.
		While i < nbActs
			act = activitesAInserer.Item(i)
			act.noActivite = DirectCast(fenetrePrin, MainFCalcul).vraieFenetrePrin.nextNoActivite
			DirectCast(fenetrePrin, MainFCalcul).vraieFenetrePrin.nextNoActivite += 1
			If Not act.transferer Then : ' si l'activité n'est pas sélectionnée, on la supprime
				' After RemoveAt, i is stepped back so that the i + 1 at the loop's end lands on
				' the item that moved into the removed slot.
				activitesAInserer.RemoveAt(i)
				i = i - 1
				nbActs = nbActs - 1
			Else
				If act.formule = "" Then : ' si l'activité n'a pas de formule, on s'en fiche

				Else
					' With insertCommeUnites set, the formula is emptied before substitution. It
					' then fails the "[//" test below, so the activity also loses its automatic
					' time and cost quantities.
					If act.insertCommeUnites Then
						act.formule = ""
						act.formuleResultat = 0
					End If
					' Each variable's bracketed name is replaced by its calculated value. Unlike
					' the pass above, String.Replace here is case-sensitive, so the token must
					' match the description's case exactly.
					For j = 0 To DataVariables.Rows.Count - 1
						act.formule = stripEspacesNomVariable(act.formule)
						act.formule = act.formule.Replace(getVariableAvecCrochets(DataVariables.Rows(j).GetCellValue("Description")), CStr(DataVariables.Rows(j).GetCellValue("ValeurCalculee")))
					Next
					' If the "[//" sequence is absent after substitution, the formula is dropped,
					' its result is zeroed, and the time and cost quantities switch from automatic
					' to manual.
					If act.formule.IndexOf("[//") = -1 Then
						act.formule = ""
						act.formuleResultat = 0
						act.tempsQuantiteAuto = False
						Dim tempStructCout As StructCouts

						For Each tempStructCout In act.dataCouts
							tempStructCout.quantiteAuto = False
						Next

					End If
				End If
			End If
			i = i + 1
		End While


	End Sub

	''' <summary>
	''' Leaving edit mode on a row whose Description is empty deletes that row without a
	''' confirmation prompt.
	''' </summary>
	Private Sub TableauVariables_AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles TableauVariables.AfterExitEditMode
		If TableauVariables.ActiveRow IsNot Nothing AndAlso TableauVariables.ActiveRow.Cells("Description").Value = "" Then
			TableauVariables.ActiveRow.Delete(False)
		End If
	End Sub

	Private Sub TableauVariables_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TableauVariables.KeyDown
		' Edit mode is exited first, so the typed value is committed before focus moves one cell
		' down. A row left with an empty name is removed by the handler above at that point.
		If e.KeyCode = Keys.Enter Then
			TableauVariables.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
			TableauVariables.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowCell)
		End If
	End Sub

	Private Sub UltraCalcManager1_FormulaSyntaxError(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinCalcManager.FormulaSyntaxErrorEventArgs) Handles UltraCalcManager1.FormulaSyntaxError
		' The calc manager's own error box is suppressed and replaced by this message.
		e.DisplayErrorMessage = False
		MessageBox.Show("Erreur de syntaxe, vous devez entrer un nombre décimal, une fraction (ex: 3/12) ou une formule. Pour les formules, il est recommandé d'utiliser l'éditeur de formules en appuyant sur le bouton ""...""", "Erreur de syntaxe")
	End Sub

	''' <summary>
	''' Sets the Transferer cell of every activity row to the box's state. If a piece is selected in
	''' the tree, its node is then marked dirty and the activity totals are recomputed.
	''' </summary>
	Private Sub CheckAll_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckAll.CheckedChanged
		Dim itRow As Infragistics.Win.UltraWinGrid.UltraGridRow

		Dim emu As Infragistics.Win.UltraWinGrid.RowEnumerator
		emu = TableauActivites.Rows.GetEnumerator
		Do While emu.MoveNext
			itRow = emu.Current
			itRow.Cells("Transferer").Value = CheckAll.Checked
		Loop

		If Not fenetrePrin Is Nothing Then
			If Not fenetrePrin.Pieces.ActiveNode Is Nothing Then : ' si une pièce est sélectionnée
				CType(fenetrePrin.Pieces.ActiveNode.Tag, Node).dirty = True
				AjusteTotalActivites()
			End If
		End If
	End Sub


	''' <summary>
	''' The unit list is enabled together with the box. The choice is stored in the
	''' InsertCommeUnites cell only when exactly one activity row is selected; with zero or several
	''' rows, only the control changes.
	''' </summary>
	Private Sub CheckInsertUnites_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) 'on vient d'acter la notion d'unités
		If CheckInsertUnites.Checked = True Then
			UnitesAlloc.Enabled = True
		Else
			UnitesAlloc.Enabled = False
		End If
		If TableauActivites.Selected.Rows.Count = 1 Then
			TableauActivites.Selected.Rows(0).Cells("InsertCommeUnites").Value = CheckInsertUnites.Checked
		End If
	End Sub

	''' <summary>
	''' Copies the chosen unit text into the UnitesAlloc cell of the single selected activity row;
	''' nothing is stored when the selection count is not one.
	''' </summary>
	Private Sub UnitesAlloc_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnitesAlloc.AfterCloseUp
		If TableauActivites.Selected.Rows.Count = 1 Then
			TableauActivites.Selected.Rows(0).Cells("UnitesAlloc").Value = UnitesAlloc.Text
		End If
	End Sub

	Private Sub BoutonNormalExpert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BoutonNormalExpert.Click
		' A visible formula panel means expert mode is on, so this branch returns to normal mode
		' and the other branch enters expert mode.
		If PanelFormuleLieu.Visible = True Then
			Dim temp As New CustomDialog

			temp.Xpic.Visible = False
			temp.Message.Text = "Si vous passez en mode normal, la formule entrée pour cette activité sera perdue définitivement, êtes-vous sûr de vouloir continuer?"

			' The warning appears only when a formula exists. When it is not shown, its
			' DialogResult keeps its default value, so the empty-formula test on the next line is
			' what lets the switch go ahead.
			If FormuleText.Text <> "" Then
				temp.ShowDialog()
			End If
			If (temp.DialogResult = Windows.Forms.DialogResult.Yes) Or FormuleText.Text = "" Then
				PanelFormuleLieu.Visible = False
				BoutonNormalExpert.Text = ">> Expert"
				FormuleText.Text = "" : ' on efface la formule en cours
				' The formula bound to ResultatFormuleText in the calc manager is cleared as well,
				' and the box's tag and text are reset to zero by hand.
				Dim tempUCSet As Infragistics.Win.UltraWinCalcManager.CalcSettings
				tempUCSet = UltraCalcManager1.GetCalcSettings(ResultatFormuleText)
				tempUCSet.Formula = ""
				UltraCalcManager1.SetCalcSettings(ResultatFormuleText, tempUCSet)
				ResultatFormuleText.Tag = 0D
				ResultatFormuleText.Text = "0,00"
				If TableauActivites.Selected.Rows.Count = 1 Then
					TableauActivites.Selected.Rows(0).Cells("FormuleResultat").Value = ResultatFormuleText.Tag
					TableauActivites.Selected.Rows(0).Cells("Formule").Value = FormuleText.Text
				End If
				CheckInsertUnites.Checked = False
				CheckInsertUnites.Visible = False
				UnitesAlloc.Visible = False
				' The test compares exact types, so a form derived from ProprietesFCalcul is
				' treated like the other modes and its button is hidden.
				If Not Me.GetType Is GetType(ProprietesFCalcul) Then : ' si on est en mode BatiCost, il y a un input du client dont il faut tjs connaitre la valeur (i.e. la quantité) donc il ne faut pas effacer la quantité par la formule.
					BoutonNormalExpert.Visible = False
				End If
				ajusterQuantite()
			End If
		Else
			PanelFormuleLieu.Visible = True
			' Entering expert mode ticks CheckAutre and empties the combo when it still shows the
			' "Autre lieu" text.
			CheckAutre.Checked = True
			If ComboAutreLieu.Text = "Autre lieu" Then
				ComboAutreLieu.Text = ""
			End If
			BoutonNormalExpert.Text = ">> Normal"
			If Me.GetType Is GetType(ProprietesFCalcul) Then : ' pas en mode BatiCost, l'utilisateur a ainsi la possibilité de cocher ou non l'insertion des unités.
				CheckInsertUnites.Visible = True
				UnitesAlloc.Visible = True
			End If
		End If
	End Sub

	Private Sub FcalculBouton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FcalculBouton.Click
		fenetrePrin.FeuilleCalcul_Click(Nothing, Nothing)
	End Sub

	''' <summary>
	''' Merges activity rows that duplicate one another into a single row. Merged rows are deleted,
	''' and the category filters and totals are updated.
	''' </summary>
	Private Sub FusionActivites_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FusionActivites.Click
		Dim i As Integer
		Dim j As Integer
		Dim nbActs As Integer = TableauActivites.Rows.Count
		Dim nbSelected As Integer
		Dim ligneATraiter As Infragistics.Win.UltraWinGrid.UltraGridRow
		Dim ligneSelectionnee As Infragistics.Win.UltraWinGrid.UltraGridRow
		Dim doitFusionner As Boolean
		Dim mainEtFusionSemblables As Boolean

		i = 0
		' For each row i, the current selection is cleared by deselecting the first selected row
		' as many times as rows were selected. Row i is then activated, and every other row j is
		' compared with it.
		While i < nbActs : 'on passe par ligne graphique
			nbSelected = 0
			For j = 0 To TableauActivites.Selected.Rows.Count - 1
				TableauActivites.Selected.Rows(0).Selected = False : ' dé-sélectionne
			Next
			TableauActivites.Rows(i).Activate()
			j = 0
			While j < nbActs
				If i <> j Then
					ligneATraiter = TableauActivites.Rows(i)
					ligneSelectionnee = TableauActivites.Rows(j)
					' Rows match when they have the same description, the same number of cost
					' entries, the same four surface flags, and the same TempsUnites and
					' TempsNbHeuresParUni. Their formulas must also be both empty or both
					' non-empty.
					doitFusionner = (ligneATraiter.Cells("Description").Value = ligneSelectionnee.Cells("Description").Value _
					 And ligneATraiter.Cells("DataCouts").Value.Count = ligneSelectionnee.Cells("DataCouts").Value.Count _
					 And ligneATraiter.Cells("Plancher").Value = ligneSelectionnee.Cells("Plancher").Value _
					 And ligneATraiter.Cells("Plafond").Value = ligneSelectionnee.Cells("Plafond").Value _
					 And ligneATraiter.Cells("Murs").Value = ligneSelectionnee.Cells("Murs").Value _
					 And ligneATraiter.Cells("Perimetre").Value = ligneSelectionnee.Cells("Perimetre").Value _
					 And ligneATraiter.Cells("TempsUnites").Value = ligneSelectionnee.Cells("TempsUnites").Value _
					 And ligneATraiter.Cells("TempsNbHeuresParUni").Value = ligneSelectionnee.Cells("TempsNbHeuresParUni").Value _
					 And ((ligneATraiter.Cells("Formule").Value = "" And ligneSelectionnee.Cells("Formule").Value = "") OrElse (ligneATraiter.Cells("Formule").Value <> "" And ligneSelectionnee.Cells("Formule").Value <> "")))
					If doitFusionner Then : ' les activités sont semblables (formules toutes deux nulles ou toutes deux non nulles), on vérifie ensuite les centres de coûts
						mainEtFusionSemblables = False : ' vrai si les centres de coûts diffèrent, on initialise à faux
						' The cost grid rows are compared by position with row j's DataCouts
						' entries on type, units and unit cost. Entry k is read for every cost
						' grid row, so row j's list must hold at least as many entries as
						' TableauCouts has rows.
						For k As Integer = 0 To TableauCouts.Rows.Count - 1 : ' on fait une boucle pour voir si les centres de coût sont identiques pour ce paquet d'activités
							If ((TableauCouts.Rows(k).Cells("Type").Value = CType(CType(TableauActivites.Rows(j).Cells("DataCouts").Value, ArrayList)(k), StructCouts).typeCout) _
								And (TableauCouts.Rows(k).Cells("Unités").Value = CType(CType(TableauActivites.Rows(j).Cells("DataCouts").Value, ArrayList)(k), StructCouts).unites) _
								And (TableauCouts.Rows(k).Cells("Coût unitaire").Value = CType(CType(TableauActivites.Rows(j).Cells("DataCouts").Value, ArrayList)(k), StructCouts).coutUnitaire)) = False Then
								mainEtFusionSemblables = True
							End If
						Next


						If Not mainEtFusionSemblables Then : ' si les deux activités sont semblables, on les fusionne

							Dim quantiteAuto As Boolean = True
							' Quantities are added into the cost grid. A row's QuantiteAuto stays
							' true only when both sides were automatic, and a single manual row
							' makes the merged time quantity manual too, shown in blue.
							For k As Integer = 0 To TableauCouts.Rows.Count - 1 : ' modification des centres de coûts dans l'interface
								TableauCouts.Rows(k).Cells("Quantité").Value += CType(CType(TableauActivites.Rows(j).Cells("DataCouts").Value, ArrayList)(k), StructCouts).quantite
								If (TableauCouts.Rows(k).Cells("QuantiteAuto").Value = False _
																				 Or (CType(CType(TableauActivites.Rows(j).Cells("DataCouts").Value, ArrayList)(k), StructCouts).quantiteAuto = False)) Then
									TableauCouts.Rows(k).Cells("QuantiteAuto").Value = False
									quantiteAuto = False
								End If
								coutRowUpdate(TableauCouts.Rows(k))
							Next
							ligneATraiter.Cells("TempsQuantite").Value += ligneSelectionnee.Cells("TempsQuantite").Value
							ligneATraiter.Cells("TempsNbHeures").Value += ligneSelectionnee.Cells("TempsNbHeures").Value
							If Not quantiteAuto Then
								TempsQuantite.Appearance.ForeColor = Color.Blue
								TableauActivites.Rows(i).Cells("TempsQuantiteAuto").Value = False
							End If
							' Formulas "a" and "b" combine into "(a ) + (b)" and their results are
							' summed. Without formulas, only the percentages of enabled surfaces
							' are added, so floors at 50 and 30 give 80.
							If ligneATraiter.Cells("Formule").Value <> "" Then : ' si on a une formule, on la fusionne
								ligneATraiter.Cells("Formule").Value = "(" + ligneATraiter.Cells("Formule").Value + " ) + (" + ligneSelectionnee.Cells("Formule").Value + ")"
								ligneATraiter.Cells("FormuleResultat").Value += ligneSelectionnee.Cells("FormuleResultat").Value
							Else : ' si on a pas de formule, on additionne les pourcentages de ce qui est activé
								If ligneATraiter.Cells("Plancher").Value Then
									ligneATraiter.Cells("PourcentPlancher").Value += ligneSelectionnee.Cells("PourcentPlancher").Value
								End If
								If ligneATraiter.Cells("Plafond").Value Then
									ligneATraiter.Cells("PourcentPlafond").Value += ligneSelectionnee.Cells("PourcentPlafond").Value
								End If
								If ligneATraiter.Cells("Murs").Value Then
									ligneATraiter.Cells("PourcentMurs").Value += ligneSelectionnee.Cells("PourcentMurs").Value
								End If
								If ligneATraiter.Cells("Perimetre").Value Then
									ligneATraiter.Cells("PourcentPerimetre").Value += ligneSelectionnee.Cells("PourcentPerimetre").Value
								End If
							End If
							' Deleting row j moves later rows up. i is re-read from the active
							' row, which drops from 2 to 1 if row 0 was removed. j is stepped back
							' so the row that moved into j is not skipped, and nbActs shrinks by
							' one.
							TableauActivites.Rows(j).Delete(False)

							i = TableauActivites.ActiveRow.Index
							j = j - 1
							nbActs = nbActs - 1
							nbSelected += 1

						End If
					End If
				End If

				j = j + 1
			End While
			' Once row i has been compared with all others, its category's filter count is lowered
			' by the number of rows merged into it, for example -2 after two duplicates.
			fenetrePrin.ajusteFiltre(TableauActivites.Rows(i).Cells("categItem").Value, -nbSelected)

			i = i + 1
		End While
		' The handlers are called directly with Nothing so the side panels follow the new active
		' row and selection before totals are recomputed.
		TableauActivites_AfterRowActivate(Nothing, Nothing)
		TableauActivites_AfterSelectChange(Nothing, Nothing)
		AjusteTotalActivites()
	End Sub

	Private Sub TableauActivites_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TableauActivites.KeyDown
		' The Delete key goes through the same path as the delete button, and Ctrl+A selects every
		' activity row.
		If e.KeyCode = Keys.Delete Then
			SupprActivite_Click(Nothing, Nothing)
		ElseIf e.KeyCode = Keys.A And e.Control Then
			Dim itRow As Infragistics.Win.UltraWinGrid.UltraGridRow
			Dim emu As Infragistics.Win.UltraWinGrid.RowEnumerator
			emu = TableauActivites.Rows.GetEnumerator
			Do While emu.MoveNext
				itRow = emu.Current
				itRow.Selected = True

			Loop
		End If
	End Sub

	Private Sub TableauActivites_MouseMove1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TableauActivites.MouseMove
		' On every mouse move, Label2 is rebuilt with the active row index ("ar:") followed by
		' each selected row index ("sr:"), one per line.
		Label2.Text = ""
		If TableauActivites.ActiveRow IsNot Nothing Then
			Label2.Text &= "ar: " & TableauActivites.ActiveRow.Index.ToString & vbCrLf
		End If
		Dim itRow As Infragistics.Win.UltraWinGrid.UltraGridRow
		Dim emu As Infragistics.Win.UltraWinGrid.RowEnumerator
		emu = TableauActivites.Selected.Rows.GetEnumerator
		Do While emu.MoveNext
			itRow = emu.Current
			Label2.Text &= "sr: " & itRow.Index.ToString & vbCrLf
		Loop
	End Sub

	Private Sub TableauVariables_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeExitEditModeEventArgs) Handles TableauVariables.BeforeExitEditMode
		' The check is skipped when the exit is forced or the edit is being cancelled, because the
		' exit then goes ahead or the typed text is discarded.
		If Not (e.ForceExit Or e.CancellingEditOperation) Then
			' A name with leading or trailing spaces is rejected. It would not match
			' the trimmed descriptions used when formulas are resolved.
			If TableauVariables.ActiveCell IsNot Nothing AndAlso TableauVariables.ActiveCell.Column.Key = "Description" AndAlso (TableauVariables.ActiveCell.Text.StartsWith(" ") Or TableauVariables.ActiveCell.Text.EndsWith(" ")) Then
				MessageBox.Show("Le nom de la variable ne peut pas commencer ou se terminer par une espace")
				e.Cancel = True
			End If
		End If
	End Sub


	Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
		' Collects every tree node: each top-level node is added, then toutesLesNodes is given the
		' same list to extend. Dirty nodes turn red whether or not they are active. Other nodes
		' turn black, or white when active. Tag is read late-bound, so it must expose a dirty
		' member.
		Dim noeudsAtraiter As New ArrayList

		Dim noeud As Infragistics.Win.UltraWinTree.UltraTreeNode

		With fenetrePrin.Pieces.Nodes.GetEnumerator
			Do While .MoveNext
				noeud = .Current
				noeudsAtraiter.Add(noeud)
				fenetrePrin.toutesLesNodes(noeud, noeudsAtraiter)
			Loop
		End With

		For Each noeud In noeudsAtraiter
			If noeud.Tag.dirty = True Then
				noeud.Override.NodeAppearance.ForeColor = Color.Red
				noeud.Override.ActiveNodeAppearance.ForeColor = Color.Red
			Else
				noeud.Override.NodeAppearance.ForeColor = Color.Black
				noeud.Override.ActiveNodeAppearance.ForeColor = Color.White
			End If
		Next
	End Sub

End Class
