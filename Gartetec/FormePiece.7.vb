' Lets the user choose which parts of a room a grid row measures: the ceiling, the floor, any
' chosen walls from listeMurs, the perimeter, or a custom quantity. The choice is written as flags
' and a description into activerow, and the form then closes. The checkbox MouseDown handlers
' invert Checked, recompute totals with calculeSelectionSurface and calculeSelectionPerimetre,
' rebuild the descriptions, and invert Checked again before returning. They share
' surfaceSelectionneeBool, the selectionne flag of each wall, and the numeric Tag values that the
' Set buttons copy into surfaceSelectionnee or perimetreSelectionne. Picking a preset shape
' rebuilds listeMurs, and Escape or Annuler restores earlier walls and refreshes the surface,
' perimeter, results and camera in that order.
Imports LumenWorks.Framework.IO.Csv
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.VisualBasic

Partial Public Class FormePiece
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Computes the floor/ceiling part of the selected surface and shows the total with the wall
    ''' part. Each checked box adds surfaceInterieure plus its Tag adjustment. For example,
    ''' surfaceInterieure 20 with both boxes checked, a floor Tag of 0.5 and a ceiling Tag of 0
    ''' gives 40.5. The Tags are added through late binding, so they must hold numbers.
    ''' </summary>
    Public Sub calculeSelectionSurface()

        Dim sommeSurfaces As Double = 0

        ' With no complete floor or ceiling chosen, the sum stays 0 and both boxes are disabled.
        If surfaceSelectionneeBool = True Then
            If CheckPlancher.Checked = True Then
                sommeSurfaces += surfaceInterieure + aju_surfacePlancher.Tag
            End If
            If CheckPlafond.Checked = True Then
                sommeSurfaces += surfaceInterieure + aju_surfacePlafond.Tag
            End If

            CheckPlafond.Enabled = True
            CheckPlancher.Enabled = True

        Else
            CheckPlafond.Enabled = False
            CheckPlancher.Enabled = False
        End If

        selectionsurfaceplancherplafond = sommeSurfaces


        ' selectionSurfaceMurs is computed elsewhere. The Text is formatted to two decimals with
        ' the unit, while the Tag keeps the raw Double that SetLieuSurface_Click reads back.
        SelectionSurface.Text = (sommeSurfaces + selectionSurfaceMurs).ToString("N2") + UNITESSURFACE

        SelectionSurface.Tag = (sommeSurfaces + selectionSurfaceMurs)

        ' With no floor/ceiling selection, the surface button is only usable when the perimeter
        ' button is.
        If surfaceSelectionneeBool = False Then

            SetLieuSurface.Enabled = SetLieuPerimetre.Enabled
        Else
            SetLieuSurface.Enabled = True
        End If


    End Sub

    ''' <summary>
    ''' Recomputes as if the ceiling box were already toggled. If that would leave both boxes off,
    ''' the floor box is forced on so at least one stays counted. Tracing ceiling on and floor off:
    ''' the ceiling goes off, the floor is forced on, the sum counts only the floor, and the
    ''' ceiling's Checked is then inverted back to on. The forced floor change is not reverted.
    ''' </summary>
    Private Sub CheckPlafond_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckPlafond.MouseDown


        CheckPlafond.Checked = Not CheckPlafond.Checked
        If CheckPlafond.Checked = False And CheckPlancher.Checked = False Then
            CheckPlancher.Checked = True
        End If
        calculeSelectionSurface()
        genereDescriptionSurface()

        CheckPlafond.Checked = Not CheckPlafond.Checked

    End Sub

    ''' <summary>
    ''' Mirror of the ceiling handler: the ceiling is forced on when the floor toggle would leave
    ''' both boxes off.
    ''' </summary>
    Private Sub CheckPlancher_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckPlancher.MouseDown

        CheckPlancher.Checked = Not CheckPlancher.Checked
        If CheckPlancher.Checked = False And CheckPlafond.Checked = False Then
            CheckPlafond.Checked = True
        End If
        calculeSelectionSurface()
        genereDescriptionSurface()

        CheckPlancher.Checked = Not CheckPlancher.Checked

    End Sub

    ''' <summary>
    ''' Builds the perimeter label from the non-deleted walls. The "all insulated" flags are cleared
    ''' by unselected walls that carry the attribute. A group label therefore appears only when the
    ''' selection is exactly the set of walls with that attribute. With walls A and B soundproofed
    ''' and selected and C plain and unselected, the result is "Périmètre des murs insonorisés". If
    ''' C were soundproofed but unselected, the sorted name list would be used instead.
    ''' </summary>
    Public Sub genereDescriptionPerimetre()

        Dim listeNoms As New ArrayList
        Dim listeNomsPerimetre As String = ""
        Dim nombreMursSelectionne As Integer = 0
        Dim nombreMursNonSelectionne As Integer = 0

        Dim nombreMurExterieur As Integer = 0
        Dim nompreMurInsono As Integer = 0

        Dim toutLesMurSelectionneSontInsono As Boolean = True
        Dim toutLesMurSelectionneSontExt As Boolean = True

        For Each unMur As Mur In Me.listeMurs


            ' Deleted walls count neither as selected nor as unselected.
            If unMur.supprime = False Then
                If unMur.selectionne = True Then

                    listeNoms.Add(unMur.nom)
                    nombreMursSelectionne += 1
                    If unMur.murExterieur = True Then
                        nombreMurExterieur += 1
                    End If

                    If unMur.murInsono = True Then
                        nompreMurInsono += 1
                    End If


                Else
                    If unMur.murExterieur = True Then
                        toutLesMurSelectionneSontExt = False
                    End If
                    If unMur.murInsono = True Then
                        toutLesMurSelectionneSontInsono = False
                    End If
                    nombreMursNonSelectionne += 1
                End If
            End If
        Next

        ' Sorted with the ArrayList default comparer, so names come out in string order and not in
        ' wall order.
        listeNoms.Sort()
        For Each nomMur As String In listeNoms

            listeNomsPerimetre = listeNomsPerimetre + nomMur + ", "

        Next
        ' Removes the trailing ", " left by the loop.
        If listeNomsPerimetre.Length > 2 Then
            listeNomsPerimetre = listeNomsPerimetre.Substring(0, listeNomsPerimetre.Length - 2)
        End If

        ' The checks run in priority order: empty, then soundproofed, then exterior, then a single
        ' name, then a list. A selection that is both soundproofed and exterior gets the
        ' soundproofed label.
        If nombreMursSelectionne = 0 Then
            listeNomsPerimetre = ""
        ElseIf nompreMurInsono = nombreMursSelectionne And toutLesMurSelectionneSontInsono = True Then
            listeNomsPerimetre = "Périmètre des murs insonorisés"
        ElseIf nombreMurExterieur = nombreMursSelectionne And toutLesMurSelectionneSontExt = True Then
            listeNomsPerimetre = "Périmètre des murs isolés"
        ElseIf nombreMursSelectionne = 1 Then
            listeNomsPerimetre = "Périmètre du mur " + listeNomsPerimetre
        Else
            listeNomsPerimetre = "Périmètre des murs " + listeNomsPerimetre
        End If

        ' With no unselected walls the plain label wins, even when no walls exist at all. In that
        ' case both counts are 0, so an empty list also yields "Périmètre".
        If nombreMursNonSelectionne = 0 Then
            listeNomsPerimetre = "Périmètre"
        End If

        DescriptionPerimetre.Text = listeNomsPerimetre


    End Sub

    ''' <summary>
    ''' Same wall analysis as genereDescriptionPerimetre but with surface labels, prefixed by the
    ''' ceiling/floor part. The result is written to DescriptionSurface, and MursComplet is also
    ''' synchronised.
    ''' </summary>
    Public Sub genereDescriptionSurface()

        Dim listeNoms As New ArrayList
        Dim listeNomsSurface As String = ""


        ' If the ceiling is unchecked, the floor is assumed checked. This relies on the handlers
        ' above keeping at least one box on while surfaceSelectionneeBool is True.
        If surfaceSelectionneeBool = True Then
            If CheckPlafond.Checked = True Then
                listeNomsSurface = "Plafond"
                If CheckPlancher.Checked = True Then
                    listeNomsSurface += ", Plancher"
                End If
            Else
                listeNomsSurface = "Plancher"
            End If

        End If

        Dim listeNomsMurs As String = ""
        Dim nombreMursSelectionne As Integer = 0
        Dim nombreMursNonSelectionne As Integer = 0

        Dim nombreMurExterieur As Integer = 0
        Dim nompreMurInsono As Integer = 0

        Dim toutLesMurSelectionneSontInsono As Boolean = True
        Dim toutLesMurSelectionneSontExt As Boolean = True

        For Each unMur As Mur In Me.listeMurs


            If unMur.supprime = False Then
                If unMur.selectionne = True Then

                    listeNoms.Add(unMur.nom)
                    nombreMursSelectionne += 1
                    If unMur.murExterieur = True Then
                        nombreMurExterieur += 1
                    End If

                    If unMur.murInsono = True Then
                        nompreMurInsono += 1
                    End If


                Else
                    If unMur.murExterieur = True Then
                        toutLesMurSelectionneSontExt = False
                    End If
                    If unMur.murInsono = True Then
                        toutLesMurSelectionneSontInsono = False
                    End If
                    nombreMursNonSelectionne += 1
                End If
            End If
        Next

        listeNoms.Sort()
        For Each nomMur As String In listeNoms

            listeNomsMurs = listeNomsMurs + nomMur + ", "

        Next
        If listeNomsMurs.Length > 2 Then
            listeNomsMurs = listeNomsMurs.Substring(0, listeNomsMurs.Length - 2)
        End If

        If nombreMursSelectionne = 0 Then
            listeNomsMurs = ""
        ElseIf nompreMurInsono = nombreMursSelectionne And toutLesMurSelectionneSontInsono = True Then
            listeNomsMurs = "Murs insonorisés"
        ElseIf nombreMurExterieur = nombreMursSelectionne And toutLesMurSelectionneSontExt = True Then
            listeNomsMurs = "Murs isolés"
        ElseIf nombreMursSelectionne = 1 Then
            listeNomsMurs = "Mur " + listeNomsMurs
        Else
            listeNomsMurs = "Murs " + listeNomsMurs
        End If

        ' Besides the label, this keeps the MursComplet box in step with whether every non-deleted
        ' wall is selected.
        If nombreMursNonSelectionne = 0 Then
            listeNomsMurs = "Murs"
            MursComplet.Checked = True
        Else
            MursComplet.Checked = False
        End If

        ' " et " joins the two parts only when both are non-empty, giving for example "Plafond,
        ' Plancher et Murs".
        If listeNomsSurface <> "" And listeNomsMurs <> "" Then
            listeNomsSurface = listeNomsSurface + " et "

        End If
        listeNomsSurface = listeNomsSurface + listeNomsMurs

        DescriptionSurface.Text = listeNomsSurface


    End Sub

    ''' <summary>
    ''' Writes a surface choice into activerow. A selection of all walls or no walls maps onto the
    ''' standard Murs/Plancher/Plafond flags with an automatic quantity. A partial selection is
    ''' stored as free text in AutreLieu with quantiteAuto turned off.
    ''' </summary>
    Private Sub SetLieuSurface_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetLieuSurface.Click

        Me.fermeAvecOk = True
        Me.quantiteAuto = True
        If Not activerow Is Nothing Then


            Dim SelectionMurs As Boolean = False
            Dim AutresMurs As Boolean = False

            For Each unMur As Mur In Me.listeMurs

                If unMur.supprime = False Then
                    If unMur.selectionne = True Then
                        SelectionMurs = True
                    Else
                        AutresMurs = True
                    End If
                End If

            Next

            ' True when the non-deleted walls are either all selected or all unselected. With no
            ' walls at all, both flags stay False and the partial-selection branch is taken.
            If (SelectionMurs = True And AutresMurs = False) Or (AutresMurs = True And SelectionMurs = False) Then

                If SelectionMurs = True Then
                    activerow.Cells("Murs").Value = True
                Else
                    activerow.Cells("Murs").Value = False
                End If
                ' Without a floor/ceiling selection, the Plancher and Plafond cells keep whatever
                ' values they already had.
                If surfaceSelectionneeBool = True Then
                    If CheckPlancher.Checked = True Then
                        activerow.Cells("Plancher").Value = True
                    Else
                        activerow.Cells("Plancher").Value = False
                    End If

                    If CheckPlafond.Checked = True Then
                        activerow.Cells("Plafond").Value = True
                    Else
                        activerow.Cells("Plafond").Value = False
                    End If
                End If

                activerow.Cells("AutreLieu").Value = ""
            Else
                activerow.Cells("Plafond").Value = False
                activerow.Cells("Plancher").Value = False
                activerow.Cells("Murs").Value = False
                activerow.Cells("AutreLieu").Value = DescriptionSurface.Text
                Me.quantiteAuto = False
            End If

            activerow.Cells("Perimetre").Value = False

        End If


        ' The value is taken from the Tag even when activerow is Nothing. The perimeter is zeroed
        ' so the caller sees a single kind of quantity.
        surfaceSelectionnee = SelectionSurface.Tag
        perimetreSelectionne = 0

        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes a perimeter choice. Only a full perimeter, meaning no unselected non-deleted walls,
    ''' sets the Perimetre flag. Any partial selection becomes AutreLieu text with a manual
    ''' quantity. An empty wall list counts as full.
    ''' </summary>
    Private Sub SetLieuPerimetre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetLieuPerimetre.Click

        Me.fermeAvecOk = True
        Me.quantiteAuto = True
        If Not activerow Is Nothing Then


            Dim AutresMurs As Boolean = False


            For Each unMur As Mur In Me.listeMurs

                If unMur.supprime = False Then
                    If unMur.selectionne = False Then
                        AutresMurs = True
                    End If
                End If

            Next

            If AutresMurs = False Then
                activerow.Cells("Perimetre").Value = True
                activerow.Cells("AutreLieu").Value = ""

            Else
                activerow.Cells("Perimetre").Value = False
                activerow.Cells("AutreLieu").Value = DescriptionPerimetre.Text
                Me.quantiteAuto = False
            End If

            ' A perimeter choice always clears the three surface flags.
            activerow.Cells("Plafond").Value = False
            activerow.Cells("Plancher").Value = False
            activerow.Cells("Murs").Value = False

        End If


        perimetreSelectionne = SelectionPerimetre.Tag
        surfaceSelectionnee = 0
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stores a custom quantity. The unit text decides which total receives it: "P.C." goes to
    ''' surfaceSelectionnee and "P.L." to perimetreSelectionne. Any other unit leaves both
    ''' unchanged. Unlike the other buttons, nothing is recorded when activerow is Nothing.
    ''' </summary>
    Private Sub SetLieuCustom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetLieuCustom.Click
        Me.fermeAvecOk = True
        Me.quantiteAuto = False
        If Not activerow Is Nothing Then
            activerow.Cells("Plafond").Value = False
            activerow.Cells("Plancher").Value = False
            activerow.Cells("Murs").Value = False
            activerow.Cells("Perimetre").Value = False
            activerow.Cells("AutreLieu").Value = DescriptionCustom.Text

            customSelectionne = SelectionCustom.Tag
            customUnites = UnitesCustom.Text

            If customUnites = "P.C." Then
                surfaceSelectionnee = SelectionCustom.Tag
            ElseIf customUnites = "P.L." Then
                perimetreSelectionne = SelectionCustom.Tag
            End If

        End If
        Me.Close()


    End Sub

    ''' <summary>
    ''' Toggles the complete-ceiling choice, and surfaceSelectionneeBool becomes true if either
    ''' complete box is on. With the ceiling on, the ceiling box is checked and the floor box
    ''' follows PlancherComplet. With both off, the boxes are disabled. With only the floor on, the
    ''' ceiling box is cleared. PlafondComplet.Checked is inverted back after the recomputation.
    ''' </summary>
    Private Sub PlafondComplet_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PlafondComplet.MouseDown

        PlafondComplet.Checked = Not PlafondComplet.Checked
        Me.surfaceSelectionneeBool = (PlafondComplet.Checked Or PlancherComplet.Checked)


        If PlafondComplet.Checked = True Then
            CheckPlafond.Checked = True
            CheckPlancher.Checked = PlancherComplet.Checked
            CheckPlafond.Enabled = True
            CheckPlancher.Enabled = True

        ElseIf PlancherComplet.Checked = False Then
            CheckPlafond.Enabled = False
            CheckPlancher.Enabled = False
        Else
            CheckPlafond.Checked = False
            CheckPlafond.Enabled = True
            CheckPlancher.Enabled = True

        End If
        calculeSelectionSurface()

        genereDescriptionSurface()

        PlafondComplet.Checked = Not PlafondComplet.Checked
    End Sub
    ''' <summary>
    ''' Floor counterpart of PlafondComplet_MouseDown. Its middle branch tests CheckPlafond.Checked,
    ''' not PlafondComplet.Checked, to decide whether to disable both boxes.
    ''' </summary>
    Private Sub PlancherComplet_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PlancherComplet.MouseDown

        PlancherComplet.Checked = Not PlancherComplet.Checked
        Me.surfaceSelectionneeBool = (PlafondComplet.Checked Or PlancherComplet.Checked)

        If PlancherComplet.Checked = True Then
            CheckPlancher.Checked = True
            CheckPlafond.Checked = PlafondComplet.Checked
            CheckPlafond.Enabled = True
            CheckPlancher.Enabled = True

        ElseIf CheckPlafond.Checked = False Then
            CheckPlafond.Enabled = False
            CheckPlancher.Enabled = False
        Else
            CheckPlancher.Checked = False
            CheckPlafond.Enabled = True
            CheckPlancher.Enabled = True
        End If

        calculeSelectionSurface()
        genereDescriptionSurface()

        PlancherComplet.Checked = Not PlancherComplet.Checked
    End Sub
    ''' <summary>
    ''' Selects or deselects every non-deleted soundproofed wall, leaving other walls untouched.
    ''' Selecting also clears MursComplet, since the result is no longer tied to the full set. Both
    ''' totals and both descriptions are then refreshed.
    ''' </summary>
    Private Sub MursInsonoComplet_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MursInsonoComplet.MouseDown
        Me.MursInsonoComplet.Checked = Not Me.MursInsonoComplet.Checked
        If Me.MursInsonoComplet.Checked = True Then

            Me.MursComplet.Checked = False

            For Each unMur As Mur In Me.listeMurs
                If unMur.supprime = False And unMur.murInsono = True Then
                    unMur.selectionne = True
                End If
            Next

        Else

            For Each unMur As Mur In Me.listeMurs
                If unMur.supprime = False And unMur.murInsono = True Then
                    unMur.selectionne = False
                End If
            Next

        End If
        calculeSelectionSurface()
        calculeSelectionPerimetre()
        genereDescriptionSurface()
        genereDescriptionPerimetre()

        Me.MursInsonoComplet.Checked = Not Me.MursInsonoComplet.Checked

    End Sub

    ''' <summary>
    ''' Same as MursInsonoComplet_MouseDown, but applied to exterior walls.
    ''' </summary>
    Private Sub MursExtComplet_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MursExtComplet.MouseDown
        Me.MursExtComplet.Checked = Not Me.MursExtComplet.Checked
        If Me.MursExtComplet.Checked = True Then

            Me.MursComplet.Checked = False

            For Each unMur As Mur In Me.listeMurs
                If unMur.supprime = False And unMur.murExterieur = True Then
                    unMur.selectionne = True
                End If
            Next

        Else

            For Each unMur As Mur In Me.listeMurs
                If unMur.supprime = False And unMur.murExterieur = True Then
                    unMur.selectionne = False
                End If
            Next

        End If
        calculeSelectionSurface()
        calculeSelectionPerimetre()
        genereDescriptionSurface()
        genereDescriptionPerimetre()
        Me.MursExtComplet.Checked = Not Me.MursExtComplet.Checked

    End Sub

    ''' <summary>
    ''' Selecting marks every non-deleted wall and clears the two group boxes. Deselecting clears
    ''' the flag on every wall, deleted ones included. The descriptions are regenerated after both
    ''' totals, and genereDescriptionSurface sets MursComplet again before the final inversion.
    ''' </summary>
    Private Sub MursComplet_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MursComplet.MouseDown
        Me.MursComplet.Checked = Not Me.MursComplet.Checked
        If Me.MursComplet.Checked = True Then
            Me.MursInsonoComplet.Checked = False
            Me.MursExtComplet.Checked = False

            For Each unMur As Mur In Me.listeMurs
                If unMur.supprime = False Then
                    unMur.selectionne = True
                End If
            Next

        Else

            For Each unMur As Mur In Me.listeMurs
                unMur.selectionne = False
            Next

        End If
        calculeSelectionSurface()
        calculeSelectionPerimetre()
        genereDescriptionPerimetre()
        genereDescriptionSurface()
        Me.MursComplet.Checked = Not Me.MursComplet.Checked
    End Sub

    ''' <summary>
    ''' Replaces the walls with a preset outline on an 8 by 8 grid. Each wall starts where the
    ''' previous one ends, so the outline closes back at its first point. "Carré" is a square of
    ''' four walls with side 8. The "Ext" shapes have six walls that cut a 4 by 4 notch into one
    ''' side. A name not listed leaves listeMurs empty.
    ''' </summary>
    Private Sub TypeFormeCombo_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles TypeFormeCombo.AfterCloseUp
        If Not TypeFormeCombo.ActiveRow Is Nothing Then


            Me.listeMurs.Clear()
            MursData.Rows.Clear()

            Dim nom = TypeFormeCombo.ActiveRow.Cells("nom").Value
            If nom = "Carré" Then
                Me.listeMurs.Add(New Mur(New Vector2double(0, 0), New Vector2double(8, 0), "Façade", False, False, False, False, myDevice, textScale))
                Me.listeMurs.Add(New Mur(New Vector2double(8, 0), New Vector2double(8, 8), "Côté droit", False, False, False, False, myDevice, textScale))
                Me.listeMurs.Add(New Mur(New Vector2double(8, 8), New Vector2double(0, 8), "Arrière", False, False, False, False, myDevice, textScale))
                Me.listeMurs.Add(New Mur(New Vector2double(0, 8), New Vector2double(0, 0), "Côté gauche", False, False, False, False, myDevice, textScale))

            ElseIf nom = "ExtHaut" Then
                Me.listeMurs.Add(New Mur(New Vector2double(0, 0), New Vector2double(8, 0), "Façade", False, False, False, False, myDevice, textScale))
                Me.listeMurs.Add(New Mur(New Vector2double(8, 0), New Vector2double(8, 4), "Côté droit", False, False, False, False, myDevice, textScale))
                Me.listeMurs.Add(New Mur(New Vector2double(8, 4), New Vector2double(4, 4), "Arrière", False, False, False, False, myDevice, textScale))
                Me.listeMurs.Add(New Mur(New Vector2double(4, 4), New Vector2double(4, 8), "Ext: Côté droit", False, False, False, False, myDevice, textScale))
                Me.listeMurs.Add(New Mur(New Vector2double(4, 8), New Vector2double(0, 8), "Ext: Arrière", False, False, False, False, myDevice, textScale))
                Me.listeMurs.Add(New Mur(New Vector2double(0, 8), New Vector2double(0, 0), "Côté gauche", False, False, False, False, myDevice, textScale))

            ElseIf nom = "ExtDroit" Then
                Me.listeMurs.Add(New Mur(New Vector2double(0, 0), New Vector2double(4, 0), "Façade", False, False, False, False, myDevice, textScale))
                Me.listeMurs.Add(New Mur(New Vector2double(4, 0), New Vector2double(4, 4), "Côté droit", False, False, False, False, myDevice, textScale))
                Me.listeMurs.Add(New Mur(New Vector2double(4, 4), New Vector2double(8, 4), "Ext: Façade", False, False, False, False, myDevice, textScale))
                Me.listeMurs.Add(New Mur(New Vector2double(8, 4), New Vector2double(8, 8), "Ext: Côté droit", False, False, False, False, myDevice, textScale))
                Me.listeMurs.Add(New Mur(New Vector2double(8, 8), New Vector2double(0, 8), "Arrière", False, False, False, False, myDevice, textScale))
                Me.listeMurs.Add(New Mur(New Vector2double(0, 8), New Vector2double(0, 0), "Côté gauche", False, False, False, False, myDevice, textScale))


            ElseIf nom = "ExtBas" Then
                Me.listeMurs.Add(New Mur(New Vector2double(4, 0), New Vector2double(8, 0), "Façade", False, False, False, False, myDevice, textScale))
                Me.listeMurs.Add(New Mur(New Vector2double(8, 0), New Vector2double(8, 8), "Côté droit", False, False, False, False, myDevice, textScale))
                Me.listeMurs.Add(New Mur(New Vector2double(8, 8), New Vector2double(0, 8), "Arrière", False, False, False, False, myDevice, textScale))
                Me.listeMurs.Add(New Mur(New Vector2double(0, 8), New Vector2double(0, 4), "Ext: Côté gauche", False, False, False, False, myDevice, textScale))
                Me.listeMurs.Add(New Mur(New Vector2double(0, 4), New Vector2double(4, 4), "Ext: Façade", False, False, False, False, myDevice, textScale))
                Me.listeMurs.Add(New Mur(New Vector2double(4, 4), New Vector2double(4, 0), "Côté gauche", False, False, False, False, myDevice, textScale))

            ElseIf nom = "ExtGauche" Then
                Me.listeMurs.Add(New Mur(New Vector2double(0, 0), New Vector2double(8, 0), "Façade", False, False, False, False, myDevice, textScale))
                Me.listeMurs.Add(New Mur(New Vector2double(8, 0), New Vector2double(8, 8), "Côté droit", False, False, False, False, myDevice, textScale))
                Me.listeMurs.Add(New Mur(New Vector2double(8, 8), New Vector2double(4, 8), "Ext: Arrière", False, False, False, False, myDevice, textScale))
                Me.listeMurs.Add(New Mur(New Vector2double(4, 8), New Vector2double(4, 4), "Ext: Côté gauche", False, False, False, False, myDevice, textScale))
                Me.listeMurs.Add(New Mur(New Vector2double(4, 4), New Vector2double(0, 4), "Arrière", False, False, False, False, myDevice, textScale))
                Me.listeMurs.Add(New Mur(New Vector2double(0, 4), New Vector2double(0, 0), "Côté gauche", False, False, False, False, myDevice, textScale))

            End If

            ' Drops any wall still being drawn and leaves the drawing mode, so the new shape
            ' starts from a neutral state.
            MurConstruction = Nothing
            mode = "Rien"

            ' Rebuilds one MursData row per wall by index after the rows were cleared above.
            Dim i = 0
            For Each unMur As Mur In Me.listeMurs
                updateTableauMurs(i)
                i = i + 1
            Next

            ' Surface fill, perimeter, results and camera are refreshed in this order, the same
            ' order used by Annuler_Click.
            fillSurface()
            calculePerimetre()
            updateResultats()
            ajusteCamera()
        End If


    End Sub
    ''' <summary>
    ''' Escape cancels the current drag or shape construction. Moving a wall restores the
    ''' listeMursBak list saved earlier and recomputes the geometry. Building a shape reuses
    ''' Annuler_Click and hides the length entry.
    ''' </summary>
    Private Sub FormePieceV2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            If mode = "DeplacerMur" Then ' SI L'ON DEPLACE UN MUR

                ' With no backup, only the mode is reset and the walls keep their moved positions.
                If Not listeMursBak Is Nothing Then
                    listeMurs = listeMursBak ' ON ANNULE LE DEPLACEMENT
                    listeMursBak = Nothing
                    IndexMurADeplacer = -1
                    fillSurface()
                    calculePerimetre()
                    updateResultats()
                End If

                mode = "Rien"


            ElseIf mode = "FormePiece" Then ' SI L'ON CREE UNE FORME DE PIECE

                Annuler_Click(Nothing, Nothing)
                LongueurConstruction.Visible = False
                mode = "Rien"

            End If

        End If

        ' Leaving Handled False lets the key continue to other handlers.
        e.Handled = False

    End Sub

    ''' <summary>
    ''' Restores the walls from listeMursCopy by building fresh Mur objects with copied coordinates
    ''' and attributes, so later edits do not touch the copy. Each wall is built without a device at
    ''' text scale 0.1 and then gets its pointers from myDevice. listeMurs ends up referring to the
    ''' same list as nodeActuelle.listeMurs.
    ''' </summary>
    Private Sub Annuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Annuler.Click
        clearPolygon()
        vbufSurfaceInt2 = Nothing

        nodeActuelle.listeMurs = New ArrayList

        For Each unMur As Mur In listeMursCopy
            nodeActuelle.listeMurs.Add(New Mur(New Vector2double(unMur.debut.x, unMur.debut.y), New Vector2double(unMur.fin.x, unMur.fin.y), unMur.nom, unMur.murExterieur, unMur.supprime, unMur.murInsono, unMur.murIntNC, Nothing, 0.1))
            nodeActuelle.listeMurs(nodeActuelle.listeMurs.Count - 1).createPointers(myDevice)
        Next

        listeMurs = nodeActuelle.listeMurs
        ' The form returns to selection mode if it is in that mode, and otherwise to "Rien".
        If modeSelection = True Then
            mode = "Select"
        Else
            mode = "Rien"
        End If

        MurConstruction = Nothing

        ' With no restored walls, the table, surface, results and camera are not refreshed.
        If listeMurs.Count > 0 Then

            Dim i = 0
            For Each unMur As Mur In Me.listeMurs
                updateTableauMurs(i)
                i = i + 1
            Next

            fillSurface()
            calculePerimetre()
            updateResultats()
            ajusteCamera()
        End If

    End Sub

    ''' <summary>
    ''' Ajuste le paramètre TextScale de tous les murs en fonction du mode (noir et blanc ou couleur)
    ''' </summary>
    Public Sub ajusteTextScale(Optional ByVal noirEtBlanc As Boolean = False)


        ' The scale grows with the camera distance. For example, cameraPosition.Z of -900 gives
        ' 2.0 in black and white and about 1.38 in colour, so text is drawn larger in black and
        ' white.
        If noirEtBlanc = True Then
            textScale = (-cameraPosition.Z / 450.0)
        Else
            textScale = (-cameraPosition.Z / 650.0)
        End If


        ' The matrices are recomputed after each change so the new scale takes effect on the next
        ' draw.
        For Each unMur As Mur In Me.listeMurs

            unMur.textScale = textScale
            unMur.calculeMatrices()

        Next

    End Sub


End Class
