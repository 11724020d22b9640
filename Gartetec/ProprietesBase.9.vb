' Event handlers that keep the active row of TableauActivites in step with the editors for cost
' lines, percentage combos, the separator flag and time fields. Each cost row shown in
' TableauCouts (bound to DataCouts) has a matching StructCouts entry in the ArrayList held in the
' active row's "DataCouts" cell, so adding or removing a cost line changes both places. Time edits
' go through calculeNbHeures, which computes total hours from the editors' Tag values and pushes
' them into every cost row whose units are "Heures", then recalculates those rows with
' coutRowUpdate. removehandlers and addhandlers detach and reattach fifteen change handlers,
' guarded by handlersAreActive. Any cell update in DataActivites marks the active node of
' fenetrePrin.Pieces as dirty.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinToolTip
Imports Infragistics.Win.UltraWinDataSource

Partial Public Class ProprietesBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' facade.getItemFromCode fills code and description from the typed text; a returned code of
    ''' "-1" turns the entry red, and any other code turns it back to black.
    ''' </summary>
    Protected Sub EntreeCodeText_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EntreeCodeText.ValueChanged
        Dim code, description As String
        facade.getItemFromCode(code, description, EntreeCodeText.Text)
        If code = "-1" Then
            EntreeCodeText.Appearance.ForeColor = Color.Red
        Else
            EntreeCodeText.Appearance.ForeColor = Color.Black
        End If
    End Sub

