' Handles a room-shape form's editors: the adjustment fields for ceiling, floor, wall area and
' perimeter, the dimension fields such as height, and the custom selection field with its
' wall-selection totals. Each numeric editor keeps its value in Tag and shows a formatted copy
' with a unit in Text. An adjustment change moves the running totals PlafondVal, PlancherVal,
' MursVal or PerimetreVal by the difference between the Tag before and after ValideEntree handles
' it, so each total carries the current adjustment once. Leaving an editor first hides the shared
' calculator in VarGlob.calcuGlob and then validates, and a failed dimension or selection check
' cancels the exit. When modeSelection is True, the adjustment buttons and dimension editors do
' nothing.
Imports Microsoft.VisualBasic
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Environment
Imports System.Windows.Forms

Partial Public Class FormePiece
    Inherits System.Windows.Forms.Form

#Region "GestionAjustementDES"
    ''' <summary>
    ''' Acts only when the ceiling adjustment Tag is negative and the form is not in selection mode.
    ''' The old value is read into aju before ValideAjustementBouton runs because the total then
    ''' moves by the new Tag minus aju. For example, going from -2 to -1 adds 1 to PlafondVal.
    ''' Reading aju after the call would always give a zero difference.
    ''' </summary>
    Private Sub PlusAjuPlafond_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusAjuPlafond.Click
        Dim aju As Double = aju_surfacePlafond.Tag
        If aju_surfacePlafond.Tag < 0 And modeSelection = False Then
            ValideEntree.ValideAjustementBouton(aju_surfacePlafond, aju_surfacePlafond.Tag, MoinsAjuPlafond, PlusAjuPlafond, UNITESSURFACE)


            PlafondVal += (-aju + aju_surfacePlafond.Tag)
            surfacePlafond.Text = PlafondVal.ToString("N2") + UNITESSURFACE

        End If

    End Sub

    ''' <summary>
    ''' Mirror of the handler above, acting only when the ceiling adjustment Tag is positive. It
    ''' applies the same before/after difference to PlafondVal and rewrites the label with two
    ''' decimals and the surface unit.
    ''' </summary>
    Private Sub MoinsAjuPlafond_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoinsAjuPlafond.Click
        Dim aju As Double = aju_surfacePlafond.Tag
        If aju_surfacePlafond.Tag > 0 And modeSelection = False Then
            ValideEntree.ValideAjustementBouton(aju_surfacePlafond, aju_surfacePlafond.Tag, MoinsAjuPlafond, PlusAjuPlafond, UNITESSURFACE)




            PlafondVal += (-aju + aju_surfacePlafond.Tag)
            surfacePlafond.Text = PlafondVal.ToString("N2") + UNITESSURFACE
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for the wall area adjustment, limited to a negative Tag, with MursVal and
    ''' surfaceMurs following the Tag difference.
    ''' </summary>
    Private Sub PlusAjuMurs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusAjuMurs.Click
        Dim aju As Double = aju_surfaceMurs.Tag
        If aju_surfaceMurs.Tag < 0 And modeSelection = False Then
            ValideEntree.ValideAjustementBouton(aju_surfaceMurs, aju_surfaceMurs.Tag, MoinsAjuMurs, PlusAjuMurs, UNITESSURFACE)


            MursVal += (-aju + aju_surfaceMurs.Tag)
            surfaceMurs.Text = MursVal.ToString("N2") + UNITESSURFACE
        End If
    End Sub

    ''' <summary>
    ''' Wall area counterpart, limited to a positive Tag.
    ''' </summary>
    Private Sub MoinsAjuMurs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoinsAjuMurs.Click
        Dim aju As Double = aju_surfaceMurs.Tag
        If aju_surfaceMurs.Tag > 0 And modeSelection = False Then
            ValideEntree.ValideAjustementBouton(aju_surfaceMurs, aju_surfaceMurs.Tag, MoinsAjuMurs, PlusAjuMurs, UNITESSURFACE)


            MursVal += (-aju + aju_surfaceMurs.Tag)
            surfaceMurs.Text = MursVal.ToString("N2") + UNITESSURFACE
        End If

    End Sub

    ''' <summary>
    ''' Perimeter version, requiring a negative aju_perimetre Tag; the label uses the length unit
    ''' UNITESLONG instead of the surface unit.
    ''' </summary>
    Private Sub PlusAjuPerimetre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusAjuPerimetre.Click
        Dim aju As Double = aju_perimetre.Tag
        If aju_perimetre.Tag < 0 And modeSelection = False Then
            ValideEntree.ValideAjustementBouton(aju_perimetre, aju_perimetre.Tag, MoinsAjuPerimetre, PlusAjuPerimetre, UNITESLONG)



            PerimetreVal += (-aju + aju_perimetre.Tag)
            perimetre.Text = PerimetreVal.ToString("N2") + UNITESLONG


        End If

    End Sub

    ''' <summary>
    ''' Perimeter counterpart, limited to a positive Tag.
    ''' </summary>
    Private Sub MoinsAjuPerimetre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoinsAjuPerimetre.Click
        Dim aju As Double = aju_perimetre.Tag
        If aju_perimetre.Tag > 0 And modeSelection = False Then
            ValideEntree.ValideAjustementBouton(aju_perimetre, aju_perimetre.Tag, MoinsAjuPerimetre, PlusAjuPerimetre, UNITESLONG)


            PerimetreVal += (-aju + aju_perimetre.Tag)
            perimetre.Text = PerimetreVal.ToString("N2") + UNITESLONG
        End If

    End Sub


#End Region
#Region "Ajustement"

    ''' <summary>
    ''' Runs when the ceiling adjustment editor is left, in selection mode as well. The calculator
    ''' is hidden before validation whatever the outcome. PlafondVal changes only when
    ''' ValideAjustement returns True; on False the exit is not cancelled here and the total keeps
    ''' its value.
    ''' </summary>
    Private Sub aju_surfacePlafond_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles aju_surfacePlafond.BeforeExitEditMode

        If VarGlob.calcuGlob.Visible Then
            VarGlob.calcuGlob.Hide()

        End If
        Dim aju As Double = aju_surfacePlafond.Tag
        If ValideEntree.ValideAjustement(aju_surfacePlafond, aju_surfacePlafond.Tag, MoinsAjuPlafond, PlusAjuPlafond, UNITESSURFACE) Then


            PlafondVal += (-aju + aju_surfacePlafond.Tag)
            surfacePlafond.Text = PlafondVal.ToString("N2") + UNITESSURFACE
        End If


    End Sub
    ''' <summary>
    ''' Floor version of the same exit logic: an adjustment going from 0 to 1.5 adds 1.5 to
    ''' PlancherVal.
    ''' </summary>
    Private Sub aju_surfacePlancher_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles aju_surfacePlancher.BeforeExitEditMode
        If VarGlob.calcuGlob.Visible Then
            VarGlob.calcuGlob.Hide()


        End If
        Dim aju As Double = aju_surfacePlancher.Tag
        If ValideEntree.ValideAjustement(aju_surfacePlancher, aju_surfacePlancher.Tag, MoinsAjuPlancher, PlusAjuPlancher, UNITESSURFACE) Then


            PlancherVal += (-aju + aju_surfacePlancher.Tag)

            surfacePlancher.Text = PlancherVal.ToString("N2") + UNITESSURFACE
        End If


    End Sub
    ''' <summary>
    ''' Wall area version, updating MursVal and surfaceMurs.
    ''' </summary>
    Private Sub aju_surfaceMurs_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles aju_surfaceMurs.BeforeExitEditMode
        If VarGlob.calcuGlob.Visible Then
            VarGlob.calcuGlob.Hide()


        End If
        Dim aju As Double = aju_surfaceMurs.Tag
        If ValideEntree.ValideAjustement(aju_surfaceMurs, aju_surfaceMurs.Tag, MoinsAjuMurs, PlusAjuMurs, UNITESSURFACE) Then


            MursVal += (-aju + aju_surfaceMurs.Tag)
            surfaceMurs.Text = MursVal.ToString("N2") + UNITESSURFACE
        End If


    End Sub
    ''' <summary>
    ''' Perimeter version, formatted with the length unit.
    ''' </summary>
    Private Sub aju_perimetre_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles aju_perimetre.BeforeExitEditMode
        If VarGlob.calcuGlob.Visible Then
            VarGlob.calcuGlob.Hide()


        End If
        Dim aju As Double = aju_perimetre.Tag
        If ValideEntree.ValideAjustement(aju_perimetre, aju_perimetre.Tag, MoinsAjuPerimetre, PlusAjuPerimetre, UNITESLONG) Then


            PerimetreVal += (-aju + aju_perimetre.Tag)

            perimetre.Text = PerimetreVal.ToString("N2") + UNITESLONG
        End If


    End Sub
#End Region
#Region "Dimensions"




    ''' <summary>
    ''' On entering the height editor, Text is replaced by the bare Tag with two decimals and no
    ''' unit, and it is all selected so typing replaces it. Right button 0 is shown while editing
    ''' and hidden again by the exit handler.
    ''' </summary>
    Private Sub Hauteur_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles Hauteur.AfterEnterEditMode
        If Not modeSelection Then
            Hauteur.Text = CType(Hauteur.Tag, Double).ToString("N2")

            Hauteur.SelectAll()

            Hauteur.ButtonsRight(0).Visible = True
        End If

    End Sub
    ''' <summary>
    ''' ValideDimensionForme checks the typed text against the Tag, and a failure sets e.Cancel so
    ''' the user stays in the editor. Height is the only dimension here followed by calculePerimetre
    ''' and updateResultats; calculeSelectionPerimetre below multiplies perimeter by Hauteur.Tag.
    ''' </summary>
    Private Sub Hauteur_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles Hauteur.BeforeExitEditMode
        If VarGlob.calcuGlob.Visible Then
            VarGlob.calcuGlob.Hide()

        End If
        If Not modeSelection Then

            If Not ValideEntree.ValideDimensionForme(Hauteur.Text, Hauteur.Tag) Then
                e.Cancel = True
            Else
                calculePerimetre()
                updateResultats()

            End If

            Hauteur.ButtonsRight(0).Visible = False
        End If



    End Sub


    ''' <summary>
    ''' Same entry behaviour as the height editor, applied to MursInt.
    ''' </summary>
    Private Sub MursInt_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles MursInt.AfterEnterEditMode

        If Not modeSelection Then
            MursInt.Text = CType(MursInt.Tag, Double).ToString("N2")
            MursInt.SelectAll()


            MursInt.ButtonsRight(0).Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Validates like the height editor but starts no recalculation on success.
    ''' </summary>
    Private Sub MursInt_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles MursInt.BeforeExitEditMode
        If VarGlob.calcuGlob.Visible Then
            VarGlob.calcuGlob.Hide()

        End If
        If Not modeSelection Then
            If Not ValideEntree.ValideDimensionForme(MursInt.Text, MursInt.Tag) Then
                e.Cancel = True
            End If

            MursInt.ButtonsRight(0).Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Same entry behaviour for MursIsol as for the other dimension editors.
    ''' </summary>
    Private Sub MursIsol_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles MursIsol.AfterEnterEditMode
        If Not modeSelection Then
            MursIsol.Text = CType(MursIsol.Tag, Double).ToString("N2")


            MursIsol.SelectAll()
            MursIsol.ButtonsRight(0).Visible = True

        End If

    End Sub


    ''' <summary>
    ''' A failed MursIsol check cancels the exit; success recalculates nothing here.
    ''' </summary>
    Private Sub MursIsol_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles MursIsol.BeforeExitEditMode
        If VarGlob.calcuGlob.Visible Then
            VarGlob.calcuGlob.Hide()

        End If
        If Not modeSelection Then
            If Not ValideEntree.ValideDimensionForme(MursIsol.Text, MursIsol.Tag) Then
                e.Cancel = True
            End If


            MursIsol.ButtonsRight(0).Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Same entry behaviour for MursInsono.
    ''' </summary>
    Private Sub MursInsono_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles MursInsono.AfterEnterEditMode
        If Not modeSelection Then
            MursInsono.Text = CType(MursInsono.Tag, Double).ToString("N2")


            MursInsono.SelectAll()
            MursInsono.ButtonsRight(0).Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Validates MursInsono with the same cancel-on-failure rule and no recalculation.
    ''' </summary>
    Private Sub MursInsono_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles MursInsono.BeforeExitEditMode
        If VarGlob.calcuGlob.Visible Then
            VarGlob.calcuGlob.Hide()

        End If
        If Not modeSelection Then
            If Not ValideEntree.ValideDimensionForme(MursInsono.Text, MursInsono.Tag) Then
                e.Cancel = True
            End If
            MursInsono.ButtonsRight(0).Visible = False
        End If


    End Sub
#End Region
#Region "Gestion selection"

    ''' <summary>
    ''' Checks the custom selection field with valideNombreSeulement in any mode. On failure the
    ''' exit is cancelled and right button 0 stays visible; it is hidden only after a valid entry.
    ''' </summary>
    Private Sub SelectionCustom_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles SelectionCustom.BeforeExitEditMode
        If VarGlob.calcuGlob.Visible Then
            VarGlob.calcuGlob.Hide()

        End If


        If Not ValideEntree.valideNombreSeulement(SelectionCustom.Text, SelectionCustom.Tag) Then
            e.Cancel = True


        Else
            SelectionCustom.ButtonsRight(0).Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Selects the text and shows right button 0. Unlike the dimension editors, Text is not
    ''' rewritten from Tag here.
    ''' </summary>
    Private Sub SelectionCustom_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectionCustom.AfterEnterEditMode

        SelectionCustom.SelectAll()

        SelectionCustom.ButtonsRight(0).Visible = True
    End Sub
    ''' <summary>
    ''' Points the shared calculator at the clicked editor. Its target location is the editor's
    ''' bottom-right corner in screen coordinates, it receives the editor and the type "Text", and
    ''' boutonClick is then called.
    ''' </summary>
    Private Sub SelectionCustom_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles SelectionCustom.EditorButtonClick


        Dim editeur As Infragistics.Win.UltraWinEditors.UltraTextEditor = DirectCast(sender, Infragistics.Win.UltraWinEditors.UltraTextEditor)


        VarGlob.calcuGlob.locationVoulue = editeur.PointToScreen(New Point(editeur.Width, editeur.Height))
        VarGlob.calcuGlob.editeur = editeur
        VarGlob.calcuGlob.typeEditeur = "Text"

        VarGlob.calcuGlob.boutonClick()
    End Sub
    ''' <summary>
    ''' Recomputes the selection perimeter and surface from listeMurs and enables or disables the
    ''' two SetLieu buttons. Deleted walls are skipped, and every other wall counts as either
    ''' selected or not.
    ''' </summary>
    Public Sub calculeSelectionPerimetre()

        'apparition ligne perimetre selection
        Dim selectionPerimetreVal As Double = 0
        ' Count of selected walls, which later decides whether SetLieuPerimetre is enabled.
        Dim selectionRied As Integer = 0
        ' Count of non-deleted walls left out of the selection; zero means the selection covers
        ' the whole room.
        Dim selectionNonRied As Integer = 0
        For Each murCourant As Mur In listeMurs

            If Not murCourant.supprime Then
                If murCourant.selectionne Then
                    selectionPerimetreVal += murCourant.longueur
                    selectionRied += 1
                Else
                    selectionNonRied += 1
                End If

            End If

        Next

        ' Room-wide adjustments are added only when no remaining wall is unselected, and the wall
        ' area uses the unadjusted length. With walls 3, 4, 3, 4 all selected, height 2.5,
        ' perimeter adjustment 0.5 and wall area adjustment -1, the results are 14.5 and 14 × 2.5
        ' - 1 = 34; leaving one 4 m wall out gives 10 and 25. An empty or fully deleted list also
        ' reaches this branch, so the perimeter equals the adjustment alone.
        If selectionNonRied = 0 Then
            SelectionPerimetre.Tag = selectionPerimetreVal + aju_perimetre.Tag
            selectionSurfaceMurs = selectionPerimetreVal * Hauteur.Tag + aju_surfaceMurs.Tag
        Else
            SelectionPerimetre.Tag = selectionPerimetreVal
            selectionSurfaceMurs = selectionPerimetreVal * Hauteur.Tag
        End If
        SelectionPerimetre.Text = CDbl(SelectionPerimetre.Tag).ToString("N2") + UNITESLONG

        'apparition surface selection
        SelectionSurface.Tag = selectionsurfaceplancherplafond + selectionSurfaceMurs
        ' Total selected surface is selectionsurfaceplancherplafond, set outside this method, plus
        ' the wall area just computed. Tag keeps the number and Text shows it formatted.
        SelectionSurface.Text = (selectionsurfaceplancherplafond + selectionSurfaceMurs).ToString("N2") + UNITESSURFACE

        ' With no wall selected, the perimeter button is disabled and the surface button follows
        ' surfaceSelectionneeBool. With any wall selected, both buttons are enabled.
        If selectionRied = 0 Then
            SetLieuPerimetre.Enabled = False

            If surfaceSelectionneeBool Then
                SetLieuSurface.Enabled = True
            Else
                SetLieuSurface.Enabled = False
            End If


        Else
            SetLieuPerimetre.Enabled = True
            SetLieuSurface.Enabled = True


        End If


    End Sub
#End Region

End Class
