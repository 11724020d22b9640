' Manages the activity grid of a property form: it deletes selected activities, inserts a new one
' below the active row, builds a description from the surface checkboxes and percentages, and
' swaps the item of a selected activity through the main window's item picker. Each path edits the
' TableauActivites rows and then calls back into fenetrePrin to adjust category filter counts,
' flag search results for refresh and rerun its verification. Cost rows in TableauCouts are
' recomputed through coutRowUpdate after their activity changes. genereDescription reads the
' detail controls rather than the grid row, so it is called only after those controls have been
' refreshed.
Imports Mono.Data.SqliteClient
Imports Infragistics.Win.UltraWinGrid
Partial Public Class ProprietesBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' After the user confirms, deletes every selected activity and then selects a neighbouring
    ''' visible row. The total, dirty flag, save button and refresh at the end also run when nothing
    ''' was selected or the user declined.
    ''' </summary>
    Protected Sub SupprActivite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupprActivite.Click
        ' Ends as the visible-row index just before the last selected row, or -1 when that row is
        ' first; it stays 0 when no visible row is selected.
        Dim selected As Integer
        If TableauActivites.Selected.Rows.Count > 0 Then
            Dim d As CustomDialog = New CustomDialog
            d.Message.Text = "Désirez-vous vraiment supprimer cette activité et les coûts qui lui sont reliés ?"
            d.ShowDialog()
            If d.DialogResult = Windows.Forms.DialogResult.Yes Then
                ' Ids and categories are recorded before DeleteSelectedRows removes the rows, so
                ' fenetrePrin can drop them later and lower the filter count by one per row.
                For f = 0 To TableauActivites.Selected.Rows.Count - 1
                    fenetrePrin.activitesDeletees.Add(TableauActivites.Selected.Rows(f).Cells("NoActivite").Value)
                    fenetrePrin.ajusteFiltre(TableauActivites.Selected.Rows(f).Cells("CategItem").Value, -1)
                Next
                Dim visibleRowsArr As UltraGridRow()
                visibleRowsArr = TableauActivites.Rows.GetFilteredInNonGroupByRows

                ' Example: visible rows A, B, C, D with C selected gives selected = 1, and after
                ' the deletion B, at index 1 of A, B, D, becomes selected.
                For n = 0 To visibleRowsArr.Length - 1
                    Dim row As UltraGridRow = visibleRowsArr(n)
                    If row.Selected = True Then
                        selected = n - 1
                    End If
                Next

                ' False turns off the grid's own delete prompt, since CustomDialog has already
                ' asked.
                TableauActivites.DeleteSelectedRows(False)

                Dim filteredInRows1() = TableauActivites.Rows.GetFilteredInNonGroupByRows
                If filteredInRows1.Length > 0 Then
                    ' When the first row was deleted (selected = -1), or the index is now past the
                    ' end, the first remaining row is selected instead.
                    If filteredInRows1.Length > selected And selected >= 0 Then
                        filteredInRows1(selected).Activate()
                        filteredInRows1(selected).Selected = True
                    Else
                        filteredInRows1(0).Activate()
                        filteredInRows1(0).Selected = True
                    End If
                Else
                    ' With no visible rows left there is nothing to show, so the detail panel is
                    ' disabled.
                    detailsActivitesGrpPanel.Enabled = False
                End If

            End If
        End If

        AjusteTotalActivites()
        ' Requires an active node in Pieces whose Tag is a Node; otherwise DirectCast throws.
        DirectCast(fenetrePrin.Pieces.ActiveNode.Tag, Node).dirty = True
        fenetrePrin.UltraToolbarsManager1.Tools("Enregistrer").SharedProps.Enabled = True

        fenetrePrin.nouvelleRecherche = True
        fenetrePrin.nouvelleRechercheQte = True
        fenetrePrin.rafraichitVerif()

    End Sub

    ''' <summary>
    ''' Inserts the new activity through facade.ajouterActivite into DataActivites, raises the
    ''' category filter count by one, then activates the new row and fills its description and cost
    ''' rows. The ByRef counter passed in is raised by one after the insert.
    ''' </summary>
    Public Sub ajouterActivite(ByVal itemKey As String, ByVal itemText As String, ByVal typeActivite As String, ByVal plancher As Boolean, ByVal plafond As Boolean, ByVal murs As Boolean, ByVal perimetre As Boolean, ByVal autreLieu As String, ByVal categItem As String, ByVal sousCategItem As String, ByVal itemFournitQte As Double, ByVal itemFournitUnites As String, ByRef nextNoActivite As Integer)

        Dim activeRowNo As Integer
        If Not TableauActivites.ActiveRow Is Nothing Then
            ' Index + 1 places the new row directly below the active one: an active row at index 3
            ' gives position 4, and with no active row it goes first.
            activeRowNo = TableauActivites.ActiveRow.Index + 1
        Else
            activeRowNo = 0
        End If


        facade.ajouterActivite(activeRowNo, DataActivites, itemKey, itemText, typeActivite, "", categItem, sousCategItem, plancher, plafond, murs, perimetre, itemFournitQte, itemFournitUnites, fenetrePrin.nextNoActivite)
        fenetrePrin.ajusteFiltre(categItem, 1)

        nextNoActivite = nextNoActivite + 1


        ' The upper bound is evaluated once, and each pass deselects the current first selected
        ' row while the selected collection shrinks, so index 0 stays valid until all rows are
        ' cleared.
        For d = 0 To TableauActivites.Selected.Rows.Count - 1
            TableauActivites.Selected.Rows(0).Selected = False
        Next

        If TableauActivites.Rows.Count > 0 Then
            ' Activates the row at the insert position, which is the new activity.
            TableauActivites.Rows(activeRowNo).Activated = True
        End If

        ' Costs and description are refreshed only if a row is selected after the activation.
        If TableauActivites.Selected.Rows.Count > 0 Then
            For f = 0 To TableauCouts.Rows.Count - 1
                coutRowUpdate(TableauCouts.Rows(f))
            Next

            TableauActivites.ActiveRow.Cells("Description").Value = genereDescription()

            DescriptionText.Text = TableauActivites.ActiveRow.Cells("Description").Value

            ' The overall total is recomputed only when the new row carries a nonzero total.
            If TableauActivites.ActiveRow.Cells("Total").Value <> 0 Then
                AjusteTotalActivites()
            End If

        End If

        ' If the main filter shows another category, the filter is reset to its first entry and
        ' its close-up handler is rerun. If it already shows this category and the main window is
        ' a MainProjet, the active room node is made bold.
        If fenetrePrin.FiltreCombo.Text <> categItem AndAlso fenetrePrin.FiltreCombo.Rows.Count > 0 Then
            fenetrePrin.FiltreCombo.Rows(0).Activate()
            fenetrePrin.FiltreCombo_AfterCloseUp(Nothing, Nothing)
        ElseIf fenetrePrin.FiltreCombo.Text = categItem AndAlso TypeOf (fenetrePrin) Is MainProjet Then
            fenetrePrin.Pieces.ActiveNode.Override.NodeAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        End If

        fenetrePrin.nouvelleRecherche = True
        fenetrePrin.nouvelleRechercheQte = True
        fenetrePrin.rafraichitVerif()

    End Sub

    ''' <summary>
    ''' Builds "Type; Item; " and then each checked location, separated by ", ". Example: Peinture,
    ''' Latex, ceiling at 0.5 and walls at 1 give "Peinture; Latex; 50% Plafond, Murs".
    ''' </summary>
    Public Function genereDescription() As String
        Dim description As String = ""
        Dim plancherText As String
        ' Percent tags hold fractions. A value that rounds to 1.00 gets no prefix, so 0.996 shows
        ' no percent; other values print as whole percents, so 0.5 gives "50% ".
        If Math.Round(CDbl(PourcentPlancherText.Tag), 2) = 1.0 Then
            plancherText = ""
        Else
            plancherText = CDbl(PourcentPlancherText.Tag * 100D).ToString("N0") & "% "
        End If
        Dim plafondText As String = ""
        If Math.Round(CDbl(PourcentPlafondText.Tag), 2) = 1.0 Then
            plafondText = ""
        Else
            plafondText = CDbl(PourcentPlafondText.Tag * 100D).ToString("N0") & "% "
        End If
        Dim mursText As String = ""
        If Math.Round(CDbl(PourcentMursText.Tag), 2) = 1.0 Then
            mursText = ""
        Else
            mursText = CDbl(PourcentMursText.Tag * 100D).ToString("N0") & "% "
        End If
        Dim perimetreText As String = ""
        If Math.Round(CDbl(PourcentPerimetreText.Tag), 2) = 1.0 Then
            perimetreText = ""
        Else
            perimetreText = CDbl(PourcentPerimetreText.Tag * 100D).ToString("N0") & "% "
        End If

        description = Convert.ToString(TypeActivitesCombo.Text) & "; "
        description = description & nomItemText.Text & "; "

        If CheckPlafond.Checked Then

            description = description & plafondText & "Plafond, "

        End If
        If CheckPlancher.Checked Then

            description = description & plancherText & "Plancher, "

        End If
        If CheckMurs.Checked Then

            description = description & mursText & "Murs, "

        End If
        If CheckPerimetre.Checked Then

            description = description & perimetreText & "Périmètre, "

        End If
        If CheckAutre.Checked Then

            description = description & Convert.ToString(ComboAutreLieu.Text) & ", "

        End If

        ' Drops the last two characters: the final ", ", or the "; " after the item name when no
        ' location is checked. The string always ends in at least "; ", so the length never goes
        ' negative.
        description = description.Substring(0, description.Length - 2)

        Return description
    End Function

    ''' <summary>
    ''' Opens the item picker without blocking. A height under 200 counts as minimized, so
    ''' Minimize_Click is called to restore it, and a window that is already visible is moved back
    ''' to (0, 20).
    ''' </summary>
    Protected Sub AjoutActivite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AjoutActivite.Click
        If fenetrePrin.fenetreAjoutItem.Size.Height < 200 Then
            fenetrePrin.fenetreAjoutItem.Minimize_Click(Nothing, Nothing)
        End If
        If fenetrePrin.fenetreAjoutItem.Visible Then
            fenetrePrin.fenetreAjoutItem.Location = New Point(0, 20)
        End If
        fenetrePrin.fenetreAjoutItem.Show()
    End Sub

    ''' <summary>
    ''' Works only with exactly one selected row. NoItem such as "12.3.4" is split on "." and its
    ''' three parts preselect the matching category (Numero), subcategory and item
    ''' (NumeroSansPrefixe) in the picker; any other number of parts leaves the picker's selection
    ''' as it was.
    ''' </summary>
    Private Sub ModifierItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModifierItem.Click
        If TableauActivites.Selected.Rows.Count = 1 Then
            If fenetrePrin.fenetreAjoutItem.Visible Then
                fenetrePrin.fenetreAjoutItem.Location = New Point(0, 20)
            End If
            fenetrePrin.fenetreAjoutItem.ChoisirPorteFen.Visible = True
            If TableauActivites.Selected.Rows(0).Cells("NoItem").Value <> "" Then
                Dim categArr() As String = CStr(TableauActivites.Selected.Rows(0).Cells("NoItem").Value).Split(".")
                If categArr.Length = 3 Then
                    For f = 0 To fenetrePrin.fenetreAjoutItem.CategoriesList.Rows.Count - 1
                        If fenetrePrin.fenetreAjoutItem.CategoriesList.Rows(f).Cells("Numero").Value = categArr(0) Then
                            fenetrePrin.fenetreAjoutItem.CategoriesList.Rows(f).Selected = True
                            Exit For
                        End If
                    Next
                    For f = 0 To fenetrePrin.fenetreAjoutItem.SousCategList.Rows.Count - 1
                        If fenetrePrin.fenetreAjoutItem.SousCategList.Rows(f).Cells("NumeroSansPrefixe").Value = categArr(1) Then
                            fenetrePrin.fenetreAjoutItem.SousCategList.Rows(f).Selected = True
                            Exit For
                        End If
                    Next
                    For f = 0 To fenetrePrin.fenetreAjoutItem.ItemsList.Rows.Count - 1
                        If fenetrePrin.fenetreAjoutItem.ItemsList.Rows(f).Cells("NumeroSansPrefixe").Value = categArr(2) Then
                            fenetrePrin.fenetreAjoutItem.ItemsList.Rows(f).Selected = True
                            Exit For
                        End If
                    Next
                End If
            End If
            ' ShowDialog fails on a form that is already visible, so the picker is hidden first.
            fenetrePrin.fenetreAjoutItem.Visible = False
            fenetrePrin.fenetreAjoutItem.ShowDialog()
            fenetrePrin.fenetreAjoutItem.ChoisirPorteFen.Visible = False


            ' An empty item name means nothing was chosen: the row keeps its item, but the refresh
            ' below still runs.
            If fenetrePrin.fenetreAjoutItem.nomItemChoisi <> "" Then
                ' Material, labour, miscellaneous and total amounts on the active row are set to
                ' zero so the old item's figures do not stay with the new item.
                If Not TableauActivites.ActiveRow Is Nothing Then
                    'Ajout d'un item
                    TableauActivites.ActiveRow.Cells("qteMat").Value = 0
                    TableauActivites.ActiveRow.Cells("coutUniMat").Value = 0
                    TableauActivites.ActiveRow.Cells("unitesMat").Value = ""
                    TableauActivites.ActiveRow.Cells("Matériel").Value = 0
                    TableauActivites.ActiveRow.Cells("qteMD").Value = 0
                    TableauActivites.ActiveRow.Cells("coutUniMD").Value = 0
                    TableauActivites.ActiveRow.Cells("unitesMD").Value = ""
                    TableauActivites.ActiveRow.Cells("Main d'oeuvre").Value = 0
                    TableauActivites.ActiveRow.Cells("Divers").Value = 0
                    TableauActivites.ActiveRow.Cells("Total").Value = 0
                End If
                TableauActivites.Selected.Rows(0).Cells("TypeActivite").Value = fenetrePrin.fenetreAjoutItem.typeActivitesChoisi
                TableauActivites.Selected.Rows(0).Cells("NoItem").Value = fenetrePrin.fenetreAjoutItem.noItemChoisi
                TableauActivites.Selected.Rows(0).Cells("NomItem").Value = fenetrePrin.fenetreAjoutItem.nomItemChoisi
                TableauActivites.Selected.Rows(0).Cells("categItem").Value = fenetrePrin.fenetreAjoutItem.nomCategChoisi
                TableauActivites.Selected.Rows(0).Cells("SousCategItem").Value = fenetrePrin.fenetreAjoutItem.nomSousCategChoisi
                TableauActivites.Selected.Rows(0).Cells("DataCouts").Value = fenetrePrin.fenetreAjoutItem.dataCoutsChoisi
                TableauActivites.Selected.Rows(0).Cells("TempsNbHeuresParUni").Value = fenetrePrin.fenetreAjoutItem.tempsNbHeuresParUniChoisi
                TableauActivites.Selected.Rows(0).Cells("TempsUnites").Value = fenetrePrin.fenetreAjoutItem.tempsUnitesChoisi
                TableauActivites.Selected.Rows(0).Cells("FournitQte").Value = fenetrePrin.fenetreAjoutItem.fournitQteChoisi
                TableauActivites.Selected.Rows(0).Cells("FournitUnites").Value = fenetrePrin.fenetreAjoutItem.fournitUnitesChoisi
            End If

            ' Reruns the selection handler directly for the edited row before the quantities below
            ' are reset.
            TableauActivites_AfterSelectChange(Nothing, Nothing)

            ' Units of "Unité(s)" or "Alloc." get a fixed quantity of 1, shown in blue and flagged
            ' as not automatic. Other units reset to 0, shown in black and flagged as automatic,
            ' and calculeNbHeures then recomputes the hours.
            If TempsUnites.Text = "Unité(s)" Or TempsUnites.Text = "Alloc." Then

                TempsQuantite.Text = "1,00"
                TempsQuantite.Tag = 1D
                TempsQuantite.Appearance.ForeColor = Color.Blue
                TableauActivites.Selected.Rows(0).Cells("TempsQuantiteAuto").Value = False

            Else

                TempsQuantite.Text = "0,00"
                TempsQuantite.Tag = 0D
                TempsQuantite.Appearance.ForeColor = Color.Black
                TableauActivites.Selected.Rows(0).Cells("TempsQuantiteAuto").Value = True

            End If

            calculeNbHeures()


            ' The same unit rule is applied to each cost row, and every row is then recomputed
            ' with coutRowUpdate.
            For f = 0 To TableauCouts.Rows.Count - 1
                If TableauCouts.Rows(f).Cells("Unités").Value = "Unité(s)" Or TableauCouts.Rows(f).Cells("Unités").Value = "Alloc." Then
                    TableauCouts.Rows(f).Cells("QuantiteAuto").Value = False
                    TableauCouts.Rows(f).Cells("Quantité").Value = 1
                    TableauCouts.Rows(f).Cells("Quantité").Appearance.ForeColor = Color.Blue
                End If
                coutRowUpdate(TableauCouts.Rows(f))
            Next

            With TableauActivites.Selected.Rows(0)
                ' The quantity is recalculated only when the activity has a formula or at least
                ' one surface flag set.
                If .Cells("Formule").Value <> "" Or .Cells("Plancher").Value Or .Cells("Plafond").Value Or .Cells("Murs").Value Or .Cells("Perimetre").Value Then

                    ajusterQuantite()

                End If
            End With

            TableauActivites.ActiveRow.Cells("Description").Value = genereDescription()

            DescriptionText.Text = TableauActivites.ActiveRow.Cells("Description").Value

        End If
    End Sub

End Class