#Region "Tableau couts"

    Protected Sub TableauCouts_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles TableauCouts.ClickCellButton
        ' Places the shared calculator at the top-right corner of the clicked cell in screen
        ' coordinates, hands it the cell and the "CellQuantite" editor type, and only then calls
        ' boutonClick, so those settings are in place when it runs.
        VarGlob.calcuGlob.locationVoulue = New Point(TableauCouts.RectangleToScreen(e.Cell.GetUIElement.Rect).Right, TableauCouts.RectangleToScreen(e.Cell.GetUIElement.Rect).Top)
        VarGlob.calcuGlob.editeur = e.Cell
        VarGlob.calcuGlob.typeEditeur = "CellQuantite"
        VarGlob.calcuGlob.boutonClick()
    End Sub

    Protected Sub TableauCouts_AfterCellListCloseUp(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles TableauCouts.AfterCellListCloseUp
        If e.Cell.Text = "Mat. et m.d." Then
            If TableauCouts.Rows.Count = 2 Then
                If Not TableauActivites.ActiveRow Is Nothing Then
                    TableauActivites.ActiveRow.Cells("qteMat").Value = 0
                    TableauActivites.ActiveRow.Cells("unitesMat").Value = ""
                    TableauActivites.ActiveRow.Cells("coutUniMat").Value = 0
                    TableauActivites.ActiveRow.Cells("qteMD").Value = 0
                    TableauActivites.ActiveRow.Cells("unitesMD").Value = ""
                    TableauActivites.ActiveRow.Cells("coutUniMD").Value = 0
                    TableauActivites.ActiveRow.Cells("Matériel").Value = 0
                    TableauActivites.ActiveRow.Cells("Main d'oeuvre").Value = 0
                    ' The loop bound is evaluated once, so Exit For after RemoveAt is needed;
                    ' without it the loop would index past the shortened list. Only the first
                    ' entry with noLigne 1 is removed.
                    For i = 0 To CType(TableauActivites.ActiveRow.Cells("DataCouts").Value, ArrayList).Count - 1
                        If CType(CType(TableauActivites.ActiveRow.Cells("DataCouts").Value, ArrayList)(i), StructCouts).noLigne = 1 Then
                            CType(TableauActivites.ActiveRow.Cells("DataCouts").Value, ArrayList).RemoveAt(i)
                            Exit For
                        End If
                    Next
                    ' Delete(False) removes the labour row without the grid's confirmation prompt.
                    TableauCouts.Rows(1).Delete(False)
                End If
                ' Runs whenever two rows were present, even with no active activity, so row 0 is
                ' committed and recalculated after the type change.
                TableauCouts.Rows(0).Update()
                coutRowUpdate(TableauCouts.Rows(0))

            End If
        ElseIf e.Cell.Text = "Matériel" Then
            If TableauCouts.Rows.Count = 1 Then

                Dim row As UltraDataRow
                row = DataCouts.Rows.Add(True)
                row.SetCellValue("NoLigne", 1)
                ' Rebinding makes the new data row appear as TableauCouts.Rows(1) before
                ' coutRowUpdate reads it below.
                TableauCouts.DataBind()
                CType(TableauActivites.ActiveRow.Cells("DataCouts").Value, ArrayList).Add(New StructCouts(1, "Main d'oeuvre", 0, UNITESSURFACETXT, 0, 0, True))
                coutRowUpdate(TableauCouts.Rows(0))
                coutRowUpdate(TableauCouts.Rows(1))

            End If
        End If

        ' Commits the type cell that was edited, whichever branch ran.
        e.Cell.Row.Update()
    End Sub

    ''' <summary>
    ''' Rebuilds the type choices for the row about to open its list. Row 0 may be "Matériel" or the
    ''' combined "Mat. et m.d.", and every other row can only be "Main d'oeuvre".
    ''' </summary>
    Protected Sub TableauCouts_BeforeCellListDropDown(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CancelableCellEventArgs) Handles TableauCouts.BeforeCellListDropDown
        TypeCouts.Rows.Clear()
        If e.Cell.Row.Index = 0 Then
            TypeCouts.Rows.Add(New Object() {"Matériel"})
            TypeCouts.Rows.Add(New Object() {"Mat. et m.d."})

        Else
            TypeCouts.Rows.Add(New Object() {"Main d'oeuvre"})

        End If
    End Sub

#End Region


#Region "Groupe Activites et description"

    Protected Sub listeActivitesGrp_ExpandedStateChanging(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles listeActivitesGrp.ExpandedStateChanging
        ' Cancelling every change keeps this group permanently in its current expanded state.
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Tag holds the fraction and the editor shows it as a whole percent without the sign; for
    ''' example, Tag 0.25 is shown as "25". Selecting all lets the user type over it.
    ''' </summary>
    Protected Sub PourcentText_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim combo = CType(sender, UltraComboEditor)
        combo.Text = CDbl(combo.Tag * 100D).ToString("N0")
        combo.SelectAll()
    End Sub
    ''' <summary>
    ''' Wired up elsewhere, as no Handles clause is present. Value is set from the typed text so
    ''' validePourcentage100 sees the entry along with Tag. On success, Tag is copied into the
    ''' activity column picked by the combo's Name, the description is regenerated and stored, and
    ''' quantities are adjusted.
    ''' </summary>
    Protected Sub PourcentText_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs)
        Dim combo = CType(sender, UltraComboEditor)
        combo.Value = combo.Text
        If ValideEntree.validePourcentage100(combo.Value, combo.Tag) Then
            If Not TableauActivites.ActiveRow Is Nothing Then
                If combo.Name = "PourcentPlancherText" Then
                    TableauActivites.ActiveRow.Cells("PourcentPlancher").Value = combo.Tag
                End If
                If combo.Name = "PourcentPlafondText" Then
                    TableauActivites.ActiveRow.Cells("PourcentPlafond").Value = combo.Tag
                End If
                If combo.Name = "PourcentMursText" Then
                    TableauActivites.ActiveRow.Cells("PourcentMurs").Value = combo.Tag
                End If
                If combo.Name = "PourcentPerimetreText" Then
                    TableauActivites.ActiveRow.Cells("PourcentPerimetre").Value = combo.Tag
                End If
                DescriptionText.Text = genereDescription()
                TableauActivites.ActiveRow.Cells("Description").Value = DescriptionText.Text
                ajusterQuantite()
            End If
        End If
        ' Runs whether or not validation passed, so the display always shows Tag again; for
        ' example, Tag 0.5 is shown as "50%".
        combo.Value = CDbl(combo.Tag * 100D).ToString("N0") & "%"
    End Sub
    Protected Sub PourcentText_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Choosing from the dropdown goes through the same commit path. e is passed as Nothing,
        ' which works because that handler never reads it.
        PourcentText_BeforeExitEditMode(sender, Nothing)
    End Sub

#End Region

#Region "Separateur"

    ''' <summary>
    ''' Attached only through addhandlers. Checking the box turns the activity into a separator: all
    ''' cost lines are removed and every cost and time value is zeroed. Unchecking recreates the
    ''' default material and labour lines. Both paths end by recomputing the totals.
    ''' </summary>
    Protected Sub Separateur_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not TableauActivites.ActiveRow Is Nothing Then
            TableauActivites.ActiveRow.Cells("Separateur").Value = Separateur.Checked
        End If


        If Not TableauActivites.ActiveRow Is Nothing Then
            changerApparenceSeparateur(TableauActivites.ActiveRow)
        End If

        If Separateur.Checked Then
            ' The row count is read once and row 0 is deleted that many times; as the remaining
            ' rows shift up, the grid ends up empty.
            For i = 1 To TableauCouts.Rows.Count
                TableauCouts.Rows(0).Delete(False)
            Next
            If Not TableauActivites.ActiveRow Is Nothing Then
                CType(TableauActivites.ActiveRow.Cells("DataCouts").Value, ArrayList).Clear()
            End If
            ' Tag holds the numeric value and Text the formatted display, so both are reset
            ' together.
            TempsNbHeuresParUni.Tag = 0
            TempsNbHeuresParUni.Text = "0,0000"
            TempsQuantite.Tag = 0
            TempsQuantite.Text = "0,00"
            TempsQuantite.Appearance.ForeColor = Color.Blue
            If Not TableauActivites.ActiveRow Is Nothing Then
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
                TableauActivites.ActiveRow.Cells("TempsNbHeuresParUni").Value = 0
                TableauActivites.ActiveRow.Cells("TempsQuantite").Value = 0
                TableauActivites.ActiveRow.Cells("TempsQuantiteAuto").Value = True
                ' With Separateur checked, calculeNbHeures sets TempsNbHeures to 0 when one
                ' activity is selected. The cell is then zeroed regardless.
                calculeNbHeures()
                TableauActivites.ActiveRow.Cells("TempsNbHeures").Value = 0
            End If
        Else
            Dim rang As UltraDataRow
            ' Ajoute la ligne de materiel
            rang = DataCouts.Rows.Add(True)
            ' The first new row becomes the material line, and the second row added below is the
            ' labour line.
            rang.SetCellValue("Type", "Matériel")
            'ajoute la ligne de main d'oeuvre
            rang = DataCouts.Rows.Add(True)
            ' Rebinding exposes both new data rows as grid rows 0 and 1 before they are
            ' recalculated.
            TableauCouts.DataBind()
            coutRowUpdate(TableauCouts.Rows(0))
            coutRowUpdate(TableauCouts.Rows(1))
            If Not TableauActivites.ActiveRow Is Nothing Then
                ' List entries 0 and 1 match the two grid rows just created.
                CType(TableauActivites.ActiveRow.Cells("DataCouts").Value, ArrayList).Add(New StructCouts(0, "Matériel", 0, UNITESSURFACETXT, 0, 0, True))
                CType(TableauActivites.ActiveRow.Cells("DataCouts").Value, ArrayList).Add(New StructCouts(1, "Main d'oeuvre", 0, UNITESSURFACETXT, 0, 0, True))
            End If
            calculeNbHeures()
        End If
        ' The activity's own cost total is adjusted before the total over all activities.
        AjusteTotalCoutsActivite()
        AjusteTotalActivites()
    End Sub

    ''' <summary>
    ''' Any value other than False in "Separateur" takes the second branch. That branch hides the
    ''' cost columns of the row and shows it bold on ControlLight, while the first branch shows the
    ''' columns on the normal window background.
    ''' </summary>
    Public Sub changerApparenceSeparateur(ByRef rangee As UltraGridRow)
        If rangee.Cells("Separateur").Value = False Then
            rangee.Cells("qteMat").Hidden = False
            rangee.Cells("unitesMat").Hidden = False
            rangee.Cells("coutUniMat").Hidden = False
            rangee.Cells("qteMD").Hidden = False
            rangee.Cells("unitesMD").Hidden = False
            rangee.Cells("coutUniMD").Hidden = False
            rangee.Cells("Matériel").Hidden = False
            rangee.Cells("Main d'oeuvre").Hidden = False
            rangee.Cells("Divers").Hidden = False
            rangee.Cells("Total").Hidden = False
            rangee.Appearance.BackColor = SystemColors.Window
            rangee.Appearance.FontData.Bold = DefaultableBoolean.False
        Else
            rangee.Cells("qteMat").Hidden = True
            rangee.Cells("unitesMat").Hidden = True
            rangee.Cells("coutUniMat").Hidden = True
            rangee.Cells("qteMD").Hidden = True
            rangee.Cells("unitesMD").Hidden = True
            rangee.Cells("coutUniMD").Hidden = True
            rangee.Cells("Matériel").Hidden = True
            rangee.Cells("Main d'oeuvre").Hidden = True
            rangee.Cells("Divers").Hidden = True
            rangee.Cells("Total").Hidden = True
            rangee.Appearance.BackColor = SystemColors.ControlLight
            rangee.Appearance.FontData.Bold = DefaultableBoolean.True
        End If
    End Sub

#End Region


#Region "Temps"

    Protected Sub TempsUnites_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TempsUnites.TextChanged
        ' Copies the units label into TempsUnites2 on every keystroke.
        TempsUnites2.Text = TempsUnites.Text
    End Sub

    Protected Sub TempsUnites_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TempsUnites.Validated
        If Not TableauActivites.ActiveRow Is Nothing Then
            ' Stores the units in the activity once the editor has validated.
            TableauActivites.ActiveRow.Cells("TempsUnites").Value = TempsUnites.Text
        End If
    End Sub

    Protected Sub TempsUnites_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles TempsUnites.AfterCloseUp
        If Not TableauActivites.ActiveRow Is Nothing Then
            ' A choice picked from the dropdown is stored immediately, without waiting for
            ' validation.
            TableauActivites.ActiveRow.Cells("TempsUnites").Value = TempsUnites.Text
        End If
    End Sub

    Protected Sub TempsUnites_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TempsUnites.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            ' Enter moves focus to detailsActivitesGrp, leaving this editor.
            detailsActivitesGrp.Focus()
        End If
    End Sub

    Protected Sub TempsNbHeuresParUni_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles TempsNbHeuresParUni.BeforeExitEditMode
        ' Only an entry accepted by valideNb4Dec recomputes the hours and stores both the per-unit
        ' and the total hours in the activity.
        If ValideEntree.valideNb4Dec(TempsNbHeuresParUni.Text, TempsNbHeuresParUni.Tag) Then
            calculeNbHeures()
            If Not TableauActivites.ActiveRow Is Nothing Then
                TableauActivites.ActiveRow.Cells("TempsNbHeuresParUni").Value = TempsNbHeuresParUni.Tag
                TableauActivites.ActiveRow.Cells("TempsNbHeures").Value = TempsNbHeures.Tag
            End If
        End If
    End Sub
    Protected Sub TempsQuantite_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles TempsQuantite.BeforeExitEditMode
        ' Acts only when the text differs from Tag formatted with two decimals. Leaving the field
        ' unchanged therefore keeps the quantity in automatic mode.
        If TempsQuantite.Text <> CDbl(TempsQuantite.Tag).ToString("N2") Then
            If ValideEntree.valideNombreSeulement(TempsQuantite.Text, TempsQuantite.Tag) Then
                TempsQuantite.Appearance.ForeColor = Color.Blue
                If Not TableauActivites.ActiveRow Is Nothing Then
                    TableauActivites.ActiveRow.Cells("TempsQuantite").Value = TempsQuantite.Tag
                    ' A typed quantity marks the activity's quantity as no longer automatic.
                    TableauActivites.ActiveRow.Cells("TempsQuantiteAuto").Value = False
                    calculeNbHeures()
                    TableauActivites.ActiveRow.Cells("TempsNbHeures").Value = TempsNbHeures.Tag
                End If
            End If
        End If
    End Sub

    Protected Sub TempsNbHeuresParUni_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles TempsNbHeuresParUni.AfterEnterEditMode
        TempsNbHeuresParUni.SelectAll()
    End Sub
    Protected Sub TempsQuantite_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles TempsQuantite.AfterEnterEditMode
        TempsQuantite.SelectAll()
    End Sub

    ''' <summary>
    ''' Does nothing unless exactly one activity row is selected. The total is the per-unit hours
    ''' Tag times the quantity Tag, and the same number is pushed into the hour-based cost lines.
    ''' </summary>
    Public Sub calculeNbHeures()
        ' calcule le nombre d'heures total
        If TableauActivites.Selected.Rows.Count = 1 Then
            Dim tooltip1 As UltraToolTipInfo = New UltraToolTipInfo()

            If Separateur.Checked Then
                TempsNbHeures.Tag = 0
                TempsNbHeures.Text = "0 h 0 min"
            Else
                TempsNbHeures.Tag = TempsNbHeuresParUni.Tag * TempsQuantite.Tag
                ' Ticks are hours × 3600 × 10,000,000; for example, 1.5 h gives 54,000,000,000
                ' ticks, which is 1 h 30 min.
                Dim unefois As TimeSpan = New TimeSpan(CLng(CDbl(TempsNbHeures.Tag) * 60 * 60 * 10000000)) ' convertir le nombre d'heures en timespan
                ' Totals under one minute that still have whole seconds are shown in seconds; for
                ' example, 0.005 h gives "18 sec".
                If unefois.Minutes = 0 And unefois.Days = 0 And unefois.Hours = 0 And unefois.Seconds <> 0 Then
                    TempsNbHeures.Text = unefois.Seconds.ToString("N0") & " sec"
                Else
                    If unefois.Seconds > 30 Then
                        ' More than 30 seconds rounds up to the next minute: the seconds are
                        ' removed and 60 s is added. For example, 0.51 h is 30 min 36 s, which is
                        ' shown as "0 h 31 min". Thirty seconds or fewer are simply not displayed.
                        unefois = New TimeSpan(unefois.Ticks - unefois.Seconds * 10000000L + 60 * 10000000L)
                    End If
                    ' Days × 24 + Hours keeps totals of a day or more in hours; for example, 26 h
                    ' gives Days 1 and Hours 2, shown as "26 h".
                    TempsNbHeures.Text = (unefois.Days * 24 + unefois.Hours).ToString("N0") & " h " & unefois.Minutes.ToString("N0") & " min "
                End If
                ' met à jour la quantité de la main d'oeuvre auto
                Dim rangee As UltraGridRow
                For Each rangee In TableauCouts.Rows
                    ' Every cost row in "Heures" takes the total hours, the selected activity's
                    ' auto flag and the quantity colour, and is then committed and recalculated.
                    If rangee.Cells("Unités").Value = "Heures" Then
                        rangee.Cells("Quantité").Value = TempsNbHeures.Tag
                        rangee.Cells("QuantiteAuto").Value = TableauActivites.Selected.Rows(0).Cells("TempsQuantiteAuto").Value
                        rangee.Cells("Quantité").Appearance.ForeColor = TempsQuantite.Appearance.ForeColor
                        rangee.Update()
                        coutRowUpdate(rangee)
                    End If
                Next

            End If
        End If
    End Sub


#End Region

    Public Sub removehandlers()
        ' The flag keeps this from running twice in a row. Its match in addhandlers matters more,
        ' because attaching the same handler twice would make it run twice on each event.
        If handlersAreActive Then
            Trace.WriteLine("removehandler")
            RemoveHandler DescriptionText.TextChanged, AddressOf DescriptionText_TextChanged
            RemoveHandler nomItemText.TextChanged, AddressOf nomItemText_TextChanged
            RemoveHandler CheckMurs.CheckedChanged, AddressOf CheckMurs_CheckedChanged
            RemoveHandler CheckPlancher.CheckedChanged, AddressOf CheckPlancher_CheckedChanged
            RemoveHandler CheckPlafond.CheckedChanged, AddressOf CheckPlafond_CheckedChanged
            RemoveHandler CheckPerimetre.CheckedChanged, AddressOf CheckPerimetre_CheckedChanged
            RemoveHandler CheckAutre.CheckedChanged, AddressOf CheckAutre_CheckedChanged
            RemoveHandler Separateur.CheckedChanged, AddressOf Separateur_CheckedChanged
            RemoveHandler CheckGenererDesc.CheckedChanged, AddressOf CheckGenererDesc_CheckedChanged
            RemoveHandler TypeActivitesCombo.TextChanged, AddressOf TypeActivitesCombo_TextChanged
            RemoveHandler ComboAutreLieu.TextChanged, AddressOf ComboAutreLieu_TextChanged
            RemoveHandler CheckInsertUnites.CheckedChanged, AddressOf CheckInsertUnites_CheckedChanged
            RemoveHandler PhotoCheck1.CheckedChanged, AddressOf PhotoCheck1_CheckedChanged
            RemoveHandler PhotoCheck2.CheckedChanged, AddressOf PhotoCheck2_CheckedChanged
            RemoveHandler PhotoCheck3.CheckedChanged, AddressOf PhotoCheck3_CheckedChanged

            ' While the flag is False, none of these fifteen handlers react to changes made to
            ' their controls.
            handlersAreActive = False
        End If
    End Sub

    Public Sub addhandlers()
        ' Attaches the same fifteen handlers that removehandlers detaches, but only when they are
        ' not already attached.
        If Not handlersAreActive Then
            Trace.WriteLine("addhandler")
            AddHandler CheckMurs.CheckedChanged, AddressOf CheckMurs_CheckedChanged
            AddHandler CheckPlancher.CheckedChanged, AddressOf CheckPlancher_CheckedChanged
            AddHandler CheckPlafond.CheckedChanged, AddressOf CheckPlafond_CheckedChanged
            AddHandler CheckPerimetre.CheckedChanged, AddressOf CheckPerimetre_CheckedChanged
            AddHandler CheckAutre.CheckedChanged, AddressOf CheckAutre_CheckedChanged
            AddHandler DescriptionText.TextChanged, AddressOf DescriptionText_TextChanged
            AddHandler nomItemText.TextChanged, AddressOf nomItemText_TextChanged
            AddHandler Separateur.CheckedChanged, AddressOf Separateur_CheckedChanged
            AddHandler CheckGenererDesc.CheckedChanged, AddressOf CheckGenererDesc_CheckedChanged
            AddHandler TypeActivitesCombo.TextChanged, AddressOf TypeActivitesCombo_TextChanged
            AddHandler ComboAutreLieu.TextChanged, AddressOf ComboAutreLieu_TextChanged
            AddHandler CheckInsertUnites.CheckedChanged, AddressOf CheckInsertUnites_CheckedChanged
            AddHandler PhotoCheck1.CheckedChanged, AddressOf PhotoCheck1_CheckedChanged
            AddHandler PhotoCheck2.CheckedChanged, AddressOf PhotoCheck2_CheckedChanged
            AddHandler PhotoCheck3.CheckedChanged, AddressOf PhotoCheck3_CheckedChanged
            handlersAreActive = True
        End If
    End Sub

    Protected Sub DataActivites_CellDataUpdated(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinDataSource.CellDataUpdatedEventArgs) Handles DataActivites.CellDataUpdated
        ' Any data change in an activity cell flags the active piece node's Tag object as dirty.
        ' The Tag is late-bound, so it must expose a dirty member.
        fenetrePrin.Pieces.ActiveNode.Tag.dirty = True
    End Sub


End Class
