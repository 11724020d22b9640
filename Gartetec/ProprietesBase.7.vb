' Recomputes activity and cost quantities for the current room from its measurements or from a
' formula result, then writes them back to the grids and to the room's activity list.
' ajusterQuantite works on the single selected activity, reading values from the form's controls
' and updating TableauActivites and TableauCouts directly. ajusterQuantitePiece instead loops over
' every activitySimple of the active node, evaluates formulas through UltraCalcManager1, refreshes
' material, labour and other totals, and rebuilds the grid from that list through facade.
' ANCIENajusterQuantitePiece does similar work on the DataActivites rows, fetching each activity's
' costs into DataCoutsTemp through facade.
Imports Infragistics.Win.UltraWinGrid
Imports System.Runtime.InteropServices
Imports Infragistics.Win
Imports System.Globalization

Partial Public Class ProprietesBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Updates only the first selected activity row. TempsQuantite and the row's TempsQuantite cell
    ''' get the same number, and both are marked automatic.
    ''' </summary>
    Public Sub ajusterQuantite()

        ' With nothing selected the method does nothing, because every later step writes to
        ' Selected.Rows(0).
        If TableauActivites.Selected.Rows.Count > 0 Then

            Dim totalSurf As Double
            ' A non-empty formula takes priority over the measured surfaces: its result stored in
            ' ResultatFormuleText.Tag is converted from FormuleUnites into the activity's time
            ' units.
            If FormuleText.Text <> "" Then
                totalSurf = 0
                ' The converters are tried in the order surface, length, volume, weight. A zero
                ' result is taken to mean the unit pair did not match, so the next converter is
                ' tried. A true zero quantity therefore passes through all four and stays zero.
                totalSurf = convertitSurf(ResultatFormuleText.Tag, FormuleUnites.Text, TempsUnites2.Text)
                If totalSurf = 0 Then
                    totalSurf = convertitLong(ResultatFormuleText.Tag, FormuleUnites.Text, TempsUnites2.Text)
                End If
                If totalSurf = 0 Then
                    totalSurf = convertitVol(ResultatFormuleText.Tag, FormuleUnites.Text, TempsUnites2.Text)
                End If
                If totalSurf = 0 Then
                    totalSurf = convertitPoids(ResultatFormuleText.Tag, FormuleUnites.Text, TempsUnites2.Text)
                End If

                TempsQuantite.Tag = totalSurf
                TempsQuantite.Text = totalSurf.ToString("N2")
                TempsQuantite.Appearance.ForeColor = Color.Black
                TableauActivites.Selected.Rows(0).Cells("TempsQuantiteAuto").Value = True
                TableauActivites.Selected.Rows(0).Cells("TempsQuantite").Value = totalSurf

                ' calculeNbHeures runs before TempsNbHeures.Tag is read, and that tag is then used
                ' both for the activity row and for every cost row whose unit is "Heures".
                calculeNbHeures()
                TableauActivites.Selected.Rows(0).Cells("TempsNbHeures").Value = TempsNbHeures.Tag
                ' Each cost row is converted separately into its own unit. Hour-based rows skip
                ' conversion and take the activity's hour count.
                For Each row As UltraGridRow In TableauCouts.Rows
                    If row.Cells("Unités").Value = "Heures" Then
                        totalSurf = TempsNbHeures.Tag
                    Else
                        totalSurf = convertitSurf(ResultatFormuleText.Tag, FormuleUnites.Text, row.Cells("Unités").Value)
                        If totalSurf = 0 Then
                            totalSurf = convertitLong(ResultatFormuleText.Tag, FormuleUnites.Text, row.Cells("Unités").Value)
                        End If
                        If totalSurf = 0 Then
                            totalSurf = convertitVol(ResultatFormuleText.Tag, FormuleUnites.Text, row.Cells("Unités").Value)
                        End If
                        If totalSurf = 0 Then
                            totalSurf = convertitPoids(ResultatFormuleText.Tag, FormuleUnites.Text, row.Cells("Unités").Value)
                        End If
                    End If
                    ' Rows in "Unité(s)" or "Alloc." are overwritten only when a nonzero quantity
                    ' was found, so a manual count in those units survives an unmatched
                    ' conversion. Rows in any other unit are always overwritten, even with zero.
                    If (row.Cells("Unités").Value <> "Unité(s)" And row.Cells("Unités").Value <> "Alloc.") Or totalSurf <> 0 Then
                        row.Cells("Quantité").Value = totalSurf
                        row.Cells("QuantiteAuto").Value = True
                        row.Cells("Quantité").Appearance.ForeColor = Color.Black
                        ' coutRowUpdate is called for each changed row after its quantity is set,
                        ' so that row is handled with the new value in place.
                        Me.coutRowUpdate(row)
                    End If

                Next
            Else
                ' Without a formula, floor, ceiling and wall areas add into one surface sum, and
                ' the perimeter feeds a separate length sum. For example, PlancherVal 20 with a
                ' tag of 1 plus PlafondVal 20 with a tag of 0.5 gives a surface of 30.
                Dim totalSurfPlancher As Double
                Dim totalSurfLong As Double

                totalSurfPlancher = 0
                totalSurfLong = 0
                If CheckPlancher.Checked Then
                    totalSurfPlancher = totalSurfPlancher + fenetrePrin.PlancherVal * PourcentPlancherText.Tag
                End If
                If CheckPlafond.Checked Then
                    totalSurfPlancher = totalSurfPlancher + fenetrePrin.PlafondVal * PourcentPlafondText.Tag
                End If


                If CheckMurs.Checked Then
                    totalSurfPlancher = totalSurfPlancher + fenetrePrin.MursVal * PourcentMursText.Tag
                End If
                If CheckPerimetre.Checked Then
                    totalSurfLong = totalSurfLong + fenetrePrin.PerimetreVal * PourcentPerimetreText.Tag
                End If


                ' The surface sum is tried first. The length sum is used only if converting the
                ' surface into the target unit gives zero, such as when the activity is measured
                ' in a length unit.
                totalSurf = convertitSurf(totalSurfPlancher, UNITESSURFACETXT, TempsUnites2.Text)
                If totalSurf = 0 Then
                    totalSurf = convertitLong(totalSurfLong, UNITESLONGTXT, TempsUnites2.Text)
                End If

                TempsQuantite.Tag = totalSurf
                TempsQuantite.Text = totalSurf.ToString("N2")
                TempsQuantite.Appearance.ForeColor = Color.Black
                TableauActivites.Selected.Rows(0).Cells("TempsQuantiteAuto").Value = True
                TableauActivites.Selected.Rows(0).Cells("TempsQuantite").Value = totalSurf

                calculeNbHeures()
                TableauActivites.Selected.Rows(0).Cells("TempsNbHeures").Value = TempsNbHeures.Tag
                For Each row As UltraGridRow In TableauCouts.Rows
                    If row.Cells("Unités").Value = "Heures" Then
                        totalSurf = TempsNbHeures.Tag
                    Else
                        ' Same surface-then-length fallback as above, applied to each cost row's
                        ' own unit. Volume and weight are not tried on this branch.
                        totalSurf = convertitSurf(totalSurfPlancher, UNITESSURFACETXT, row.Cells("Unités").Value)
                        If totalSurf = 0 Then
                            totalSurf = convertitLong(totalSurfLong, UNITESLONGTXT, row.Cells("Unités").Value)
                        End If
                    End If
                    If (row.Cells("Unités").Value <> "Unité(s)" And row.Cells("Unités").Value <> "Alloc.") Or totalSurf <> 0 Then
                        row.Cells("Quantité").Value = totalSurf
                        row.Cells("QuantiteAuto").Value = True
                        row.Cells("Quantité").Appearance.ForeColor = Color.Black
                        Me.coutRowUpdate(row)
                    End If

                Next

            End If
        End If
    End Sub

    ''' <summary>
    ''' Recalculates every activity of the active room node, not just the selected row. With
    ''' saverListeAvant set to False, the grid is not copied back into the node's list first, so the
    ''' caller must make sure that list already holds the current edits.
    ''' </summary>
    Public Sub ajusterQuantitePiece(Optional ByVal saverListeAvant As Boolean = True)
        Dim rowId As Integer
        If Not fenetrePrin.Pieces.ActiveNode Is Nothing Then
            ' The exact type check means named references are rebuilt only for ProprietesPiece
            ' itself, not for forms derived from it. For other form types, formulas are evaluated
            ' against whatever references UltraCalcManager1 already holds.
            If Me.GetType Is GetType(ProprietesPiece) Then
                ' Clearing first keeps each name present once, holding the current measurements,
                ' when the method runs repeatedly.
                UltraCalcManager1.NamedReferences.Clear()

                ' A NumberFormatInfo made by its default constructor uses invariant settings, so
                ' decimals are written with a period whatever the user's culture, in the form the
                ' calculation engine reads.
                Dim nfi As New NumberFormatInfo()

                ' ajout des références
                'Perimetre
                Dim calcRef As New Infragistics.Win.UltraWinCalcManager.NamedReference("_Périmètre", Convert.ToString(fenetrePrin.PerimetreVal, nfi), "Division en cours", -1)
                Me.UltraCalcManager1.NamedReferences.Add(calcRef)

                'Plafond
                calcRef = New Infragistics.Win.UltraWinCalcManager.NamedReference("_Surface plafond", Convert.ToString(fenetrePrin.PlafondVal, nfi), "Division en cours", -1)
                Me.UltraCalcManager1.NamedReferences.Add(calcRef)

                'Murs
                calcRef = New Infragistics.Win.UltraWinCalcManager.NamedReference("_Surface murs", Convert.ToString(fenetrePrin.MursVal, nfi), "Division en cours", -1)
                Me.UltraCalcManager1.NamedReferences.Add(calcRef)

                'Plancher
                calcRef = New Infragistics.Win.UltraWinCalcManager.NamedReference("_Surface plancher", Convert.ToString(fenetrePrin.PlancherVal, nfi), "Division en cours", -1)
                Me.UltraCalcManager1.NamedReferences.Add(calcRef)

                'Longueur des murs intérieurs
                calcRef = New Infragistics.Win.UltraWinCalcManager.NamedReference("_Longueur des murs int.", Convert.ToString(fenetrePrin.mursIntVal, nfi), "Division en cours", -1)
                Me.UltraCalcManager1.NamedReferences.Add(calcRef)

                'Longueur des murs isolés
                calcRef = New Infragistics.Win.UltraWinCalcManager.NamedReference("_Longueur des murs isolés", Convert.ToString(fenetrePrin.mursIsolVal, nfi), "Division en cours", -1)
                Me.UltraCalcManager1.NamedReferences.Add(calcRef)

                'Longueur des murs insono.
                calcRef = New Infragistics.Win.UltraWinCalcManager.NamedReference("_Longueur des murs insono.", Convert.ToString(fenetrePrin.mursInsonoVal, nfi), "Division en cours", -1)
                Me.UltraCalcManager1.NamedReferences.Add(calcRef)

                'Hauteur
                calcRef = New Infragistics.Win.UltraWinCalcManager.NamedReference("_Hauteur", Convert.ToString(fenetrePrin.hauteurVal, nfi), "Division en cours", -1)
                Me.UltraCalcManager1.NamedReferences.Add(calcRef)
                'Volume
                calcRef = New Infragistics.Win.UltraWinCalcManager.NamedReference("_Volume", Convert.ToString(fenetrePrin.hauteurVal * fenetrePrin.PlancherVal, nfi), "Division en cours", -1)
                ' The volume reference is derived as height times floor surface, for example 2.5 ×
                ' 20 = 50.
                Me.UltraCalcManager1.NamedReferences.Add(calcRef)

            End If
            ' The active row index is saved so the same row can be reselected after the grid is
            ' rebuilt from the list at the end.
            rowId = 0
            If Not Me.TableauActivites.ActiveRow Is Nothing Then
                rowId = Me.TableauActivites.ActiveRow.Index
            End If

            ' Marking the node dirty and enabling the "Enregistrer" tool tells the main window
            ' there are unsaved changes. ProprietesFCalcul forms skip the dirty flag but still
            ' enable the tool.
            If Me.GetType IsNot GetType(ProprietesFCalcul) Then
                DirectCast(fenetrePrin.Pieces.ActiveNode.Tag, Node).dirty = True
            End If
            fenetrePrin.UltraToolbarsManager1.Tools("Enregistrer").SharedProps.Enabled = True

            VarGlob.pb.Message.Text = "Calcul des quantités pour toute la pièce"
            VarGlob.pb.UltraProgressBar1.Value = 0

            ' DoEvents lets the progress message and bar repaint before the long loop starts.
            Application.DoEvents()
            If saverListeAvant Then
                ' The grid content is pushed into the node's Activites first, so the loop below
                ' works on the user's latest edits rather than on stale values.
                facade.setListeActivites(DirectCast(fenetrePrin.Pieces.ActiveNode.Tag, Node).Activites, TableauActivites)
            End If
            VarGlob.pb.UltraProgressBar1.Value = 5
            ' relève des quantités pour tous les articles
            For Each act As activiteSimple In DirectCast(fenetrePrin.Pieces.ActiveNode.Tag, Node).Activites
                Dim totalSurf As Double
                Dim totalSurfPlancher As Double
                Dim totalSurfLong As Double
                Dim progressValue As Integer

                totalSurfPlancher = 0
                totalSurfLong = 0
                progressValue = VarGlob.pb.UltraProgressBar1.Value
                ' Each activity advances the bar by 100 divided by the activity count, starting
                ' from 5. With four activities the steps are 30, 55, 80 and then 105, which is
                ' clamped to 98. The Double sum is rounded when stored in the Integer.
                progressValue = progressValue + (100 / (DirectCast(fenetrePrin.Pieces.ActiveNode.Tag, Node).Activites.Count))
                If progressValue > 100 Then
                    progressValue = 98
                End If
                VarGlob.pb.UltraProgressBar1.Value = progressValue

                ' The same flags and percentages as the form's check boxes, but read from each
                ' stored activity, so every activity uses its own choices.
                If act.plancher Then
                    totalSurfPlancher = totalSurfPlancher + fenetrePrin.PlancherVal * act.pourcentPlancher
                End If
                If act.plafond Then
                    totalSurfPlancher = totalSurfPlancher + fenetrePrin.PlafondVal * act.pourcentPlafond
                End If


                If act.murs Then
                    totalSurfPlancher = totalSurfPlancher + fenetrePrin.MursVal * act.pourcentMurs
                End If
                If act.perimetre Then
                    totalSurfLong = totalSurfLong + fenetrePrin.PerimetreVal * act.pourcentPerimetre
                End If

                ' Formulas are evaluated by the calc manager against the named references above.
                ' An evaluation error stores zero as the formula result instead of stopping the
                ' loop.
                If act.formule <> "" Then
                    Dim ucv As CalcEngine.UltraCalcValue
                    ucv = UltraCalcManager1.Calculate(act.formule)
                    If ucv.IsError Then
                        act.formuleResultat = 0
                    Else
                        act.formuleResultat = CDbl(ucv.Value)
                    End If
                    ' dim conversions
                    totalSurf = convertitSurf(act.formuleResultat, act.formuleUnites, act.tempsUnites)
                    If totalSurf = 0 Then
                        totalSurf = convertitLong(act.formuleResultat, act.formuleUnites, act.tempsUnites)
                    End If
                    If totalSurf = 0 Then
                        totalSurf = convertitVol(act.formuleResultat, act.formuleUnites, act.tempsUnites)
                    End If
                    If totalSurf = 0 Then
                        totalSurf = convertitPoids(act.formuleResultat, act.formuleUnites, act.tempsUnites)
                    End If
                Else
                    totalSurf = convertitSurf(totalSurfPlancher, UNITESSURFACETXT, act.tempsUnites)
                    If totalSurf = 0 Then
                        totalSurf = convertitLong(totalSurfLong, UNITESLONGTXT, act.tempsUnites)
                    End If
                End If

                ' Only activities with automatic quantities are overwritten. Hours are the
                ' per-unit rate times the quantity, for example 0.25 per unit × 30 = 7.5 hours.
                If act.tempsQuantiteAuto Then
                    act.tempsQuantite = totalSurf
                    act.tempsNbHeures = act.tempsNbHeuresParUni * totalSurf
                End If

                For Each coutsActivite As StructCouts In act.dataCouts
                    ' Costs with a manual quantity keep their quantity and total. Their type is
                    ' still read below, so their values still flow into the activity's per-type
                    ' summary.
                    If coutsActivite.quantiteAuto Then

                        ' The cost follows the same source as the activity: the formula result
                        ' with all four converters, or else the measured surface and length sums.
                        ' "Heures" costs take the hours just computed.
                        If act.formule <> "" Then
                            If coutsActivite.unites = "Heures" Then
                                totalSurf = act.tempsNbHeures
                            Else

                                totalSurf = convertitSurf(act.formuleResultat, act.formuleUnites, coutsActivite.unites)
                                If totalSurf = 0 Then
                                    totalSurf = convertitLong(act.formuleResultat, act.formuleUnites, coutsActivite.unites)
                                End If
                                If totalSurf = 0 Then
                                    totalSurf = convertitVol(act.formuleResultat, act.formuleUnites, coutsActivite.unites)
                                End If
                                If totalSurf = 0 Then
                                    totalSurf = convertitPoids(act.formuleResultat, act.formuleUnites, coutsActivite.unites)
                                End If
                            End If
                        Else

                            If coutsActivite.unites = "Heures" Then
                                totalSurf = act.tempsNbHeures
                            Else
                                totalSurf = convertitSurf(totalSurfPlancher, UNITESSURFACETXT, coutsActivite.unites)
                                If totalSurf = 0 Then
                                    totalSurf = convertitLong(totalSurfLong, UNITESLONGTXT, coutsActivite.unites)
                                End If
                            End If
                        End If
                        coutsActivite.quantite = totalSurf
                        ' The total is quantity times unit cost, for example 30 × 4.50 = 135.
                        coutsActivite.totalCout = coutsActivite.quantite * coutsActivite.coutUnitaire

                    End If

                    ' Costs of type "Matériel" fill the material summary fields, and "Main
                    ' d'oeuvre" costs fill the labour fields. Any other type sets only
                    ' totalDivers. When several costs share a type, the later one replaces the
                    ' earlier values rather than adding to them.
                    If coutsActivite.typeCout IsNot Nothing Then
                        If coutsActivite.typeCout = "Matériel" Then
                            act.qteMat = coutsActivite.quantite
                            If coutsActivite.unites IsNot Nothing Then
                                act.unitesMat = ConversionUnites.Abbreviation(coutsActivite.unites)
                            End If
                            act.coutUniMat = coutsActivite.coutUnitaire
                            act.totalMateriel = coutsActivite.totalCout
                        Else
                            If coutsActivite.typeCout = "Main d'oeuvre" Then
                                act.qteMD = coutsActivite.quantite
                                If coutsActivite.unites IsNot DBNull.Value Then
                                    act.unitesMD = ConversionUnites.Abbreviation(coutsActivite.unites)
                                End If
                                act.coutUniMD = coutsActivite.coutUnitaire
                                act.totalMainDOeuvre = coutsActivite.totalCout
                            Else
                                act.totalDivers = coutsActivite.totalCout
                            End If

                        End If
                    End If

                Next
                ' The activity total is the sum of the three per-type totals, including values
                ' kept from earlier runs when no cost of that type was seen this time.
                act.totalTotal = act.totalMateriel + act.totalMainDOeuvre + act.totalDivers

            Next
            ' The data source is reloaded from the updated list, so the grid shows the new
            ' quantities before totals and separator styling are reapplied.
            facade.getListeActivites(DataActivites, DirectCast(fenetrePrin.Pieces.ActiveNode.Tag, Node).Activites)
            AjusteTotalActivites()
            Dim newRow As UltraGridRow
            ' Rows flagged as separators have their special appearance reapplied after the reload.
            For row As Integer = 0 To TableauActivites.Rows.Count - 1
                If TableauActivites.Rows(row).Cells("Separateur").Value Then
                    ' si sous-pièce
                    newRow = TableauActivites.Rows(row)
                    Me.changerApparenceSeparateur(newRow)

                End If
            Next
            ' Each pass deselects the first selected row. Because deselecting shrinks the
            ' collection, index 0 reaches the next selected row, and the count taken at loop start
            ' covers them all.
            For i As Integer = 0 To TableauActivites.Selected.Rows.Count - 1 Step 1
                TableauActivites.Selected.Rows(0).Selected = False
            Next

            ' The saved row is restored only if it still exists, since the reload may have
            ' produced fewer rows.
            If TableauActivites.Rows.Count > rowId Then
                TableauActivites.Rows(rowId).Selected = True
                TableauActivites.Rows(rowId).Activate()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Works directly on DataActivites rows instead of on the node's activity list. It does nothing
    ''' when there are no rows.
    ''' </summary>
    Public Sub ANCIENajusterQuantitePiece()

        If DataActivites.Rows.Count > 0 Then
            Dim totalSurf As Double
            Dim totalSurfPlancher As Double
            Dim totalSurfLong As Double

            VarGlob.pb.Message.Text = "Calcul des quantités pour toute la pièce"
            VarGlob.pb.UltraProgressBar1.Value = 0
            VarGlob.pb.Show()
            Application.DoEvents()
            ' relève des quantités pour tous les articles
            For Each row As Infragistics.Win.UltraWinDataSource.UltraDataRow In DataActivites.Rows
                Dim progressValue As Integer
                progressValue = VarGlob.pb.UltraProgressBar1.Value
                progressValue = progressValue + 100 / DataActivites.Rows.Count
                If progressValue > 100 Then
                    progressValue = 98
                End If
                VarGlob.pb.UltraProgressBar1.Value = progressValue
                ' The facade is pointed at the current activity number before getActiviteCourante
                ' fills DataCoutsTemp with that activity's cost rows, so these two calls must stay
                ' in this order.
                facade.setNoActiviteCourante(row.GetCellValue("NoActivite"))

                facade.getActiviteCourante(DataCoutsTemp)
                totalSurfPlancher = 0
                totalSurfLong = 0
                If row.GetCellValue("Plancher") Then
                    totalSurfPlancher = totalSurfPlancher + fenetrePrin.PlancherVal * row.GetCellValue("PourcentPlancher")
                End If
                If row.GetCellValue("Plafond") Then
                    totalSurfPlancher = totalSurfPlancher + fenetrePrin.PlafondVal * row.GetCellValue("PourcentPlafond")
                End If
                If row.GetCellValue("Murs") Then
                    totalSurfPlancher = totalSurfPlancher + fenetrePrin.MursVal * row.GetCellValue("PourcentMurs")
                End If
                If row.GetCellValue("Perimetre") Then
                    totalSurfLong = totalSurfLong + fenetrePrin.PerimetreVal * row.GetCellValue("PourcentPerimetre")
                End If


                totalSurf = convertitSurf(totalSurfPlancher, UNITESSURFACETXT, row.GetCellValue("TempsUnites"))
                If totalSurf = 0 Then
                    totalSurf = convertitLong(totalSurfLong, UNITESLONGTXT, row.GetCellValue("TempsUnites"))
                End If
                If row.GetCellValue("TempsQuantiteAuto") Then
                    row.SetCellValue("TempsQuantite", totalSurf)
                    row.SetCellValue("TempsNbHeures", row.GetCellValue("TempsNbHeuresParUni") * totalSurf)
                End If
                For Each rowCouts As Infragistics.Win.UltraWinDataSource.UltraDataRow In DataCoutsTemp.Rows
                    If rowCouts.GetCellValue("QuantiteAuto") Then
                        ' A zero hour count also falls through to the surface and length
                        ' converters below, not only non-hour units.
                        If rowCouts.GetCellValue("Unités") = "Heures" Then
                            totalSurf = row.GetCellValue("TempsNbHeures")
                        Else
                            totalSurf = 0
                        End If
                        If totalSurf = 0 Then
                            totalSurf = convertitSurf(totalSurfPlancher, UNITESSURFACETXT, rowCouts.GetCellValue("Unités"))
                        End If
                        If totalSurf = 0 Then
                            totalSurf = convertitLong(totalSurfLong, UNITESLONGTXT, rowCouts.GetCellValue("Unités"))
                        End If
                        rowCouts.SetCellValue("Quantité", totalSurf)
                        rowCouts.SetCellValue("Total", rowCouts.GetCellValue("Quantité") * rowCouts.GetCellValue("Coût unitaire"))
                    End If

                    ' Only non-null cell values are copied into the activity row's summary
                    ' columns, so a null cost field leaves the previous value in place.
                    If rowCouts.GetCellValue("Type") IsNot DBNull.Value Then
                        If rowCouts.GetCellValue("Type") = "Matériel" Then
                            If rowCouts.GetCellValue("Quantité") IsNot DBNull.Value Then
                                row.SetCellValue("qteMat", rowCouts.GetCellValue("Quantité"))
                            End If
                            If rowCouts.GetCellValue("Unités") IsNot DBNull.Value Then
                                row.SetCellValue("unitesMat", ConversionUnites.Abbreviation(rowCouts.GetCellValue("Unités")))
                            End If
                            If rowCouts.GetCellValue("Coût unitaire") IsNot DBNull.Value Then
                                row.SetCellValue("coutUniMat", rowCouts.GetCellValue("Coût unitaire"))
                            End If
                            If rowCouts.GetCellValue("Total") IsNot DBNull.Value Then
                                row.SetCellValue("Matériel", rowCouts.GetCellValue("Total"))
                            End If
                        Else
                            If rowCouts.GetCellValue("Type") = "Main d'oeuvre" Then
                                If rowCouts.GetCellValue("Quantité") IsNot DBNull.Value Then
                                    row.SetCellValue("qteMD", rowCouts.GetCellValue("Quantité"))
                                End If
                                If rowCouts.GetCellValue("Unités") IsNot DBNull.Value Then
                                    row.SetCellValue("unitesMD", ConversionUnites.Abbreviation(rowCouts.GetCellValue("Unités")))
                                End If
                                If rowCouts.GetCellValue("Coût unitaire") IsNot DBNull.Value Then
                                    row.SetCellValue("coutUniMD", rowCouts.GetCellValue("Coût unitaire"))
                                End If
                                If rowCouts.GetCellValue("Total") IsNot DBNull.Value Then
                                    row.SetCellValue("Main d'oeuvre", rowCouts.GetCellValue("Total"))
                                End If
                            Else
                                If rowCouts.GetCellValue("Total") IsNot DBNull.Value Then
                                    row.SetCellValue("Divers", rowCouts.GetCellValue("Total"))
                                End If
                            End If
                        End If
                    End If
                Next

                ' The row total adds the material, labour and other columns.
                row.SetCellValue("Total", row.GetCellValue("Matériel") + row.GetCellValue("Main d'oeuvre") + row.GetCellValue("Divers"))

            Next
            AjusteTotalActivites()
            ' The selection-change handler is called directly with no sender or arguments after
            ' the recalculation.
            TableauActivites_AfterSelectChange(Nothing, Nothing)
            VarGlob.pb.Hide()
        End If
    End Sub

    ''' <summary>
    ''' The grid is saved into the node's activity list before the import dialog opens, so the
    ''' dialog works with current data through the shared facade.
    ''' </summary>
    Protected Sub TransferButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TransferButton.Click
        facade.setListeActivites(DirectCast(fenetrePrin.Pieces.ActiveNode.Tag, Node).Activites, TableauActivites)
        Dim importerForm As New ImporterActivites With {.fenetrePrin = fenetrePrin, .facade = facade, .fenetreProprietes = Me}
        importerForm.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
        ' explicitly here.
        importerForm.Dispose()
    End Sub

End Class
