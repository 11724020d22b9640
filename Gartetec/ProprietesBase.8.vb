' Keeps a grid of activities (TableauActivites) and its grid of costs (TableauCouts) in step with
' the detail controls, writing each edit into the active row and regenerating the description
' while that row's GenererDesc flag is set. Activities are added from a typed code, reordered by
' drag and drop, and written back through facade to the Activites list of the active
' fenetrePrin.Pieces node, which is then marked dirty. lieuGraphiqueClick opens a FormePiece
' window, pumps events until it closes, then converts the chosen surface, perimeter or custom
' measure into each cost row's units and into the time quantity. Most handlers assume an active
' row, and several read shared state on fenetrePrin.
Option Strict Off
Option Explicit On

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics

Partial Public Class ProprietesBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Forwards to TransferButton_Click with no sender or arguments, so that handler must not
    ''' depend on them.
    ''' </summary>
    Protected Sub AucuneActivite2_Click(sender As Object, e As EventArgs)

        TransferButton_Click(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Setting DescriptionText.Text in code also raises this event, as the regenerating handlers
    ''' below do.
    ''' </summary>
    Protected Sub DescriptionText_TextChanged(sender As Object, e As EventArgs)

        If Not TableauActivites.ActiveRow Is Nothing Then
            ' Text equal to the generated description is treated as a programmatic refresh, so
            ' only text that differs from it turns GenererDesc off for the row.
            If DescriptionText.Text <> genereDescription() Then ' donc modif par utilisateur

                TableauActivites.ActiveRow.Cells("Description").Value = DescriptionText.Text
                TableauActivites.ActiveRow.Cells("GenererDesc").Value = False
                CheckGenererDesc.Checked = False

            End If
        End If

    End Sub

    Private Sub ComboAutreLieu_TextChanged(sender As Object, e As EventArgs)

        TableauActivites.ActiveRow.Cells("AutreLieu").Value = ComboAutreLieu.Text

        ' Reads the checkbox rather than the row's GenererDesc cell, unlike the name and type
        ' handlers below.
        If CheckGenererDesc.Checked Then
            DescriptionText.Text = genereDescription()
            TableauActivites.ActiveRow.Cells("Description").Value = DescriptionText.Text
        End If

    End Sub

    ''' <summary>
    ''' Recomputes the quantities through ajusterQuantite, the same step that follows a graphic
    ''' selection accepted with OK.
    ''' </summary>
    Protected Sub ClearBlue_Click(sender As Object, e As EventArgs)

        ajusterQuantite()

    End Sub

    Protected Sub AjoutActiviteVierge_Click(sender As Object, e As System.EventArgs) Handles AjoutActiviteVierge.Click

        Dim code, nom, categ, nomAutre, typeAct, tempsUnit As String
        Dim tempsQte As Decimal

        ' Because And does not short-circuit, the code lookup runs even when the entry is empty,
        ' but an empty entry always falls through to the blank-activity branch.
        If facade.getItemCompletFromCode(EntreeCodeText.Text, code, nom, categ, nomAutre, typeAct, tempsQte, tempsUnit) And EntreeCodeText.Text <> "" Then
            ajouterActivite(code, nom, categ, False, False, False, False, "", nomAutre, typeAct, tempsQte, tempsUnit, fenetrePrin.nextNoActivite)
        Else
            Dim categUtil As String
            ' A blank activity takes the category currently filtered in the main window, or
            ' "Accessoires Divers" when the filter shows every category.
            If fenetrePrin.FiltreCombo.Text = "Toutes catégories" Then
                categUtil = "Accessoires Divers"
            Else
                categUtil = fenetrePrin.FiltreCombo.Text
            End If

            ajouterActivite("-1", "", "", False, False, False, False, "", categUtil, "Autre", tempsQte, tempsUnit, fenetrePrin.nextNoActivite)

        End If


        ' Cleared after every add, so pressing Enter again in the entry adds a blank activity.
        EntreeCodeText.Text = ""

    End Sub

    Protected Sub nomItemText_TextChanged(sender As Object, e As EventArgs)

        If Not TableauActivites.ActiveRow Is Nothing Then
            TableauActivites.ActiveRow.Cells("NomItem").Value = nomItemText.Text

            ' The GenererDesc cell value is used directly as a Boolean, which Option Strict Off
            ' permits.
            If TableauActivites.ActiveRow.Cells("GenererDesc").Value Then
                DescriptionText.Text = genereDescription()
                TableauActivites.ActiveRow.Cells("Description").Value = DescriptionText.Text
            End If

        End If

    End Sub

    Protected Sub TypeActivitesCombo_TextChanged(sender As Object, e As EventArgs)

        If Not TableauActivites.ActiveRow Is Nothing Then
            TableauActivites.ActiveRow.Cells("TypeActivite").Value = TypeActivitesCombo.Text

            If TableauActivites.ActiveRow.Cells("GenererDesc").Value Then

                DescriptionText.Text = genereDescription()
                TableauActivites.ActiveRow.Cells("Description").Value = DescriptionText.Text

            End If

        End If

    End Sub

    Protected Sub ComboAutreLieu_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ComboAutreLieu.MouseDown

        ' Clears the "Autre lieu" placeholder when clicked so the user types into an empty field.
        If ComboAutreLieu.Text = "Autre lieu" Then ComboAutreLieu.Text = ""

    End Sub

    Protected Sub CategorieItem_AfterCloseUp(sender As Object, e As System.EventArgs) Handles CategorieItem.AfterCloseUp

        If Not TableauActivites.ActiveRow Is Nothing Then
            ' The filter is adjusted before the cell is overwritten because the previous category
            ' is read from that cell; choosing the same category again leaves the counts
            ' unchanged.
            If TableauActivites.ActiveRow.Cells("categItem").Value <> CategorieItem.Text Then
                fenetrePrin.ajusteFiltre(TableauActivites.ActiveRow.Cells("categItem").Value, -1)
                fenetrePrin.ajusteFiltre(CategorieItem.Text, 1)

                TableauActivites.ActiveRow.Cells("categItem").Value = CategorieItem.Text
                ' The sub-category goes back to "Général" whenever the category changes.
                TableauActivites.ActiveRow.Cells("SousCategItem").Value = "Général"
            End If
        End If

    End Sub

    Protected Sub TableauCouts_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TableauCouts.KeyDown

        ' enter
        If e.KeyCode = Keys.Enter Then
            ' Enter commits the edit, then moves to the cell above rather than the grid's default
            ' next cell.
            TableauCouts.PerformAction(UltraGridAction.ExitEditMode)
            TableauCouts.PerformAction(UltraGridAction.AboveCell)

            ' tabulateur
        ElseIf e.KeyCode = Keys.Tab Then
            ' Tab only commits the edit and leaves navigation to the grid.
            TableauCouts.PerformAction(UltraGridAction.ExitEditMode)
        End If

    End Sub

    ''' <summary>
    ''' Clicking a container gives it focus, which takes focus away from whichever editor held it,
    ''' so that editor's leave processing runs.
    ''' </summary>
    Protected Sub detailsActivitesGrp_Click(sender As Object, e As System.EventArgs) Handles detailsActivitesGrp.Click
        detailsActivitesGrp.Focus()
    End Sub

    Protected Sub listeActivitesGrp_Click(sender As Object, e As System.EventArgs) Handles listeActivitesGrp.Click
        listeActivitesGrp.Focus()
    End Sub

    Protected Sub Panel1_Click(sender As Object, e As System.EventArgs) Handles Panel1.Click
        Panel1.Focus()
    End Sub

    Protected Sub UltraExpandableGroupBoxPanel3_Click(sender As Object, e As System.EventArgs) Handles UltraExpandableGroupBoxPanel3.Click
        UltraExpandableGroupBoxPanel3.Focus()
    End Sub

    Protected Sub detailsActivitesGrpPanel_Click(sender As Object, e As System.EventArgs) Handles detailsActivitesGrpPanel.Click
        detailsActivitesGrpPanel.Focus()
    End Sub

    Public Sub LieuGraphique_Click(sender As Object, e As System.EventArgs) Handles LieuGraphique.Click

        lieuGraphiqueClick()

    End Sub

    ''' <summary>
    ''' Does nothing unless the main window is in graphic mode and an activity row is active; it
    ''' reads the Tag of Pieces.ActiveNode without checking it.
    ''' </summary>
    Protected Overridable Sub lieuGraphiqueClick()

        If fenetrePrin.ModeGraphique.Checked And Not TableauActivites.ActiveRow Is Nothing Then

            Dim forme As New FormePiece
            Dim surfaceSol As Double

            forme.nodeActuelle = fenetrePrin.Pieces.ActiveNode.Tag
            forme.fenetrePrin = fenetrePrin
            forme.fenetreProprietesPiece = Me

            forme.activiteActuelle = TableauActivites.ActiveRow


            ' The adjustment Tags of the main window are copied so the selection window starts
            ' from the same values.
            forme.aju_surfacePlancher.Tag = fenetrePrin.aju_surfacePlancher.Tag
            forme.aju_surfacePlafond.Tag = fenetrePrin.aju_surfacePlafond.Tag
            forme.aju_surfaceMurs.Tag = fenetrePrin.aju_surfaceMurs.Tag
            forme.aju_perimetre.Tag = fenetrePrin.aju_perimetre.Tag

            forme.modeSelection = True
            forme.modeExcavation = False

            ' The custom unit follows the first cost row, or surface units when the activity has
            ' no cost rows.
            If TableauCouts.Rows.Count > 0 Then
                forme.UnitesCustom.Text = TableauCouts.Rows(0).Cells("Unités").Value
            Else
                forme.UnitesCustom.Text = UNITESSURFACETXT
            End If

            forme.activerow = TableauActivites.ActiveRow

            If Not TableauActivites.ActiveRow Is Nothing Then
                forme.Owner = Me
                forme.Show()
                ' The window is shown modelessly, so this loop renders it and processes messages
                ' until it hides itself or sets fini; DialogResult is read only after the loop
                ' ends.
                Do While forme.Visible And Not forme.fini
                    forme.Render(False)
                    System.Windows.Forms.Application.DoEvents()

                Loop
            End If

            If forme.DialogResult = System.Windows.Forms.DialogResult.OK Then

                ajusterQuantite()

                ' The detail panel is refreshed first so the regenerated description uses the
                ' updated values.
                TableauActivites_AfterSelectChange(Nothing, Nothing)

                If TableauActivites.ActiveRow.Cells("GenererDesc").Value Then
                    DescriptionText.Text = genereDescription()
                    TableauActivites.ActiveRow.Cells("Description").Value = DescriptionText.Text
                End If


                ' For each cost row the quantity is tried as surface, then perimeter, then the
                ' custom value as a surface, then as a length, each converted to that row's unit;
                ' a zero result moves on to the next source.
                For i As Integer = 0 To TableauCouts.Rows.Count - 1

                    surfaceSol = convertitSurf(forme.surfaceSelectionnee, UNITESSURFACETXT, TableauCouts.Rows(i).Cells("Unités").Value)

                    ' For example, if the surface conversion yields 0 and the perimeter is 12 in
                    ' UNITESLONGTXT, the row gets 12 converted to its own unit.
                    If surfaceSol = 0 Then surfaceSol = convertitLong(forme.perimetreSelectionne, UNITESLONGTXT, TableauCouts.Rows(i).Cells("Unités").Value)
                    If surfaceSol = 0 Then
                        surfaceSol = convertitSurf(forme.customSelectionne, forme.customUnites, TableauCouts.Rows(i).Cells("Unités").Value)
                        If surfaceSol = 0 Then surfaceSol = convertitLong(forme.customSelectionne, forme.customUnites, TableauCouts.Rows(i).Cells("Unités").Value)
                    End If

                    TableauCouts.Rows(i).Cells("QuantiteAuto").Value = forme.quantiteAuto
                    TableauCouts.Rows(i).Cells("Quantité").Value = surfaceSol

                    ' Each row is recomputed after its quantity and automatic flag are written.
                    coutRowUpdate(TableauCouts.Rows(i))

                Next

                ' The same fallback chain gives the time quantity in the unit shown by
                ' TempsUnites2.
                surfaceSol = convertitSurf(forme.surfaceSelectionnee, UNITESSURFACETXT, TempsUnites2.Text)

                If surfaceSol = 0 Then surfaceSol = convertitLong(forme.perimetreSelectionne, UNITESLONGTXT, TempsUnites2.Text)
                If surfaceSol = 0 Then
                    surfaceSol = convertitSurf(forme.customSelectionne, forme.customUnites, TempsUnites2.Text)
                    If surfaceSol = 0 Then surfaceSol = convertitLong(forme.customSelectionne, forme.customUnites, TempsUnites2.Text)
                End If

                ' Tag holds the unrounded value and Text the two-decimal display, so 12.345 is
                ' shown as 12.35 while 12.345 is kept.
                TempsQuantite.Tag = surfaceSol
                TempsQuantite.Text = surfaceSol.ToString("N2")


                ' Black marks an automatic quantity and blue a manually set one, the same colour
                ' convention used for cost cells further down.
                If forme.quantiteAuto Then
                    TempsQuantite.Appearance.ForeColor = Color.Black
                Else
                    TempsQuantite.Appearance.ForeColor = Color.Blue
                End If

                ' Only a single selection is updated; calculeNbHeures leaves its result in
                ' TempsNbHeures.Tag, which is copied into the row.
                If TableauActivites.Selected.Rows.Count = 1 Then
                    TableauActivites.Selected.Rows(0).Cells("TempsQuantiteAuto").Value = forme.quantiteAuto
                    TableauActivites.Selected.Rows(0).Cells("TempsQuantite").Value = surfaceSol
                    calculeNbHeures()
                    TableauActivites.Selected.Rows(0).Cells("TempsNbHeures").Value = TempsNbHeures.Tag
                End If


                TableauActivites_AfterSelectChange(Nothing, Nothing)


            End If

        End If

    End Sub

    ''' <summary>
    ''' Only a single selected row can be dragged, and the drag data is the row object itself.
    ''' </summary>
    Protected Sub TableauActivites_SelectionDrag(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TableauActivites.SelectionDrag

        If TableauActivites.Selected.Rows.Count = 1 Then
            TableauActivites.DoDragDrop(TableauActivites.Selected.Rows(0), DragDropEffects.Move)
        End If
    End Sub

    Protected Sub TableauActivites_DragOver(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles TableauActivites.DragOver
        Dim rowSource, targetRow As UltraGridRow
        Dim targetControl As Infragistics.Win.UIElement
        Dim targetGrid As UltraGrid
        Dim targetPoint As Point

        If TableauActivites.Selected.Rows.Count = 1 Then
            rowSource = CType(e.Data.GetData(GetType(UltraGridRow)), UltraGridRow)
            ' The effect stays None unless a valid source and target row are found.
            e.Effect = DragDropEffects.None
            targetPoint = TableauActivites.PointToClient(New Point(e.X, e.Y))
            targetControl = CType(TableauActivites.DisplayLayout.UIElement.ElementFromPoint(targetPoint), Infragistics.Win.UIElement)
            If Not targetControl Is Nothing Then
                targetRow = CType(targetControl.GetContext(GetType(UltraGridRow)), UltraGridRow)
                If Not rowSource Is Nothing And Not targetRow Is Nothing Then
                    ' A dragged row with a different number of cells is never accepted as a move.
                    If rowSource.Cells.Count = 48 Then
                        e.Effect = DragDropEffects.Move
                        targetGrid = CType(targetControl.GetContext(GetType(UltraGrid)), UltraGrid)
                        If rowSource.Index <> targetRow.Index Then
                            ' Rows are moved live while the pointer passes over them; the new
                            ' order reaches the room's activity list in
                            ' TableauActivites_DragDrop, or in TableauActivites_QueryContinueDrag
                            ' when the drag is cancelled.
                            TableauActivites.Rows.Move(rowSource, targetRow.Index, False)
                            ' Keeps the first visible row in place when the move touches the top
                            ' of the scroll region.
                            If targetRow.Index = targetGrid.ActiveRowScrollRegion.FirstRow.Index Then
                                targetGrid.ActiveRowScrollRegion.FirstRow = rowSource
                            ElseIf rowSource.Index = targetGrid.ActiveRowScrollRegion.FirstRow.Index Then
                                targetGrid.ActiveRowScrollRegion.FirstRow = targetRow
                            End If
                        End If

                        If Not targetGrid Is Nothing Then
                            ' The pointer within 65 pixels of the bottom scrolls down; near the
                            ' top the margin is 25 pixels for ProprietesPiece and 35 for
                            ' ProprietesFCalcul, and other form types never scroll up, since And
                            ' binds tighter than Or.
                            If targetPoint.Y > targetGrid.Bounds.Bottom - 65 Then
                                targetGrid.ActiveRowScrollRegion.Scroll(RowScrollAction.LineDown)
                            ElseIf targetPoint.Y < targetGrid.Bounds.Top + 25 And GetType(ProprietesPiece) Is Me.GetType Or targetPoint.Y < targetGrid.Bounds.Top + 35 And GetType(ProprietesFCalcul) Is Me.GetType Then
                                targetGrid.ActiveRowScrollRegion.Scroll(RowScrollAction.LineUp)
                            End If
                        End If
                    End If
                End If
            End If
        End If

    End Sub
    Protected Sub TableauActivites_QueryContinueDrag(sender As Object, e As System.Windows.Forms.QueryContinueDragEventArgs) Handles TableauActivites.QueryContinueDrag

        ' arrêter le drag quand touche escape est pressée
        If e.EscapePressed Then
            ' A cancelled drag raises no DragDrop, so the rows moved so far are written to the
            ' room's activities here.
            e.Action = DragAction.Cancel
            ' Without an active node there is no list to write to, so the moved rows stay only in
            ' the grid.
            If Not fenetrePrin.Pieces.ActiveNode Is Nothing Then
                facade.setListeActivites(fenetrePrin.Pieces.ActiveNode.Tag.Activites, TableauActivites)
                fenetrePrin.Pieces.ActiveNode.Tag.dirty = True
            End If
        End If

    End Sub

    Protected Sub TableauActivites_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles TableauActivites.DragDrop


        If Not TableauActivites.ActiveRow Is Nothing Then

            ' Positions are saved because the reload below rebuilds the grid rows.
            Dim scrollPosition, activePosition As Integer
            scrollPosition = TableauActivites.ActiveRowScrollRegion.FirstRow.Index
            activePosition = TableauActivites.ActiveRow.Index

            ' Index 0 is used each time because deselecting a row removes it from the selected
            ' collection.
            For i As Integer = 0 To TableauActivites.Selected.Rows.Count - 1
                TableauActivites.Selected.Rows(0).Selected = False ' pour enlever le dégradé
            Next

            TableauActivites.ActiveRow.Activated = False

            ' The grid order is written to the node's list first, then DataActivites is reloaded
            ' from that list so the grid reflects what was stored.
            facade.setListeActivites(fenetrePrin.Pieces.ActiveNode.Tag.Activites, TableauActivites)
            facade.getListeActivites(DataActivites, fenetrePrin.Pieces.ActiveNode.Tag.Activites)

            ' Separator styling is reapplied after the reload.
            For i As Integer = 0 To TableauActivites.Rows.Count - 1
                changerApparenceSeparateur(TableauActivites.Rows(i))
            Next

            For i As Integer = 0 To TableauActivites.Selected.Rows.Count - 1
                TableauActivites.Selected.Rows(0).Selected = False ' pour reenlever le dégradé (au cas ou)
            Next

            ' Restores the active row, its selection and the scroll position saved before the
            ' reload.
            TableauActivites.Rows(activePosition).Activate()
            TableauActivites.Rows(activePosition).Selected = True ' pour s'assurer qu'elle soit bleue
            TableauActivites.ActiveRowScrollRegion.FirstRow = TableauActivites.Rows(scrollPosition)
            ' Flags the main window to redo its searches before its verification is refreshed.
            fenetrePrin.nouvelleRecherche = True
            fenetrePrin.nouvelleRechercheQte = True
            fenetrePrin.rafraichitVerif()

            If Not fenetrePrin.Pieces.ActiveNode Is Nothing Then
                fenetrePrin.Pieces.ActiveNode.Tag.dirty = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Copies the choice into the main window's filter and runs that window's own handler, so
    ''' filtering takes place there.
    ''' </summary>
    Public Sub FiltreCombo_AfterCloseUp(sender As Object, e As System.EventArgs) Handles FiltreCombo.AfterCloseUp

        fenetrePrin.FiltreCombo.Text = FiltreCombo.Text
        fenetrePrin.FiltreCombo_AfterCloseUp(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Each category is reset to normal weight first, then made bold when at least one activity in
    ''' DataActivites has it, so bolding from an earlier drop-down does not stay behind.
    ''' </summary>
    Protected Sub FiltreCombo_BeforeDropDown(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles FiltreCombo.BeforeDropDown

        Me.FiltreCombo.DataBind()

        Dim enum1 As Infragistics.Win.UltraWinGrid.RowEnumerator = Me.FiltreCombo.Rows.GetEnumerator()
        Do While enum1.MoveNext()
            Dim uneRangee As UltraGridRow = enum1.Current
            uneRangee.Cells("Nom").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.Default

            For Each uneRangee2 As Infragistics.Win.UltraWinDataSource.UltraDataRow In DataActivites.Rows
                If CStr(uneRangee2.GetCellValue("CategItem")) = CStr(uneRangee.Cells("Nom").Value) Then
                    uneRangee.Cells("Nom").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    Exit For
                End If
            Next

        Loop

    End Sub

    Protected Sub TableauCouts_AfterCellUpdate(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles TableauCouts.AfterCellUpdate

        ' Only edits typed by the user count; changes made in code outside edit mode do not start
        ' the linking below.
        If e.Cell.IsInEditMode AndAlso Not TableauActivites.ActiveRow Is Nothing Then

            ' contrainte pour intermediaire qu'il n'y est pas d'erreur de saisie dans la main d'oeuvre
            If e.Cell.Column.Key = "Quantité" Or e.Cell.Column.Key = "Unités" Then

                ' With exactly two cost rows, editing a nonzero material quantity copies it into a
                ' labour row still at 0; for example 40 in Matériel gives the labour row 40 in
                ' blue, with QuantiteAuto False.
                If e.Cell.Row.Cells("Type").Value = "Matériel" And TableauCouts.Rows.Count = 2 And e.Cell.Row.Cells("Quantité").Value <> 0 And e.Cell.Column.Key = "Quantité" Then
                    ' si deuxieme ligne (main d'oeuvre) a une valeur differente de zero et que quantite de la ligne materiaux est modifie, lier les deux

                    If TableauCouts.Rows(1).Cells("Type").Value = "Main d'oeuvre" And TableauCouts.Rows(1).Cells("Quantité").Value = 0 Then

                        TableauCouts.Rows(1).Cells("Quantité").Value = e.Cell.Row.Cells("Quantité").Value
                        Dim nouvelleApparence As New Infragistics.Win.Appearance
                        nouvelleApparence.ForeColor = Color.Blue
                        TableauCouts.Rows(1).Cells("Quantité").Appearance = nouvelleApparence
                        TableauCouts.Rows(1).Cells("QuantiteAuto").Value = False
                        coutRowUpdate(TableauCouts.Rows(1))

                    End If

                    ' s'assurer que les valeurs sont bien dans l'entree quantite et unites de la fenetre de proprietes (seulement si on est sur la bonne activite!!! version 2.0)

                    If TempsQuantite.Tag = 0 And TempsUnites.Text = e.Cell.Row.Cells("Unités").Value Then

                        ' When the time quantity is still 0 and its unit matches the row, the
                        ' material quantity is copied in and its exit-edit handler runs so the
                        ' change spreads like a typed entry.
                        TempsQuantite.Text = CDbl(e.Cell.Row.Cells("Quantité").Value).ToString("N2")
                        TempsQuantite_BeforeExitEditMode(Nothing, Nothing)

                    End If

                ElseIf e.Cell.Row.Cells("Type").Value = "Matériel" And TableauCouts.Rows.Count = 2 And e.Cell.Column.Key = "Unités" Then
                    ' si deuxieme ligne (main d'oeuvre) n'a pas de valeur et que unites de la ligne materiaux est modifie, lier les deux

                    If TableauCouts.Rows(1).Cells("Type").Value = "Main d'oeuvre" And TableauCouts.Rows(1).Cells("Unités").Value = UNITESSURFACETXT Then

                        ' A labour row still in the default surface unit takes the material row's
                        ' new unit and is recomputed.
                        TableauCouts.Rows(1).Cells("Unités").Value = e.Cell.Row.Cells("Unités").Value
                        coutRowUpdate(TableauCouts.Rows(1))

                    End If


                    If TempsUnites.Text = UNITESSURFACETXT Then

                        ' The time unit follows as well, but only while it is still the default
                        ' surface unit.
                        TempsUnites.Text = e.Cell.Row.Cells("Unités").Value

                    End If

                End If

            End If

        End If

    End Sub

    Protected Sub EntreeCodeText_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles EntreeCodeText.KeyDown

        ' Enter in the code entry adds the activity exactly as the add button does.
        If e.KeyCode = Keys.Enter Then AjoutActiviteVierge_Click(Nothing, Nothing)

    End Sub

End Class
