' Keeps a room's measured totals (floor, ceiling, walls, perimeter, volume) in step with the
' dimension rows, the manual adjustment boxes and the active room node in the Pieces tree.
' calculeResultats rebuilds the totals from the Dimensions rows and then adds each adjustment held
' in a box's Tag. The plus/minus handlers instead shift one total by the change in its Tag, copy
' all totals onto the active Node and call updateResultatsEtAju to redraw. Pieces_BeforeActivate
' passes the outgoing room's activities, and on MainFCalcul its variables and images, to the
' facade before another node becomes active.
Partial Public Class MainBase
    Inherits System.Windows.Forms.Form


#Region "Ajustements"

    Friend Sub MoinsAjuPlafond_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoinsAjuPlafond.Click
        MoinsAjuPlafond.Focus()
        ' Tag holds the numeric adjustment and Text only shows it, so the value is read from Tag
        ' before the validation call can change it.
        Dim valPrec As Double = aju_surfacePlafond.Tag
        ' Minus only acts while the ceiling adjustment is positive; at zero or below the click
        ' does nothing.
        If aju_surfacePlafond.Tag > 0 Then
            ValideEntree.ValideAjustementBouton(aju_surfacePlafond, aju_surfacePlafond.Tag, Me.MoinsAjuPlafond, Me.PlusAjuPlafond, UNITESSURFACE)
            ' Only the difference is applied, keeping PlafondVal equal to what calculeResultats
            ' would give: if Tag went from 3 to 0, PlafondVal drops by 3.
            PlafondVal += -valPrec + aju_surfacePlafond.Tag
            If Not Pieces.ActiveNode Is Nothing Then
                ' All five totals are written, not only the changed one, so the Node always holds
                ' a full snapshot matching the form.
                CType(Pieces.ActiveNode.Tag, Node).AjustementPlafond = aju_surfacePlafond.Tag
                CType(Pieces.ActiveNode.Tag, Node).SurfacePlancher = PlancherVal
                CType(Pieces.ActiveNode.Tag, Node).SurfacePlafond = PlafondVal
                CType(Pieces.ActiveNode.Tag, Node).SurfaceMurs = MursVal
                CType(Pieces.ActiveNode.Tag, Node).Perimetre = PerimetreVal
                CType(Pieces.ActiveNode.Tag, Node).Volume = VolumeVal
            End If
            updateResultatsEtAju()
            ' Runs after the display refresh, so the property window sees the already-updated
            ' totals.
            Me.fenetreProprietesPiece.ajusterQuantitePiece(True)
        End If
    End Sub

    Friend Sub PlusAjuMurs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusAjuMurs.Click
        Dim valPrec As Double = aju_surfaceMurs.Tag
        ' Plus only acts while the wall adjustment is negative; at zero or above the click does
        ' nothing.
        If aju_surfaceMurs.Tag < 0 Then
            ValideEntree.ValideAjustementBouton(aju_surfaceMurs, aju_surfaceMurs.Tag, Me.MoinsAjuMurs, Me.PlusAjuMurs, UNITESSURFACE)
            ' Same delta rule as the ceiling handler, applied to the wall surface.
            MursVal += -valPrec + aju_surfaceMurs.Tag
            If Not Pieces.ActiveNode Is Nothing Then
                CType(Pieces.ActiveNode.Tag, Node).AjustementMurs = aju_surfaceMurs.Tag
                CType(Pieces.ActiveNode.Tag, Node).SurfacePlancher = PlancherVal
                CType(Pieces.ActiveNode.Tag, Node).SurfacePlafond = PlafondVal
                CType(Pieces.ActiveNode.Tag, Node).SurfaceMurs = MursVal
                CType(Pieces.ActiveNode.Tag, Node).Perimetre = PerimetreVal
                CType(Pieces.ActiveNode.Tag, Node).Volume = VolumeVal
            End If
            updateResultatsEtAju()
            Me.fenetreProprietesPiece.ajusterQuantitePiece(True)
        End If
    End Sub

    Friend Sub MoinsAjuMurs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoinsAjuMurs.Click
        MoinsAjuMurs.Focus()
        Dim valPrec As Double = aju_surfaceMurs.Tag
        ' Mirror of PlusAjuMurs_Click: acts only while the wall adjustment is positive.
        If aju_surfaceMurs.Tag > 0 Then
            ValideEntree.ValideAjustementBouton(aju_surfaceMurs, aju_surfaceMurs.Tag, Me.MoinsAjuMurs, Me.PlusAjuMurs, UNITESSURFACE)
            MursVal += -valPrec + aju_surfaceMurs.Tag
            If Not Pieces.ActiveNode Is Nothing Then
                CType(Pieces.ActiveNode.Tag, Node).AjustementMurs = aju_surfaceMurs.Tag
                CType(Pieces.ActiveNode.Tag, Node).SurfacePlancher = PlancherVal
                CType(Pieces.ActiveNode.Tag, Node).SurfacePlafond = PlafondVal
                CType(Pieces.ActiveNode.Tag, Node).SurfaceMurs = MursVal
                CType(Pieces.ActiveNode.Tag, Node).Perimetre = PerimetreVal
                CType(Pieces.ActiveNode.Tag, Node).Volume = VolumeVal
            End If
            updateResultatsEtAju()
            Me.fenetreProprietesPiece.ajusterQuantitePiece(True)
        End If
    End Sub


    Friend Sub PlusAjuPerimetre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusAjuPerimetre.Click
        Dim valPrec As Double = aju_perimetre.Tag
        ' Perimeter adjustments are validated with the length unit rather than the surface unit.
        If aju_perimetre.Tag < 0 Then
            ValideEntree.ValideAjustementBouton(aju_perimetre, aju_perimetre.Tag, Me.MoinsAjuPerimetre, Me.PlusAjuPerimetre, UNITESLONG)
            ' Delta rule again: PerimetreVal moves by exactly the change in the perimeter
            ' adjustment.
            Me.PerimetreVal += -valPrec + aju_perimetre.Tag
            If Not Pieces.ActiveNode Is Nothing Then
                CType(Pieces.ActiveNode.Tag, Node).AjustementPerimetre = aju_perimetre.Tag
                CType(Pieces.ActiveNode.Tag, Node).SurfacePlancher = PlancherVal
                CType(Pieces.ActiveNode.Tag, Node).SurfacePlafond = PlafondVal
                CType(Pieces.ActiveNode.Tag, Node).SurfaceMurs = MursVal
                CType(Pieces.ActiveNode.Tag, Node).Perimetre = PerimetreVal
                CType(Pieces.ActiveNode.Tag, Node).Volume = VolumeVal
            End If
            updateResultatsEtAju()
            Me.fenetreProprietesPiece.ajusterQuantitePiece(True)
        End If
    End Sub

    Friend Sub MoinsAjuPerimetre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoinsAjuPerimetre.Click
        MoinsAjuPerimetre.Focus()
        Dim valPrec As Double = aju_perimetre.Tag
        If aju_perimetre.Tag > 0 Then
            ValideEntree.ValideAjustementBouton(aju_perimetre, aju_perimetre.Tag, Me.MoinsAjuPerimetre, Me.PlusAjuPerimetre, UNITESLONG)
            Me.PerimetreVal += -valPrec + aju_perimetre.Tag
            If Not Pieces.ActiveNode Is Nothing Then
                CType(Pieces.ActiveNode.Tag, Node).AjustementPerimetre = aju_perimetre.Tag
                CType(Pieces.ActiveNode.Tag, Node).SurfacePlancher = PlancherVal
                CType(Pieces.ActiveNode.Tag, Node).SurfacePlafond = PlafondVal
                CType(Pieces.ActiveNode.Tag, Node).SurfaceMurs = MursVal
                CType(Pieces.ActiveNode.Tag, Node).Perimetre = PerimetreVal
                CType(Pieces.ActiveNode.Tag, Node).Volume = VolumeVal
            End If
            updateResultatsEtAju()
            Me.fenetreProprietesPiece.ajusterQuantitePiece(True)
        End If
    End Sub

    Public Sub calculeResultats()
        ' Every total is rebuilt from zero, so calling this twice gives the same result rather
        ' than doubling.
        PlancherVal = 0
        PlafondVal = 0
        MursVal = 0
        PerimetreVal = 0
        VolumeVal = 0

        For Each q As Infragistics.Win.UltraWinDataSource.UltraDataRow In Dimensions.Rows
            PlancherVal += q.GetCellValue("Longueur") * q.GetCellValue("Largeur")
            PlafondVal += q.GetCellValue("Longueur") * q.GetCellValue("Largeur")
            ' A row with a width is a rectangle; a row with zero or negative width counts as a
            ' single wall of its length.
            If q.GetCellValue("Largeur") > 0 Then
                ' Example: length 4, width 3, height 2.5 gives walls (4+3)*2*2.5 = 35 and
                ' perimeter 14, while floor and ceiling each get 12 and volume 30.
                MursVal += (q.GetCellValue("Longueur") + q.GetCellValue("Largeur")) * 2 * q.GetCellValue("Hauteur")
                PerimetreVal += (q.GetCellValue("Longueur") + q.GetCellValue("Largeur")) * 2
            Else
                ' Example: length 5, height 2.5, width 0 gives walls 12.5, perimeter 5 and, on the
                ' volume line, volume 0.
                MursVal += q.GetCellValue("Longueur") * q.GetCellValue("Hauteur")
                PerimetreVal += q.GetCellValue("Longueur")
            End If
            VolumeVal += q.GetCellValue("Longueur") * q.GetCellValue("Largeur") * q.GetCellValue("Hauteur")
            ' Overwritten on each row, so these keep the last row's values, and stay unchanged
            ' when there are no rows.
            hauteurVal = q.GetCellValue("Hauteur")
            mursIntVal = q.GetCellValue("Murs int.")
        Next

        mursInsonoVal = 0
        mursIsolVal = 0

        'Ajustements
        PlancherVal += aju_surfacePlancher.Tag
        ' Volume has no adjustment; only these four totals take the Tag values.
        PlafondVal += aju_surfacePlafond.Tag
        MursVal += aju_surfaceMurs.Tag
        PerimetreVal += aju_perimetre.Tag


    End Sub

    Public Sub updateResultatsEtAju()
        ' Text is rewritten from Tag so the boxes show the stored adjustments, not whatever was
        ' last typed.
        aju_surfacePlafond.Text = aju_surfacePlafond.Tag
        aju_surfacePlancher.Text = aju_surfacePlancher.Tag
        aju_surfaceMurs.Text = aju_surfaceMurs.Tag
        aju_perimetre.Text = aju_perimetre.Tag
        'Update résultats
        surfacePlafond.Text = PlafondVal.ToString("N2") + UNITESSURFACE
        ' Refresh repaints each label at once instead of waiting for the next paint cycle.
        surfacePlafond.Refresh()
        surfacePlancher.Text = PlancherVal.ToString("N2") + UNITESSURFACE
        surfacePlancher.Refresh()
        surfaceMurs.Text = MursVal.ToString("N2") + UNITESSURFACE
        surfaceMurs.Refresh()
        perimetre.Text = PerimetreVal.ToString("N2") + UNITESLONG
        perimetre.Refresh()
        ValideEntree.ValideAjustement(aju_surfacePlafond, aju_surfacePlafond.Tag, MoinsAjuPlafond, PlusAjuPlafond, UNITESSURFACE)
        ValideEntree.ValideAjustement(aju_surfacePlancher, aju_surfacePlancher.Tag, MoinsAjuPlancher, PlusAjuPlancher, UNITESSURFACE)
        ValideEntree.ValideAjustement(aju_surfaceMurs, aju_surfaceMurs.Tag, MoinsAjuMurs, PlusAjuMurs, UNITESSURFACE)
        ValideEntree.ValideAjustement(aju_perimetre, aju_perimetre.Tag, MoinsAjuPerimetre, PlusAjuPerimetre, UNITESLONG)

        ' The Ajustements tab is drawn in the normal window text colour only when all four
        ' adjustments are zero, and in red as soon as any one is not.
        If Not (aju_surfacePlafond.Tag <> 0 Or aju_surfacePlancher.Tag <> 0 Or aju_surfaceMurs.Tag <> 0 Or aju_perimetre.Tag <> 0) Then
            UltraTabControl1.Tabs("Ajustements").Appearance.ForeColor = SystemColors.WindowText
        Else
            UltraTabControl1.Tabs("Ajustements").Appearance.ForeColor = Color.Red
        End If
    End Sub

    Friend Sub Pieces_BeforeActivate(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinTree.CancelableNodeEventArgs) Handles Pieces.BeforeActivate
        If Not Pieces.ActiveNode Is Nothing Then
            ' Reactivating the node that is already active skips the save.
            If Pieces.ActiveNode.Key <> e.TreeNode.Key Then
                ' Pairs the outgoing node's activity list with the property window's activities
                ' grid through the facade.
                Me.facade.setListeActivites(Me.Pieces.ActiveNode.Tag.Activites, fenetreProprietesPiece.TableauActivites)
                ' An exact type check: a form whose runtime type is another class derived from
                ' MainBase does not pass variables or images.
                If Me.GetType() Is GetType(MainFCalcul) Then
                    Me.facade.setVariables(Me.Pieces.ActiveNode.Tag.Variables, fenetreProprietesPiece.TableauVariables)
                    If fenetreProprietesPiece.imageModifiee Then
                        ' Images go to the facade, keyed by the outgoing node, only when
                        ' imageModifiee is set, together with the three photo check states.
                        Me.facade.modifierImagesW(Pieces.ActiveNode.Key, fenetreProprietesPiece.PhotoPB1.Image, fenetreProprietesPiece.PhotoPB2.Image, fenetreProprietesPiece.PhotoPB3.Image, fenetreProprietesPiece.PhotoCheck1.Checked, fenetreProprietesPiece.PhotoCheck2.Checked, fenetreProprietesPiece.PhotoCheck3.Checked)
                    End If

                End If
            End If
        End If
    End Sub

#End Region

End Class
