' Keeps a room's walls grid in step with the wall objects in listeMurs, carries wall length edits
' through the chain of walls, recomputes perimeter, surface and wall-type totals, and resolves a
' clicked point to a wall, the interior or nothing. An edit of LongueurPi or LongueurPo goes
' through AfterExitEditMode to modifieLongueur, which moves the geometry, calls fillsurface,
' calculePerimetre and updateResultats, then rewrites every grid row through updateTableauMurs.
' Grid row index and listeMurs index must stay aligned, since each handler uses one as the other.
' Totals live in fields such as PerimetreVal, MursVal and PlancherVal and in control Tag values,
' and the adjustment buttons apply their change to the shown totals as a difference.
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.DirectX

Partial Public Class FormePiece
    Inherits System.Windows.Forms.Form

    'Declaration de variables#


    'Fonctions de gestion du tableau des murs
    Public Sub updateTableauMurs(ByVal indexMur As Integer)

        'Choisi en fonction du mode (si le tableau a été hydraté de nouvelles lignes pour chaque mur, on les modifie, sinon on créé une nouvelle ligne)
        If indexMur < MursTableau.Rows.Count Then
            ' The row already exists, so its cells are overwritten in place. The angle is stored
            ' in radians and shown in degrees, so π/2 appears as 90. Feet are rounded to a whole
            ' number and inches to one decimal.
            Dim mur As Mur = CType(listeMurs(indexMur), Mur)
            MursTableau.Rows(indexMur).Cells("Visible").Value = Not mur.supprime
            MursTableau.Rows(indexMur).Cells("LockedBool").Value = mur.locked
            MursTableau.Rows(indexMur).Cells("Nom").Value = mur.nom
            MursTableau.Rows(indexMur).Cells("Longueur").Value = mur.longueur
            MursTableau.Rows(indexMur).Cells("LongueurM").Value = convertitLong(mur.longueurM, "P.L.", "M.")
            MursTableau.Rows(indexMur).Cells("LongueurPi").Value = Math.Round(mur.longueurPi)
            MursTableau.Rows(indexMur).Cells("LongueurPo").Value = Math.Round(mur.longueurPo, 1)
            MursTableau.Rows(indexMur).Cells("Angle").Value = mur.angle * 180 / Math.PI
            mur = Nothing
        Else
            ' No row yet, so the values are inserted into MursData by position and must follow its
            ' column order; False and Nothing fill the two columns the other branch leaves alone.
            ' indexMur may not exceed the current row count, so rows must be built in ascending
            ' order, as the loop in modifieLongueur does.
            Dim mur As Mur = CType(listeMurs(indexMur), Mur)
            MursData.Rows.Insert(indexMur, False, Not CType(listeMurs(indexMur), Mur).supprime, Nothing, mur.locked, mur.nom, mur.longueur, convertitLong(mur.longueurM, "P.L.", "M."), Math.Round(mur.longueurPi), Math.Round(mur.longueurPo, 1), mur.angle * 180 / Math.PI)
            mur = Nothing
        End If


        'Changements d'icones
        If MursTableau.Rows(indexMur).Cells("LockedBool").Value = True Then
            MursTableau.Rows(indexMur).Cells("Locked").Value = Locks.Images(0)
        Else
            MursTableau.Rows(indexMur).Cells("Locked").Value = Locks.Images(1)
        End If

    End Sub


    ''' <summary>
    ''' Every column except Nom is validated before edit mode ends. A rejected entry is reset to
    ''' OriginalValue, so AfterExitEditMode then works with the previous value.
    ''' </summary>
    Private Sub MursTableau_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeExitEditModeEventArgs) Handles MursTableau.BeforeExitEditMode
        Dim ActiveCell As UltraGridCell = MursTableau.ActiveCell

        If ActiveCell IsNot Nothing Then
            If Not ActiveCell.Column.Key = "Nom" Then
                If Not ValideEntree.ValideEditor(ActiveCell) Then
                    MessageBox.Show("La longueur entrée n'est pas valide", "Erreur")
                    ActiveCell.Value = ActiveCell.OriginalValue
                End If
            End If
        End If
    End Sub

    Private Sub MursTableau_AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles MursTableau.AfterExitEditMode
        Dim ActiveCell As UltraGridCell = MursTableau.ActiveCell
        If ActiveCell IsNot Nothing Then
            If Not ActiveCell.Column.Key = "Locked" Then ' Le changement du verrou lors d'un click est géré par la colonne

                'Si changement du Nom, affecte le changement au mur
                If ActiveCell.Column.Key = "Nom" Then
                    ' The row index is used directly as the wall index.
                    CType(listeMurs(ActiveCell.Row.Index), Mur).nom = ActiveCell.Value
                ElseIf ActiveCell.Column.Key = "LongueurPi" Or ActiveCell.Column.Key = "LongueurPo" Then
                    'Si long en pi et po egale 0 -> 1
                    If ActiveCell.Row.Cells("LongueurPi").Value = 0 And ActiveCell.Row.Cells("LongueurPo").Value = 0 Then
                        ActiveCell.Row.Cells("LongueurPo").Value = 1
                    End If
                    ' Feet and inches are combined into decimal feet, for example 10 ft 6 in gives
                    ' 10 + 6/12 = 10.5.
                    ActiveCell.Row.Cells("Longueur").Value = ActiveCell.Row.Cells("LongueurPi").Value + (ActiveCell.Row.Cells("LongueurPo").Value / 12)
                    modifieLongueur(ActiveCell.Row.Index, ActiveCell.Row.Cells("Longueur").Value)

                    calculeLongueurIntNC()
                    ajusteCamera()
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Deleted walls are left out of the sum, and the manual adjustments kept in the Tag values are
    ''' added afterwards. For example, walls of 10, 12 and 10 plus a deleted 12 give 32; with
    ''' aju_perimetre.Tag at 2 the perimeter is 34, and with a height of 8 the wall surface is 256
    ''' plus aju_surfaceMurs.Tag. No label is updated here; updateResultats does that.
    ''' </summary>
    Public Sub calculePerimetre()
        perimetreSansAju = 0
        'NOUVEAU CALCUL DE SURFACE(s)
        For i As Integer = 0 To listeMurs.Count - 1
            If CType(listeMurs(i), Mur).supprime = False Then
                perimetreSansAju += CType(listeMurs(i), Mur).longueur
            End If
        Next

        PerimetreVal = perimetreSansAju + aju_perimetre.Tag
        MursVal = (perimetreSansAju * Hauteur.Tag) + aju_surfaceMurs.Tag

    End Sub


    ''' <summary>
    ''' Runs only when a room node is selected in the Pieces tree. A wall adds its length to every
    ''' category whose flag it carries, so one wall can count in several totals.
    ''' </summary>
    Public Sub calculeLongueurIntNC()
        If Not fenetrePrin.Pieces.ActiveNode Is Nothing Then
            MursInt.Tag = 0
            MursIsol.Tag = 0
            MursInsono.Tag = 0

            'Si les murs sont soustraits aux pieces , les calculer ici
            For i As Integer = 0 To listeMurs.Count - 1
                If CType(listeMurs(i), Mur).supprime = False And CType(listeMurs(i), Mur).murIntNC Then MursInt.Tag += CType(listeMurs(i), Mur).longueur
                If CType(listeMurs(i), Mur).supprime = False And CType(listeMurs(i), Mur).murExterieur Then MursIsol.Tag += CType(listeMurs(i), Mur).longueur
                If CType(listeMurs(i), Mur).supprime = False And CType(listeMurs(i), Mur).murInsono Then MursInsono.Tag += CType(listeMurs(i), Mur).longueur
            Next

            'Longueurs de murs graphiques
            For Each items As UltraTreeNode In fenetrePrin.Pieces.ActiveNode.Nodes
                ' Each child node's Tag must hold a Node, because the cast fails otherwise; the
                ' graphic walls of those nodes are added to the same totals.
                MursInt.Tag += CType(items.Tag, Node).MursIntGraphique
                MursIsol.Tag += CType(items.Tag, Node).MursIsol
                MursInsono.Tag += CType(items.Tag, Node).MursInsono
            Next

            MursInt.Text = CDbl(MursInt.Tag).ToString("N2") & UNITESLONG
            MursIsol.Text = CDbl(MursIsol.Tag).ToString("N2") & UNITESLONG
            MursInsono.Text = CDbl(MursInsono.Tag).ToString("N2") & UNITESLONG
        End If
    End Sub


    ''' <summary>
    ''' Only formats the stored totals to two decimals with their unit suffix, so call it after
    ''' those totals have been recomputed.
    ''' </summary>
    Public Sub updateResultats()
        'MAJ DES RESULTATS de surface (avec 2 chiffres après la virgule)
        surfacePlancher.Text = PlancherVal.ToString("N2") & UNITESSURFACE
        surfacePlafond.Text = PlafondVal.ToString("N2") & UNITESSURFACE
        surfaceMurs.Text = MursVal.ToString("N2") & UNITESSURFACE

        'MAJ DES RESULTATS de longueur (avec 2 chiffres après la virgule)
        perimetre.Text = PerimetreVal.ToString("N2") & UNITESLONG
    End Sub


    ''' <summary>
    ''' The wall keeps its direction, and only its end point moves so that the length matches.
    ''' deplacement is the wanted end minus the current end: with a start of (0,0), an angle of 0,
    ''' an end of (8,0) and a new length of 10, it is (2,0). Cos and sin are rounded to 5 decimals
    ''' so that right angles give an exact 0.
    ''' </summary>
    Public Sub modifieLongueur(ByVal murIndex As Integer, ByVal nouvelleLongueur As Double)

        Dim indexMur As Integer = murIndex
        Dim deplacement As Vector2double
        'Calculer le deplacement nécessaire pour que le point fin du mur ait l'abscisse et l'ordonnée correspondants à la nouvelle longueur
        deplacement = New Vector2double((CType(listeMurs(indexMur), Mur).debut.X + nouvelleLongueur * Math.Round(Math.Cos(CType(listeMurs(indexMur), Mur).angle), 5)) - CType(listeMurs(indexMur), Mur).fin.X, (CType(listeMurs(indexMur), Mur).debut.Y + nouvelleLongueur * Math.Round(Math.Sin(CType(listeMurs(indexMur), Mur).angle), 5)) - CType(listeMurs(indexMur), Mur).fin.Y) 'EX:4-6=-2, 3-9=-6    1-3+5=-2 1-2+10=2

        CType(listeMurs(indexMur), Mur).modifiePointFin(New Vector2double(CType(listeMurs(indexMur), Mur).fin.X + deplacement.x, CType(listeMurs(indexMur), Mur).fin.Y + deplacement.y))

        'ON S'OCCUPE DES MURS MANUELS
        Do
            indexMur += 1
            If indexMur >= listeMurs.Count Then
                indexMur = 0
            End If

            Dim angleMurDepart As Double = CType(listeMurs(indexMur), Mur).angle
            ' The angle is expressed in quarter turns; an angle of π gives 2, which counts as a
            ' right angle.
            Dim angleMurDroit As Single = angleMurDepart / (Math.PI / 2)

            'ON DECALE LE MUR POUR LE COLLER AU MUR QUI BOUGE
            CType(listeMurs(indexMur), Mur).modifiePointDebut(New Vector2double(CType(listeMurs(indexMur), Mur).debut.X + deplacement.x, CType(listeMurs(indexMur), Mur).debut.Y + deplacement.y))


            'Arrondi l'angle
            'C'est ici qu'on doit sortir après avoir changé l'angle des murs jusqu'au prochain droit
            If Math.Round(CType(listeMurs(indexMur), Mur).angle, 6) = Math.Round(angleMurDepart, 6) Or Math.Round(CType(listeMurs(indexMur), Mur).angle, 6) = Math.Round(angleMurDepart - (2 * Math.PI), 6) Or Math.Round(listeMurs(indexMur).angle - (2 * Math.PI), 6) = Math.Round(angleMurDepart, 6) Or (Math.Abs(angleMurDroit - Math.Round(angleMurDroit, 0)) > 0.00001) Then
                Exit Do
            End If

            ' Otherwise the end moves as well, so the whole wall is translated and the walk
            ' continues.
            CType(listeMurs(indexMur), Mur).modifiePointFin(New Vector2double(CType(listeMurs(indexMur), Mur).fin.X + deplacement.x, CType(listeMurs(indexMur), Mur).fin.Y + deplacement.y))

        Loop


        ' Several walls may have changed, so the totals are recomputed and every row is rewritten.
        fillsurface()
        calculePerimetre()
        updateResultats()

        'on re-hydrate le tableau*
        For i As Integer = 0 To listeMurs.Count - 1
            updateTableauMurs(i)
        Next

        'On scroll le tableau en bas
        MursTableau.ActiveRowScrollRegion.Scroll(6)

    End Sub

    ''' <summary>
    ''' The results are returned through ByRef. Walls are tested in list order, so the first wall
    ''' containing the point wins over later walls and over the interior. The point is moved into
    ''' the wall's local frame with the inverse of worldMatrix and tested against the box from
    ''' listePoints(0) to listePoints(3).
    ''' </summary>
    Public Sub getObjetFromPoint(ByRef pointClick As System.Drawing.PointF, ByRef typeObjetOut As String, ByRef indexObjetOut As Integer)
        Dim pointclick3 As New Vector3(pointClick.X, pointClick.Y, 0)

        'VERIFIE LE CLICK DES MUR
        'Pour chaque mur, déterminer si le point est dans la géometrie du mur
        For i As Integer = 0 To listeMurs.Count - 1
            Dim objet As Mur = CType(listeMurs(i), Mur)
            Dim localPointClick As Vector4 = Vector3.Transform(pointclick3, Matrix.Invert(objet.worldMatrix))

            'Calculer le point dans le repère local du mur
            Dim localPointClick2 As Vector2double = New Vector2double(localPointClick.X, localPointClick.Y)

            If localPointClick2.x >= objet.listePoints(0).X And localPointClick2.x <= objet.listePoints(3).X And localPointClick2.y >= objet.listePoints(0).Y And localPointClick2.y <= objet.listePoints(3).Y Then

                typeObjetOut = "Mur"
                indexObjetOut = i
                Exit Sub

            End If

        Next

        'Si le point se trouve a intérieur, faire le calcul de la zone
        If estALInterieur(pointclick3) Then
            typeObjetOut = "SurfaceInt" 'Note: Un string comme cela sera décodé plus tard par SURFACEMONTAGE
            indexObjetOut = -1
            Exit Sub
        End If

        typeObjetOut = "Rien"
        indexObjetOut = -1

    End Sub



    ''' <summary>
    ''' A ray is cast from the point towards +X and the walls it crosses are counted; an odd count
    ''' means the point is inside. Every wall in listeMurs is tested, including those flagged
    ''' supprime.
    ''' </summary>
    Public Function estALInterieur(ByVal pointclick3 As Vector3) As Boolean

        Dim compteurIntersections As Integer = 0
        Dim mur As Mur
        For i As Integer = 0 To listeMurs.Count - 1
            mur = listeMurs(i)

            ' A wall is a candidate when the point lies left of at least one endpoint and its Y is
            ' strictly between the two endpoint Ys. Because of the strict comparison, horizontal
            ' walls never count.
            If (pointclick3.X < mur.debut.x Or pointclick3.X < mur.fin.x) And (pointclick3.Y < mur.debut.y And pointclick3.Y > mur.fin.y Or pointclick3.Y > mur.debut.y And pointclick3.Y < mur.fin.y) Then

                ' A near-vertical wall counts directly, which also avoids a slope with a near-zero
                ' X difference.
                If Math.Abs(mur.fin.x - mur.debut.x) < 0.001 Then
                    'Si le mur est verical on compte une intersection si aussi vertical
                    compteurIntersections += 1
                Else
                    'Sinon calculer la position Y (verticale) et voir si plus grande que pour détermienr l'intersection

                    Dim pointA As System.Drawing.PointF
                    Dim pointB As System.Drawing.PointF
                    If mur.debut.x > mur.fin.x Then
                        pointA = New System.Drawing.PointF(mur.fin.x, mur.fin.y)
                        pointB = New System.Drawing.PointF(mur.debut.x, mur.debut.y)
                    Else
                        pointA = New System.Drawing.PointF(mur.debut.x, mur.debut.y)
                        pointB = New System.Drawing.PointF(mur.fin.x, mur.fin.y)
                    End If

                    ' The crossing X is A.X + (Y − A.Y)/M. For example, with A at (0,0), B at
                    ' (4,8) and a point at (1,4), M = 2, so the crossing is at 2, and 1 < 2 counts
                    ' a crossing. M cannot be 0 here, because the strict Y range needs two
                    ' different Ys.
                    Dim M As Single = (pointB.Y - pointA.Y) / (pointB.X - pointA.X)
                    Dim distanceProjeteeX As Single = (pointclick3.Y - pointA.Y) / M

                    If pointclick3.X < distanceProjeteeX + pointA.X Then
                        compteurIntersections += 1
                    End If

                End If

            End If

        Next
        If compteurIntersections Mod 2 = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    'Partie contenant les aju automatiques

    Private Sub aju_SurfacePlafond_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles aju_surfacePlafond.AfterEnterEditMode
        ' Unless in selection mode, entering edit mode replaces the shown text with the raw Tag
        ' value and selects it; the three handlers below do the same.
        If modeSelection = False Then
            aju_surfacePlafond.Text = aju_surfacePlafond.Tag
            aju_surfacePlafond.SelectAll()
        End If
    End Sub

    Private Sub aju_SurfacePlancher_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles aju_surfacePlancher.AfterEnterEditMode
        If modeSelection = False Then
            aju_surfacePlancher.Text = aju_surfacePlancher.Tag
            aju_surfacePlancher.SelectAll()
        End If
    End Sub

    Private Sub aju_SurfaceMurs_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles aju_surfaceMurs.AfterEnterEditMode
        If modeSelection = False Then
            aju_surfaceMurs.Text = aju_surfaceMurs.Tag
            aju_surfaceMurs.SelectAll()
        End If
    End Sub

    Private Sub aju_perimetre_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles aju_perimetre.AfterEnterEditMode
        If modeSelection = False Then
            aju_perimetre.Text = aju_perimetre.Tag
            aju_perimetre.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Plus acts only on a negative floor adjustment. PlancherVal is shifted by the new Tag minus
    ''' the old one: if Tag goes from −3 to −2, PlancherVal rises by 1.
    ''' </summary>
    Private Sub PlusAjuPlancher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusAjuPlancher.Click

        Dim tempAjuSurfacePlancher As Double
        tempAjuSurfacePlancher = aju_surfacePlancher.Tag

        If aju_surfacePlancher.Tag < 0 And Not modeSelection Then
            ValideEntree.ValideAjustementBouton(aju_surfacePlancher, aju_surfacePlancher.Tag, MoinsAjuPlancher, PlusAjuPlancher, UNITESSURFACE)
            PlancherVal += -tempAjuSurfacePlancher + aju_surfacePlancher.Tag
            surfacePlancher.Text = PlancherVal.ToString("N2") & UNITESSURFACE
        End If
    End Sub

    ''' <summary>
    ''' This mirrors Plus and acts only on a positive adjustment, shifting PlancherVal by the change
    ''' in Tag.
    ''' </summary>
    Private Sub MoinsAjuPlancher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoinsAjuPlancher.Click
        Dim tempAjuSurfacePlancher As Double
        tempAjuSurfacePlancher = aju_surfacePlancher.Tag
        If aju_surfacePlancher.Tag > 0 And Not modeSelection Then
            ValideEntree.ValideAjustementBouton(aju_surfacePlancher, aju_surfacePlancher.Tag, MoinsAjuPlancher, PlusAjuPlancher, UNITESSURFACE)
            PlancherVal += -tempAjuSurfacePlancher + aju_surfacePlancher.Tag
            surfacePlancher.Text = PlancherVal.ToString("N2") & UNITESSURFACE
        End If
    End Sub


End Class
