' Keeps a cost grid (TableauCouts, read through DataCouts) in step with the summary columns of the
' active row of TableauActivites. When a cost row leaves edit mode, coutRowUpdate recomputes that
' row's total, numbers new rows, rebuilds the activity's material, labour and "Divers" figures
' from every cost row, and then calls AjusteTotalCoutsActivite and AjusteTotalActivites. After
' confirmation, SupprCout_Click removes the selected cost from both the grid and the activity's
' ArrayList of StructCouts, then repeats the same rebuild. While its list is open, the type combo
' hides types already used, and it shows them all again on close-up.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Collections
Imports Infragistics.Win.UltraWinGrid

Partial Public Class ProprietesBase
    Inherits System.Windows.Forms.Form

#Region "Couts related code"

    ''' <summary>
    ''' Recalculates one cost row and pushes the results up to the active activity row; it does
    ''' nothing unless both an active activity row and rangee exist. The order matters: the row
    ''' total is computed first, then the activity cells are rebuilt, then the wider totals are
    ''' adjusted, and only then is the row committed.
    ''' </summary>
    Public Sub coutRowUpdate(ByRef rangee As UltraGridRow)

        If (TableauActivites.ActiveRow IsNot Nothing) And (rangee IsNot Nothing) Then

            ' The total is rounded to two decimals, e.g. 2.5 × 4.333 = 10.8325 gives 10.83.
            rangee.Cells("Total").Value = Math.Round(rangee.Cells("Quantité").Value * rangee.Cells("Coût Unitaire").Value, 2)

            'Un nouveau cout vient d'etre ajoute si le numero de ligne est nul
            If rangee.Cells("NoLigne").Value Is DBNull.Value Then

                'On cherche le plus grand numero de ligne
                Dim maxNum As Integer = 0

                ' maxNum ends one above the largest existing NoLigne. For numbers 0, 2, 1: 0 ≥ 0
                ' gives 1, 2 ≥ 1 gives 3, and 1 < 3 leaves 3. With no numbered rows the new row
                ' gets 0. The edited row still holds DBNull here, so it never counts itself.
                For i As Integer = 0 To DataCouts.Rows.Count - 1
                    If DataCouts.Rows(i).GetCellValue("NoLigne") IsNot DBNull.Value Then
                        If DataCouts.Rows(i).GetCellValue("NoLigne") >= maxNum Then
                            maxNum = Convert.ToInt32(DataCouts.Rows(i).GetCellValue("NoLigne")) + 1
                        End If
                    End If
                Next i

                rangee.Cells("NoLigne").Value = maxNum

            End If

            'OK,on recalcule le total
            Dim ttlDivers As Double = 0.0

            ' Material and labour cells are zeroed before the scan, so a type that no longer
            ' appears in the grid leaves zeros rather than stale figures.
            TableauActivites.ActiveRow.Cells("qteMat").Value = 0 : TableauActivites.ActiveRow.Cells("unitesMat").Value = "" : TableauActivites.ActiveRow.Cells("coutUniMat").Value = 0 : TableauActivites.ActiveRow.Cells("Matériel").Value = 0
            TableauActivites.ActiveRow.Cells("qteMD").Value = 0 : TableauActivites.ActiveRow.Cells("unitesMD").Value = "" : TableauActivites.ActiveRow.Cells("coutUniMD").Value = 0 : TableauActivites.ActiveRow.Cells("Main d'oeuvre").Value = 0

            ' Material and labour rows overwrite their cells, so if a type appeared twice only the
            ' last row would show. Every other typed row is summed into Divers. Rows with no Type
            ' are ignored.
            For i As Integer = 0 To DataCouts.Rows.Count - 1

                If DataCouts.Rows(i).GetCellValue("Type") IsNot DBNull.Value Then

                    If DataCouts.Rows(i).GetCellValue("Type") = "Matériel" Then
                        If DataCouts.Rows(i).GetCellValue("Quantité") IsNot DBNull.Value Then
                            TableauActivites.ActiveRow.Cells("qteMat").Value = DataCouts.Rows(i).GetCellValue("Quantité")
                        End If
                        If DataCouts.Rows(i).GetCellValue("Unités") IsNot DBNull.Value Then
                            TableauActivites.ActiveRow.Cells("unitesMat").Value = ConversionUnites.Abbreviation(CStr(DataCouts.Rows(i).GetCellValue("Unités")))
                        End If
                        If DataCouts.Rows(i).GetCellValue("Coût unitaire") IsNot DBNull.Value Then
                            TableauActivites.ActiveRow.Cells("coutUniMat").Value = DataCouts.Rows(i).GetCellValue("Coût unitaire")
                        End If
                        If DataCouts.Rows(i).GetCellValue("Total") IsNot DBNull.Value Then
                            TableauActivites.ActiveRow.Cells("Matériel").Value = DataCouts.Rows(i).GetCellValue("Total")
                        End If

                    ElseIf DataCouts.Rows(i).GetCellValue("Type") = "Main d'oeuvre" Then
                        ' The extra ActiveRow test repeats the one at the top of the method, so it
                        ' never changes the outcome here.
                        If (DataCouts.Rows(i).GetCellValue("Quantité") IsNot DBNull.Value) And (TableauActivites.ActiveRow IsNot Nothing) Then
                            TableauActivites.ActiveRow.Cells("qteMD").Value = DataCouts.Rows(i).GetCellValue("Quantité")
                        End If
                        If (DataCouts.Rows(i).GetCellValue("Unités") IsNot DBNull.Value) And (TableauActivites.ActiveRow IsNot Nothing) Then
                            TableauActivites.ActiveRow.Cells("unitesMD").Value = ConversionUnites.Abbreviation(CStr(DataCouts.Rows(i).GetCellValue("Unités")))
                        End If
                        If (DataCouts.Rows(i).GetCellValue("Coût unitaire") IsNot DBNull.Value) And (TableauActivites.ActiveRow IsNot Nothing) Then
                            TableauActivites.ActiveRow.Cells("coutUniMD").Value = DataCouts.Rows(i).GetCellValue("Coût unitaire")
                        End If
                        If (DataCouts.Rows(i).GetCellValue("Total") IsNot DBNull.Value) And (TableauActivites.ActiveRow IsNot Nothing) Then
                            TableauActivites.ActiveRow.Cells("Main d'oeuvre").Value = DataCouts.Rows(i).GetCellValue("Total")
                        End If

                    Else
                        If DataCouts.Rows(i).GetCellValue("Total") IsNot DBNull.Value Then

                            ' For example, two other-type rows with totals 50 and 25 give Divers =
                            ' 75.
                            ttlDivers += DataCouts.Rows(i).GetCellValue("Total")

                        End If

                    End If

                End If

            Next

            'Mise a jour
            If TableauActivites.ActiveRow IsNot Nothing Then
                TableauActivites.ActiveRow.Cells("Divers").Value = ttlDivers

                ' The activity total is Divers + labour + material, using the cells just rebuilt,
                ' e.g. 75 + 200 + 120 = 395.
                TableauActivites.ActiveRow.Cells("Total").Value = ttlDivers + TableauActivites.ActiveRow.Cells("Main d'oeuvre").Value + TableauActivites.ActiveRow.Cells("Matériel").Value

                ' Looks for the StructCouts entry in the activity's ArrayList whose noLigne
                ' matches the edited row, and assigns that row's current values to the local
                ' valeurs.
                For i As Integer = 0 To CType(TableauActivites.ActiveRow.Cells("DataCouts").Value, ArrayList).Count - 1

                    Dim valeurs As StructCouts = CType(CType(TableauActivites.ActiveRow.Cells("DataCouts").Value, ArrayList).Item(i), StructCouts)

                    If valeurs.noLigne = rangee.Cells("NoLigne").Value Then

                        'La ligne de couts est trouvee
                        valeurs.quantiteAuto = CBool(rangee.Cells("QuantiteAuto").Value)
                        valeurs.quantite = CDbl(rangee.Cells("Quantité").Value)

                        valeurs.unites = rangee.Cells("Unités").Text
                        valeurs.coutUnitaire = CDbl(rangee.Cells("Coût unitaire").Value)
                        valeurs.totalCout = CDbl(rangee.Cells("Total").Value)
                        valeurs.typeCout = CStr(rangee.Cells("Type").Value)

                    End If

                    valeurs = Nothing

                Next

                ' Flags the active node's tag as dirty so the change is treated as unsaved.
                fenetrePrin.Pieces.ActiveNode.Tag.dirty = True

            End If

            ' Both adjustments run after the activity cells are filled, so they read the new
            ' Divers, labour, material and total values.
            AjusteTotalCoutsActivite()
            AjusteTotalActivites()

            ' Commits pending cell changes to the underlying data only when the row actually
            ' changed.
            If rangee.DataChanged Then
                rangee.Update()
            End If

            ' Forces a fresh quantity lookup before the next refresh.
            fenetrePrin.nouvelleRechercheQte = True 'Indique qu'une nouvelle recherche de la quantite doit etre faite avant le prochain rafraichissement

            ' Verification is refreshed only for a nonzero total, so clearing a cost to zero skips
            ' it.
            If rangee.Cells("Total").Value <> 0 Then fenetrePrin.rafraichitVerif()

            ' When the only cost is in hours, its quantity becomes both the time quantity and the
            ' hour count, at 1 hour per unit with auto quantity off. The selection handler is then
            ' re-run with Nothing arguments to redisplay the activity.
            If (DataCouts.Rows.Count = 1) And (rangee.Cells("Unités").Text = "Heures") And TableauActivites.ActiveRow IsNot Nothing Then
                TableauActivites.ActiveRow.Cells("TempsQuantite").Value = rangee.Cells("Quantité").Value
                TableauActivites.ActiveRow.Cells("TempsNbHeures").Value = rangee.Cells("Quantité").Value
                TableauActivites.ActiveRow.Cells("TempsQuantiteAuto").Value = False
                TableauActivites.ActiveRow.Cells("TempsNbHeuresParUni").Value = 1
                TableauActivites_AfterSelectChange(Nothing, Nothing)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Every edit that leaves a cost cell goes through coutRowUpdate with the grid's active row,
    ''' which may be Nothing; the method then does nothing.
    ''' </summary>
    Protected Sub TableauCouts_AfterExitEditMode(sender As Object, e As EventArgs) Handles TableauCouts.AfterExitEditMode

        coutRowUpdate(TableauCouts.ActiveRow)

    End Sub

    ''' <summary>
    ''' Hides each combo entry whose value already appears as a Type in the cost grid, so the same
    ''' type cannot be picked twice. Exit For stops scanning costs after the first match.
    ''' TypeCoutsCombo_AfterCloseUp must unhide the entries afterwards, or they would stay hidden
    ''' for the next row.
    ''' </summary>
    Protected Sub TypeCoutsCombo_BeforeDropDown(sender As Object, e As CancelEventArgs)
        Dim i As Integer, j As Integer

        'On ne veut pas voir deux fois le meme type de cout
        For i = 0 To TypeCoutsCombo.Rows.Count - 1
            For j = 0 To DataCouts.Rows.Count - 1
                If DataCouts.Rows(j).GetCellValue("Type") IsNot DBNull.Value Then
                    If TypeCoutsCombo.Rows(i).Cells(0).Value = DataCouts.Rows(j).GetCellValue("Type") Then
                        TypeCoutsCombo.Rows(i).Hidden = True
                        Exit For
                    End If
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Restores every entry hidden by TypeCoutsCombo_BeforeDropDown once the list closes.
    ''' </summary>
    Protected Sub TypeCoutsCombo_AfterCloseUp(sender As Object, e As EventArgs)
        Dim i As Integer

        For i = 0 To TypeCoutsCombo.Rows.Count - 1
            TypeCoutsCombo.Rows(i).Hidden = False
        Next

    End Sub

    ''' <summary>
    ''' Acts only when a row is selected and the cost grid holds exactly two rows. A selected row
    ''' whose NoLigne is DBNull is not deleted, but the first row can still be committed at the end.
    ''' </summary>
    Protected Sub SupprCout_Click(sender As Object, e As EventArgs) Handles SupprCout.Click

        If (TableauCouts.Selected.Rows.Count > 0) And (TableauCouts.Rows.Count = 2) Then
            If TableauCouts.Selected.Rows(0).Cells("NoLigne").Value IsNot DBNull.Value Then 'l'utilisateur QUI veut supprimer une ligne doit etre avertie si l'item a un cout attitre, donc une ligne non vide

                Dim dialog As New CustomDialog
                dialog.Message.Text = "Désirez-vous vraiment supprimer ce coût ?"
                ' The dialog is modal; the removal below runs only if it closes with Yes.
                dialog.ShowDialog()
                Dim i As Integer
                If dialog.DialogResult = DialogResult.Yes Then

                    'Suppression dans la table Couts
                    For i = 0 To CType(TableauActivites.ActiveRow.Cells("DataCouts").Value, ArrayList).Count - 1
                        ' Removes the first entry whose noLigne matches the selected row. Exit For
                        ' is required because RemoveAt shifts later items while the loop bound was
                        ' fixed at the start, so continuing could index past the end.
                        If CType(CType(TableauActivites.ActiveRow.Cells("DataCouts").Value, ArrayList).Item(i), StructCouts).noLigne = TableauCouts.Selected.Rows(0).Cells("NoLigne").Value Then
                            'La ligne du cout a supprimer est trouvee
                            CType(TableauActivites.ActiveRow.Cells("DataCouts").Value, ArrayList).RemoveAt(i)
                            Exit For
                        End If
                    Next

                    ' Passing False deletes the grid row without the grid's own confirmation
                    ' prompt, since the custom dialog has already asked.
                    TableauCouts.Selected.Rows(0).Delete(False)

                    ' After the deletion, the first remaining grid row and the first ArrayList
                    ' entry both get number 0, so they keep matching each other in coutRowUpdate.
                    If TableauCouts.Rows.Count > 0 Then TableauCouts.Rows(0).Cells("NoLigne").Value = 0 'Toujours le premier change de ligne va etre traite comme un creation
                    If CType(TableauActivites.ActiveRow.Cells("DataCouts").Value, ArrayList).Count > 0 Then CType(CType(TableauActivites.ActiveRow.Cells("DataCouts").Value, ArrayList).Item(0), StructCouts).noLigne = 0 'n'importe quel changement va etre traite comme une creation

                    'Maintenant, couts totaux
                    If TableauActivites.ActiveRow IsNot Nothing Then

                        ' The totals are rebuilt the same way as in coutRowUpdate, now without the
                        ' deleted row. If no material or labour row remains, those cells stay at
                        ' zero.
                        Dim ttlDivers As Double = 0.0

                        TableauActivites.ActiveRow.Cells("qteMat").Value = 0 : TableauActivites.ActiveRow.Cells("unitesMat").Value = "" : TableauActivites.ActiveRow.Cells("coutUniMat").Value = 0 : TableauActivites.ActiveRow.Cells("Matériel").Value = 0
                        TableauActivites.ActiveRow.Cells("qteMD").Value = 0 : TableauActivites.ActiveRow.Cells("unitesMD").Value = "" : TableauActivites.ActiveRow.Cells("coutUniMD").Value = 0 : TableauActivites.ActiveRow.Cells("Main d'oeuvre").Value = 0
                        ttlDivers = 0

                        For i = 0 To DataCouts.Rows.Count - 1

                            If DataCouts.Rows(i).GetCellValue("Type") IsNot DBNull.Value Then

                                If DataCouts.Rows(i).GetCellValue("Type") = "Matériel" Then
                                    If DataCouts.Rows(i).GetCellValue("Quantité") IsNot DBNull.Value Then
                                        TableauActivites.ActiveRow.Cells("qteMat").Value = DataCouts.Rows(i).GetCellValue("Quantité")
                                    End If
                                    If DataCouts.Rows(i).GetCellValue("Unités") IsNot DBNull.Value Then
                                        TableauActivites.ActiveRow.Cells("unitesMat").Value = ConversionUnites.Abbreviation(CStr(DataCouts.Rows(i).GetCellValue("Unités")))
                                    End If
                                    If DataCouts.Rows(i).GetCellValue("Coût unitaire") IsNot DBNull.Value Then
                                        TableauActivites.ActiveRow.Cells("coutUniMat").Value = DataCouts.Rows(i).GetCellValue("Coût unitaire")
                                    End If
                                    If DataCouts.Rows(i).GetCellValue("Total") IsNot DBNull.Value Then
                                        TableauActivites.ActiveRow.Cells("Matériel").Value = DataCouts.Rows(i).GetCellValue("Total")
                                    End If

                                ElseIf DataCouts.Rows(i).GetCellValue("Type") = "Main d'oeuvre" Then
                                    If (DataCouts.Rows(i).GetCellValue("Quantité") IsNot DBNull.Value) And (TableauActivites.ActiveRow IsNot Nothing) Then
                                        TableauActivites.ActiveRow.Cells("qteMD").Value = DataCouts.Rows(i).GetCellValue("Quantité")
                                    End If
                                    If (DataCouts.Rows(i).GetCellValue("Unités") IsNot DBNull.Value) And (TableauActivites.ActiveRow IsNot Nothing) Then
                                        TableauActivites.ActiveRow.Cells("unitesMD").Value = ConversionUnites.Abbreviation(CStr(DataCouts.Rows(i).GetCellValue("Unités")))
                                    End If
                                    If (DataCouts.Rows(i).GetCellValue("Coût unitaire") IsNot DBNull.Value) And (TableauActivites.ActiveRow IsNot Nothing) Then
                                        TableauActivites.ActiveRow.Cells("coutUniMD").Value = DataCouts.Rows(i).GetCellValue("Coût unitaire")
                                    End If
                                    If (DataCouts.Rows(i).GetCellValue("Total") IsNot DBNull.Value) And (TableauActivites.ActiveRow IsNot Nothing) Then
                                        TableauActivites.ActiveRow.Cells("Main d'oeuvre").Value = DataCouts.Rows(i).GetCellValue("Total")
                                    End If

                                Else
                                    If DataCouts.Rows(i).GetCellValue("Total") IsNot DBNull.Value Then
                                        ttlDivers += DataCouts.Rows(i).GetCellValue("Total")
                                    End If
                                End If

                            End If

                        Next

                        'Mise a jour
                        TableauActivites.ActiveRow.Cells("Divers").Value = CDbl(ttlDivers)

                        ' The total again sums Divers, labour and material, e.g. with only a 40
                        ' Divers row left it becomes 40 + 0 + 0 = 40.
                        TableauActivites.ActiveRow.Cells("Total").Value = CDbl(ttlDivers) + TableauActivites.ActiveRow.Cells("Main d'oeuvre").Value + TableauActivites.ActiveRow.Cells("Matériel").Value

                    End If

                    ' Run after the activity cells are rebuilt so they read the reduced figures.
                    AjusteTotalCoutsActivite()
                    AjusteTotalActivites()

                End If

            End If 'ligne non vide

            ' Commits the first remaining row whenever the outer conditions held, even if the
            ' dialog was declined.
            If (TableauCouts.Rows.Count > 0) Then
                If TableauCouts.Rows(0).DataChanged Then TableauCouts.Rows(0).Update()
            End If

        End If

    End Sub

#End Region

End Class
