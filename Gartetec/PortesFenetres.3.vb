' Keeps the quantity and cost cells of two Infragistics grids, TableauAccessoires and TableauItem,
' in step with the width and height held in the Tag of LargeurText and HauteurText, which the
' formulas treat as inches. calculeQuantiteFromDimensions is the hub: unit-column edits, the
' Cadrage2X box, CoutPOC validation and the return from the ChoisirBD dialog all call it, and it
' commits both grids with UpdateData. TypeOption selects the formula set, index 0 going with the
' "Portes*" category filter and any other index with "Fenestr*". Numeric grid cells, CoutPOC and
' text editors share one calculator object, VarGlob.calcuGlob, which the click handlers position
' and the edit-exit handlers hide. Accept and AjouterBouton hand the final values to
' facade.modifierPorteBarre and close the form.
Partial Public Class PortesFenetres
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Recomputes quantities from the Tags without reading the grids' current quantities, so a
    ''' hand-entered quantity in a matching row is overwritten on every call; rows whose unit
    ''' matches no case keep their values.
    ''' </summary>
    Public Sub calculeQuantiteFromDimensions()

        Dim ligneAccessoires As Infragistics.Win.UltraWinGrid.UltraGridRow


        ' Index 0 branch: only accessory rows whose uppercased NomItem contains CADR, BOÎTE or
        ' BOITE change, and only where a unit column is "P.L.".
        If TypeOption.CheckedIndex = 0 Then
            For Each ligneAccessoires In TableauAccessoires.Rows

                If CStr(ligneAccessoires.Cells("NomItem").Value).ToUpper.IndexOf("CADR") <> -1 Then
                    ' Length in feet from three sides in inches: height 80 and width 36 give (160
                    ' + 36) / 12 = 16.33, and Cadrage2X doubles it to 32.67.
                    Dim longueur As Double = (2.0 * HauteurText.Tag + 1.0 * LargeurText.Tag) / 12.0

                    If Cadrage2X.Checked = True Then
                        longueur = longueur * 2
                    End If
                    'On asigne la valeur du cadrage seulement si c'est en pied linéaire
                    If ligneAccessoires.Cells("UnitesMat").Value = "P.L." Then
                        ligneAccessoires.Cells("QteMat").Value = longueur
                    End If
                    If ligneAccessoires.Cells("UnitesMD").Value = "P.L." Then
                        ligneAccessoires.Cells("QteMD").Value = longueur
                    End If
                Else
                    ' Both spellings are tested because ToUpper keeps the circumflex; the same
                    ' three-side length is used but Cadrage2X is not applied, and CADR wins when a
                    ' name contains both.
                    If (CStr(ligneAccessoires.Cells("NomItem").Value).ToUpper.IndexOf("BOÎTE") <> -1) Or (CStr(ligneAccessoires.Cells("NomItem").Value).ToUpper.IndexOf("BOITE") <> -1) Then
                        If ligneAccessoires.Cells("UnitesMat").Value = "P.L." Then
                            ligneAccessoires.Cells("QteMat").Value = (2.0 * HauteurText.Tag + 1.0 * LargeurText.Tag) / 12.0
                        End If
                        If ligneAccessoires.Cells("UnitesMD").Value = "P.L." Then
                            ligneAccessoires.Cells("QteMD").Value = (2.0 * HauteurText.Tag + 1.0 * LargeurText.Tag) / 12.0
                        End If
                    End If
                End If
            Next

            ' Only the first item row is priced from the dimensions; any further rows in
            ' TableauItem are left alone.
            If TableauItem.Rows.Count > 0 Then


                Dim ligneItem As Infragistics.Win.UltraWinGrid.UltraGridRow = TableauItem.Rows(0)
                ' "P.C." gets the area over 144: 80 by 36 gives 2880 / 144 = 20, while "Po. C."
                ' below takes the raw 2880.
                If ligneItem.Cells("UnitesMat").Value = "P.C." Then
                    ligneItem.Cells("QteMat").Value = (HauteurText.Tag * LargeurText.Tag) / 144.0
                End If
                If ligneItem.Cells("UnitesMD").Value = "P.C." Then
                    ligneItem.Cells("QteMD").Value = (HauteurText.Tag * LargeurText.Tag) / 144.0
                End If
                If ligneItem.Cells("UnitesMat").Value = "Po. C." Then
                    ligneItem.Cells("QteMat").Value = (HauteurText.Tag * LargeurText.Tag)
                End If
                If ligneItem.Cells("UnitesMD").Value = "Po. C." Then
                    ligneItem.Cells("QteMD").Value = (HauteurText.Tag * LargeurText.Tag)
                End If

                ' Counted units get quantity 1 whatever the size.
                If ligneItem.Cells("UnitesMat").Value = "Unité(s)" Or ligneItem.Cells("UnitesMat").Value = "Alloc." Then
                    ligneItem.Cells("QteMat").Value = 1
                End If

                If ligneItem.Cells("UnitesMD").Value = "Unité(s)" Or ligneItem.Cells("UnitesMD").Value = "Alloc." Then
                    ligneItem.Cells("QteMD").Value = 1
                End If


            End If

        Else

            ' Other indexes: CADR and FOUL rows get the full perimeter, so 48 by 36 gives (96 +
            ' 72) / 12 = 14; Cadrage2X has no effect in this branch.
            For Each ligneAccessoires In TableauAccessoires.Rows
                If CStr(ligneAccessoires.Cells("NomItem").Value).ToUpper.IndexOf("CADR") <> -1 Then

                    If ligneAccessoires.Cells("UnitesMat").Value = "P.L." Then
                        ligneAccessoires.Cells("QteMat").Value = (2.0 * HauteurText.Tag + 2.0 * LargeurText.Tag) / 12.0
                    End If
                    If ligneAccessoires.Cells("UnitesMD").Value = "P.L." Then
                        ligneAccessoires.Cells("QteMD").Value = (2.0 * HauteurText.Tag + 2.0 * LargeurText.Tag) / 12.0
                    End If

                ElseIf CStr(ligneAccessoires.Cells("NomItem").Value).ToUpper.IndexOf("FOUL") <> -1 Then

                    If ligneAccessoires.Cells("UnitesMat").Value = "P.L." Then
                        ligneAccessoires.Cells("QteMat").Value = (2.0 * HauteurText.Tag + 2.0 * LargeurText.Tag) / 12.0
                    End If
                    If ligneAccessoires.Cells("UnitesMD").Value = "P.L." Then
                        ligneAccessoires.Cells("QteMD").Value = (2.0 * HauteurText.Tag + 2.0 * LargeurText.Tag) / 12.0
                    End If

                End If
                ' Unlike the index 0 branch, this applies to every accessory row, whatever its
                ' name.
                If ligneAccessoires.Cells("UnitesMat").Value = "Unité(s)" Or ligneAccessoires.Cells("UnitesMat").Value = "Alloc." Then
                    ligneAccessoires.Cells("QteMat").Value = 1
                End If

                If ligneAccessoires.Cells("UnitesMD").Value = "Unité(s)" Or ligneAccessoires.Cells("UnitesMD").Value = "Alloc." Then
                    ligneAccessoires.Cells("QteMD").Value = 1
                End If
            Next

            If TableauItem.Rows.Count > 0 Then

                ' Same item-row rules as the index 0 branch, plus the CoutPOC cost step below.
                Dim ligneItem As Infragistics.Win.UltraWinGrid.UltraGridRow = TableauItem.Rows(0)
                If ligneItem.Cells("UnitesMat").Value = "P.C." Then
                    ligneItem.Cells("QteMat").Value = (HauteurText.Tag * LargeurText.Tag) / 144.0
                End If
                If ligneItem.Cells("UnitesMD").Value = "P.C." Then
                    ligneItem.Cells("QteMD").Value = (HauteurText.Tag * LargeurText.Tag) / 144.0
                End If
                If ligneItem.Cells("UnitesMat").Value = "Po. C." Then
                    ligneItem.Cells("QteMat").Value = (HauteurText.Tag * LargeurText.Tag)
                End If
                If ligneItem.Cells("UnitesMD").Value = "Po. C." Then
                    ligneItem.Cells("QteMD").Value = (HauteurText.Tag * LargeurText.Tag)
                End If

                If ligneItem.Cells("UnitesMat").Value = "Unité(s)" Or ligneItem.Cells("UnitesMat").Value = "Alloc." Then
                    ligneItem.Cells("QteMat").Value = 1
                End If

                'C'est les aluminiums qui peuvent etre en montant in situ , on verifie si le cout ne sont pas en POC
                If Not CoutPOC.Tag.GetType = GetType(String) Then

                    ' The String check above keeps arithmetic off a text Tag; a nonzero rate then
                    ' sets the unit material cost from the area, e.g. 48 by 36 = 1728 times 0.05
                    ' gives 86.40, while a zero rate leaves CoutUniMat untouched.
                    If (ligneItem.Cells("UnitesMat").Value = "Unité(s)" Or ligneItem.Cells("UnitesMat").Value = "Alloc.") And CoutPOC.Tag <> 0 Then
                        ligneItem.Cells("CoutUniMat").Value = HauteurText.Tag * LargeurText.Tag * CoutPOC.Tag
                    End If
                End If

                If ligneItem.Cells("UnitesMD").Value = "Unité(s)" Or ligneItem.Cells("UnitesMD").Value = "Alloc." Then
                    ligneItem.Cells("QteMD").Value = 1
                End If

            End If

            ' The area label is refreshed only in this branch, with two decimals, e.g. 1,728.00 po
            ' ² (separators follow the current culture).
            SurfaceFenetre.Text = CDbl(HauteurText.Tag * LargeurText.Tag).ToString("N2") + " po ²"

        End If

        ' UpdateData commits the values written above to each grid's data source, so the changes
        ' do not stay only in the grid cells.
        TableauAccessoires.UpdateData()
        TableauItem.UpdateData()

    End Sub

    ''' <summary>
    ''' Shows bd modally with its category filter matched to TypeOption and a reference to this
    ''' form, then restores its panel visibility and resets the filter to "*" so later calls start
    ''' unfiltered.
    ''' </summary>
    Private Sub ChoisirBD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChoisirBD.Click

        bd.ChoisirPorteFen.Visible = True

        If TypeOption.CheckedIndex = 0 Then
            bd.filtreCategories = "Portes*"
        Else
            bd.filtreCategories = "Fenestr*"
        End If

        bd.pfen = Me

        bd.ShowDialog()
        bd.ChoisirPorteFen.Visible = False
        bd.filtreCategories = "*"


        ' Runs after ShowDialog returns, so the texts and quantities reflect the Tag values held
        ' at that point; both branches format the same way, in whole inches.
        If TypeOption.CheckedIndex = 0 Then
            LargeurText.Text = CDbl(LargeurText.Tag).ToString("N0") + " po"
            HauteurText.Text = CDbl(HauteurText.Tag).ToString("N0") + " po"
        Else
            LargeurText.Text = CDbl(LargeurText.Tag).ToString("N0") + " po"
            HauteurText.Text = CDbl(HauteurText.Tag).ToString("N0") + " po"
        End If

        calculeQuantiteFromDimensions()
    End Sub

    Private Sub Accept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Accept.Click
        ' Sends the current numero with the description, the Tag dimensions converted to Double,
        ' the material, the type index and both activity collections, then closes.
        facade.modifierPorteBarre(numero, DescriptionBarre.Text, CDbl(LargeurText.Tag), CDbl(HauteurText.Tag), MateriauCombo.Text, TypeOption.CheckedIndex, ActivitesItem, ActivitesAccessoires)

        Me.Close()
    End Sub

    Private Sub AjouterBouton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AjouterBouton.Click

        ' Same call as Accept_Click except that -1 replaces numero.
        facade.modifierPorteBarre(-1, DescriptionBarre.Text, CDbl(LargeurText.Tag), CDbl(HauteurText.Tag), MateriauCombo.Text, TypeOption.CheckedIndex, ActivitesItem, ActivitesAccessoires)

        Me.Close()
    End Sub

    ''' <summary>
    ''' Does nothing while the form is hidden; otherwise rebuilds the text from scratch, leaving it
    ''' empty when ActivitesItem has no rows. With AjouterOuiNon true, NomItem "X" and material
    ''' "Bois" give "X + acc. en Bois"; with it false, "Acc. en Bois".
    ''' </summary>
    Public Sub genereDescription()
        If Visible = True Then
            DescriptionBarre.Text = ""
            If ActivitesItem.Rows.Count > 0 Then
                If ActivitesItem.Rows(0).GetCellValue("AjouterOuiNon") Then
                    DescriptionBarre.Text += ActivitesItem.Rows(0).GetCellValue("NomItem") + " + acc. en " + MateriauCombo.Text
                Else
                    DescriptionBarre.Text += "Acc. en " + MateriauCombo.Text
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Covers the four numeric columns: an empty entry becomes 0, an invalid one reverts to
    ''' OriginalValue, and the shared calculator is hidden whenever the editor really leaves.
    ''' </summary>
    Private Sub TableauItem_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeExitEditModeEventArgs) Handles TableauItem.BeforeExitEditMode
        If Not e.CancellingEditOperation Then

            If TableauItem.ActiveCell.Column.Key = "QteMat" Or TableauItem.ActiveCell.Column.Key = "QteMD" Or TableauItem.ActiveCell.Column.Key = "CoutUniMat" Or TableauItem.ActiveCell.Column.Key = "CoutUniMD" Then

                If TableauItem.ActiveCell.Text = "" Then
                    TableauItem.ActiveCell.CancelUpdate()
                    TableauItem.ActiveCell.Value = 0
                    If VarGlob.calcuGlob.Visible = True Then VarGlob.calcuGlob.Hide()
                    Exit Sub
                Else
                    If Not ValideEntree.ValideEditor(TableauItem.ActiveCell) Then
                        System.Windows.Forms.MessageBox.Show("Ce n'est pas un nombre valide", "Erreur", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                        ' When the exit cannot be refused, the cell is reverted and the editor
                        ' closes; otherwise the entry is reverted but e.Cancel keeps the cursor in
                        ' the cell with the text selected and the calculator open.
                        If e.ForceExit Then
                            TableauItem.ActiveCell.CancelUpdate()
                            TableauItem.ActiveCell.Value = TableauItem.ActiveCell.OriginalValue
                            If VarGlob.calcuGlob.Visible = True Then VarGlob.calcuGlob.Hide()
                            Exit Sub
                        Else
                            TableauItem.ActiveCell.CancelUpdate()
                            TableauItem.ActiveCell.Value = TableauItem.ActiveCell.OriginalValue
                            TableauItem.ActiveCell.SelectAll()
                            e.Cancel = True
                        End If
                    End If
                End If
            End If
            ' Reached for other columns and for valid numbers; a cancelled exit keeps the
            ' calculator visible for further input.
            If e.Cancel = False Then
                If VarGlob.calcuGlob.Visible = True Then
                    VarGlob.calcuGlob.Hide()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A new NomItem changes only the description and a new unit changes which formula applies, so
    ''' each triggers just the routine it affects.
    ''' </summary>
    Private Sub TableauItem_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles TableauItem.AfterCellUpdate
        If e.Cell.Column.Key = "NomItem" Then
            genereDescription()
        ElseIf e.Cell.Column.Key = "UnitesMat" Or e.Cell.Column.Key = "UnitesMD" Then
            calculeQuantiteFromDimensions()
        End If
    End Sub


    ''' <summary>
    ''' Mirrors TableauItem_BeforeExitEditMode for the accessory grid; the two must be changed
    ''' together to keep the same input rules.
    ''' </summary>
    Private Sub TableauAccessoires_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeExitEditModeEventArgs) Handles TableauAccessoires.BeforeExitEditMode
        If Not e.CancellingEditOperation Then

            If TableauAccessoires.ActiveCell.Column.Key = "QteMat" Or TableauAccessoires.ActiveCell.Column.Key = "QteMD" Or TableauAccessoires.ActiveCell.Column.Key = "CoutUniMat" Or TableauAccessoires.ActiveCell.Column.Key = "CoutUniMD" Then

                If TableauAccessoires.ActiveCell.Text = "" Then
                    TableauAccessoires.ActiveCell.CancelUpdate()
                    TableauAccessoires.ActiveCell.Value = 0
                    If VarGlob.calcuGlob.Visible = True Then VarGlob.calcuGlob.Hide()
                    Exit Sub
                Else

                    If Not ValideEntree.ValideEditor(TableauAccessoires.ActiveCell) Then
                        System.Windows.Forms.MessageBox.Show("Ce n'est pas un nombre valide", "Erreur", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                        If e.ForceExit Then
                            TableauAccessoires.ActiveCell.CancelUpdate()
                            TableauAccessoires.ActiveCell.Value = TableauAccessoires.ActiveCell.OriginalValue
                            If VarGlob.calcuGlob.Visible = True Then VarGlob.calcuGlob.Hide()
                            Exit Sub
                        Else
                            TableauAccessoires.ActiveCell.CancelUpdate()
                            TableauAccessoires.ActiveCell.Value = TableauAccessoires.ActiveCell.OriginalValue
                            TableauAccessoires.ActiveCell.SelectAll()
                            e.Cancel = True
                        End If
                    End If
                End If
            End If
            If e.Cancel = False Then
                If VarGlob.calcuGlob.Visible = True Then
                    VarGlob.calcuGlob.Hide()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows bd filtered to "Cadrage*" with its Accept and AjoutBarreItems buttons disabled while
    ''' it is open, re-enabling them and resetting the filter once ShowDialog returns.
    ''' </summary>
    Private Sub ChoisirAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChoisirAcc.Click

        bd.filtreCategories = "Cadrage*"

        bd.pfen = Me
        bd.Accept.Enabled = False
        bd.AjoutBarreItems.Enabled = False

        bd.ShowDialog()
        bd.Accept.Enabled = True
        bd.AjoutBarreItems.Enabled = True


        bd.filtreCategories = "*"
        ' Calls the TypeOption handler directly with Nothing for sender and e, so that handler
        ' must not depend on either argument.
        TypeOption_ValueChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Only the index 0 branch reads Cadrage2X, but the recalculation runs for either type.
    ''' </summary>
    Private Sub Cadrage2X_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cadrage2X.CheckedChanged
        calculeQuantiteFromDimensions()
    End Sub

    ''' <summary>
    ''' Loads the stored rate from Tag into the text with two decimals for editing, selects it and
    ''' shows the first right-hand button.
    ''' </summary>
    Private Sub CoutPOC_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles CoutPOC.AfterEnterEditMode
        CoutPOC.Text = CDbl(CoutPOC.Tag).ToString("N2")
        CoutPOC.SelectAll()
        CoutPOC.ButtonsRight.Item(0).Visible = True
    End Sub

    Private Sub CoutPOC_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles CoutPOC.BeforeExitEditMode
        If VarGlob.calcuGlob.Visible = True Then
            VarGlob.calcuGlob.Hide()
        End If
        ' A rejected entry keeps the editor open; the recalculation reads CoutPOC.Tag, so it runs
        ' only after valideArgent accepts the text, and the button is hidden again.
        If Not ValideEntree.valideArgent(CoutPOC.Text, CoutPOC.Tag) Then
            e.Cancel = True
        Else
            calculeQuantiteFromDimensions()
            CoutPOC.ButtonsRight.Item(0).Visible = False
        End If
    End Sub

    Private Sub TableauAccessoires_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles TableauAccessoires.ClickCellButton
        ' Anchors the calculator at the cell's top-right corner in screen coordinates and hands it
        ' the cell with type "CellQuantite"; the edit-exit handlers above hide it.
        VarGlob.calcuGlob.locationVoulue = New Point(TableauAccessoires.RectangleToScreen(e.Cell.GetUIElement.Rect).Right, TableauAccessoires.RectangleToScreen(e.Cell.GetUIElement.Rect).Top)
        VarGlob.calcuGlob.editeur = e.Cell
        VarGlob.calcuGlob.typeEditeur = "CellQuantite"
        VarGlob.calcuGlob.boutonClick()
    End Sub

    ''' <summary>
    ''' Same as the accessory-grid handler, applied to the item grid.
    ''' </summary>
    Private Sub TableauItem_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles TableauItem.ClickCellButton
        VarGlob.calcuGlob.locationVoulue = New Point(TableauItem.RectangleToScreen(e.Cell.GetUIElement.Rect).Right, TableauItem.RectangleToScreen(e.Cell.GetUIElement.Rect).Top)
        VarGlob.calcuGlob.editeur = e.Cell
        VarGlob.calcuGlob.typeEditeur = "CellQuantite"
        VarGlob.calcuGlob.boutonClick()
    End Sub

    ''' <summary>
    ''' Expects sender to be an UltraTextEditor; the calculator is anchored at the editor's
    ''' bottom-right corner in screen coordinates and given type "Text" instead of "CellQuantite".
    ''' </summary>
    Private Sub ButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
        Dim monTextEditor As Infragistics.Win.UltraWinEditors.UltraTextEditor = sender

        VarGlob.calcuGlob.locationVoulue = monTextEditor.PointToScreen(New Point(monTextEditor.Width, monTextEditor.Height))
        VarGlob.calcuGlob.editeur = monTextEditor
        VarGlob.calcuGlob.typeEditeur = "Text"
        VarGlob.calcuGlob.boutonClick()

    End Sub

End Class
