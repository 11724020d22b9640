' Builds the excavation outline around the room's walls and draws it: offsetFondation copies each
' wall in listeMurs into listeMursOffset, pushes the copies sideways by offset, and calls
' intersectionsOffset to rejoin their corners. It then tessellates the closed outline into
' triangles, loads them into a Direct3D vertex buffer and writes the measured area and perimeter
' into text boxes. calculeMathematique should run after offsetFondation, because it compares a
' closed-form estimate against the Tag values that offsetFondation stores. The remaining handlers
' add walls from a typed length and angle, and move focus through the editors when Enter is
' pressed.
Imports System.Windows.Forms
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinTree

Partial Public Class FormePiece
    Inherits System.Windows.Forms.Form

    Public Sub offsetFondation()
        Dim niveau As Integer = 0
        Dim listeMursPourIntersection As New ArrayList

        ' The list is cleared first so repeated calls rebuild the outline instead of appending to
        ' the previous one.
        listeMursOffset.Clear()
        'creation des objets des murs ============================================================================
        'effectue un offset perpendiculaire sur les murs
        If niveau = 0 Then
            For Each m As Mur In listeMurs
                ' Each copy is built from new Vector2double instances, so moving the copy's points
                ' later leaves the wall in listeMurs where it was.
                listeMursOffset.Add(New Mur(New Vector2double(m.debut.x, m.debut.y), New Vector2double(m.fin.x, m.fin.y), m.nom, False, False, False, False, myDevice, textScale))
                listeMursPourIntersection.Add(New Mur(New Vector2double(m.debut.x, m.debut.y), New Vector2double(m.fin.x, m.fin.y), m.nom, False, False, False, False, myDevice, textScale))
            Next

            For Each m As Mur In listeMursOffset
                Dim angle As Double = m.angle
                ' Subtracting π/2 from the wall's angle gives the direction 90° clockwise from
                ' debut→fin: for a wall from (0,0) to (10,0) and an offset of 2, both ends move by
                ' (0,-2), to y = -2.
                m.modifiePointDebut(New Vector2double(m.debut.x + offset * Math.Cos(angle - Math.PI / 2), m.debut.y + offset * Math.Sin(angle - Math.PI / 2)))
                m.modifiePointFin(New Vector2double(m.fin.x + offset * Math.Cos(angle - Math.PI / 2), m.fin.y + offset * Math.Sin(angle - Math.PI / 2)))
            Next
            ' After the shift, neighbouring walls no longer meet: they leave gaps or overlap at
            ' the corners. intersectionsOffset moves each shared corner back onto the point where
            ' the shifted lines cross.
            intersectionsOffset()
            'effectue un offset par rapport en x et y par rapport au point le plus en haut et a gauche
        ElseIf niveau = 1 Then
            If listeMurs.Count > 0 Then ' on utilise pas un usage de fleche si il n'y a pas de mur existant
                Dim minx, miny As Single
                Dim maxx, maxy As Single
                minx = CType(listeMurs.Item(0), Mur).debut.x
                maxx = CType(listeMurs.Item(0), Mur).debut.x
                miny = CType(listeMurs.Item(0), Mur).debut.y
                maxy = CType(listeMurs.Item(0), Mur).debut.y

                'determine quel est le point de reference minimum et maximum du burreau d'etude
                For Each m As Mur In listeMurs
                    If m.debut.x < minx Then minx = m.debut.x
                    If m.fin.x < minx Then minx = m.fin.x

                    If m.debut.x > maxx Then maxx = m.debut.x
                    If m.fin.x > maxx Then maxx = m.fin.x

                    If m.debut.y < miny Then miny = m.debut.y
                    If m.fin.y < miny Then miny = m.fin.y

                    If m.debut.y > maxy Then maxy = m.debut.y
                    If m.fin.y > maxy Then maxy = m.fin.y
                Next
                minx -= offset
                miny -= offset
                maxx += offset
                maxy += offset

                'creation du rectangle
                listeMursOffset.Add(New Mur(New Vector2double(minx, miny), New Vector2double(maxx, miny), "A", False, False, False, False, myDevice, textScale))
                listeMursOffset.Add(New Mur(New Vector2double(maxx, miny), New Vector2double(maxx, maxy), "B", False, False, False, False, myDevice, textScale))
                listeMursOffset.Add(New Mur(New Vector2double(maxx, maxy), New Vector2double(minx, maxy), "C", False, False, False, False, myDevice, textScale))
                listeMursOffset.Add(New Mur(New Vector2double(minx, maxy), New Vector2double(minx, miny), "D", False, False, False, False, myDevice, textScale))
            End If
        End If

        'Faire la tesselation des murs ========================================================================
        If listeMursOffset.Count > 0 Then
            ' Only each wall's debut is stored, with z = 0. After intersectionsOffset, each wall's
            ' fin equals the next wall's debut, and the last wall closes on the first, so the
            ' start points alone trace the closed polygon.
            Dim listeMursArray(listeMursOffset.Count - 1)() As Double
            Dim perimetre As Double = 0

            For i As Integer = 0 To listeMursOffset.Count - 1
                listeMursArray(i) = New Double() {CType(listeMursOffset.Item(i), Mur).debut.x, CType(listeMursOffset.Item(i), Mur).debut.y, 0}
                perimetre += CType(listeMursOffset.Item(i), Mur).longueur
            Next
            Dim tesselationOffset As New Tesselation(listeMursArray)
            ' After tess, trianglesPt holds a flat list of points, three per triangle, each as a
            ' Double() with x at index 0 and y at index 1.
            tesselationOffset.tess()
            ' If tessellation fails, the vertex buffer and the text boxes keep their previous
            ' values.
            If tesselationOffset.erreur = False Then
                primCountSurfaceFondation = CInt(tesselationOffset.trianglesPt.Count / 3)


                Dim tabVertexOffset(tesselationOffset.trianglesPt.Count - 1) As CustomVertex.PositionColored
                For i As Integer = 0 To primCountSurfaceFondation * 3 - 1
                    ' Every vertex lies on z = 0 and uses the same colour, with alpha 0.
                    tabVertexOffset(i) = New CustomVertex.PositionColored(CSng(CType(tesselationOffset.trianglesPt.Item(i), Double())(0)), CSng(CType(tesselationOffset.trianglesPt.Item(i), Double())(1)), 0, System.Drawing.Color.FromArgb(0, 107, 164, 200).ToArgb)
                Next
                tesselationOffset = Nothing
                If tabVertexOffset.Length > 0 Then
                    ' The old buffer is disposed before it is replaced, so its device resources
                    ' are released on every rebuild.
                    If vbufsurfaceFond IsNot Nothing Then vbufsurfaceFond.Dispose()
                    vbufsurfaceFond = New VertexBuffer(GetType(CustomVertex.PositionColored), primCountSurfaceFondation * 3, myDevice, Usage.WriteOnly Or Usage.SoftwareProcessing, CustomVertex.PositionColored.Format, Pool.Managed)
                    vbufsurfaceFond.SetData(tabVertexOffset, 0, LockFlags.None)
                End If

                'calcule de la surface excavé par les triangles ===========================================================


                SurfaceExcavText.Tag = calculeSurface(tabVertexOffset) - surfaceInterieure
                ' Tag keeps the raw number that calculeMathematique reads, and Text shows it with
                ' two decimals and the unit. Subtracting surfaceInterieure from the triangulated
                ' area leaves only the band outside the room.
                SurfaceExcavText.Text = CDbl(SurfaceExcavText.Tag).ToString("N2") & UNITESSURFACE

                PerimetreExcavText.Tag = perimetre
                PerimetreExcavText.Text = perimetre.ToString("N2") & UNITESLONG
            End If

        End If
    End Sub

    ''' <summary>
    ''' Treats each wall and the one after it, wrapping from the last wall to the first, as lines
    ''' a·x + b·y = -c built from coeffA, coeffB and coeffC, and moves their shared corner to where
    ''' those lines cross. Each pass sets mur1's fin and the next wall's debut. The final pass
    ''' resets wall 0's debut and so closes the loop.
    ''' </summary>
    Public Sub intersectionsOffset()
        For i As Integer = 0 To listeMursOffset.Count - 1
            If i < listeMursOffset.Count Then
                Dim mur1 As Mur = CType(listeMursOffset.Item(i), Mur)
                Dim mur2 As Mur
                If i = listeMursOffset.Count - 1 Then
                    mur2 = CType(listeMursOffset.Item(0), Mur)
                Else
                    mur2 = CType(listeMursOffset.Item(i + 1), Mur)
                End If
                Dim pointIntersection As PointF
                pointIntersection = New PointF()

                'ajuste les points =====================================
                Dim determinant As Double = mur1.coeffA * mur2.coeffB - mur2.coeffA * mur1.coeffB
                ' The determinant is rounded to a whole number, so any |det| up to 0.5 counts as
                ' parallel (Math.Round rounds 0.5 to 0). Parallel walls that are neither
                ' collinear-vertical nor collinear-horizontal are left untouched.
                If Math.Round(determinant, 0) = 0 Then
                    'cas spécial : les lignes sont parallèles
                    If Math.Round(mur1.debut.x, 3) = Math.Round(mur1.fin.x, 3) And Math.Round(mur1.debut.x, 3) = Math.Round(mur2.debut.x, 3) And Math.Round(mur1.debut.x, 3) = Math.Round(mur2.fin.x, 3) Then
                        'cas ou les lignes sont verticales et superposées
                        pointIntersection.X = CType(mur1.fin.x, Single)
                        ' For collinear vertical walls, the corner becomes the midpoint of the
                        ' gap: if mur1 ends at y = 5 and mur2 starts at y = 7, both move to y = 6.
                        pointIntersection.Y = CType((mur1.fin.y + (mur2.debut.y)) / 2, Single)
                        mur1.modifiePointFin(New Vector2double(pointIntersection.X, pointIntersection.Y))
                        mur2.modifiePointDebut(New Vector2double(pointIntersection.X, pointIntersection.Y))
                    ElseIf Math.Round(mur1.debut.y, 3) = Math.Round(mur1.fin.y, 3) And Math.Round(mur1.debut.y, 3) = Math.Round(mur2.debut.y, 3) And Math.Round(mur1.debut.y, 3) = Math.Round(mur2.fin.y, 3) Then
                        'cas ou les lignes sont horizontales et superposées
                        pointIntersection.Y = CType(mur1.fin.y, Single)
                        ' Same treatment for collinear horizontal walls, using the midpoint on x.
                        pointIntersection.X = CType((mur1.fin.x + (mur2.debut.x)) / 2, Single)

                        mur1.modifiePointFin(New Vector2double(pointIntersection.X, pointIntersection.Y))
                        mur2.modifiePointDebut(New Vector2double(pointIntersection.X, pointIntersection.Y))
                    End If

                    'resoud le systeme d'equations pour trouver l'intersection ============
                Else

                    ' Cramer's rule: x = (b2·(-c1) - b1·(-c2))/det and y = (a1·(-c2) -
                    ' a2·(-c1))/det. The result goes through PointF, so the corner is kept only to
                    ' Single precision.
                    pointIntersection.X = CType((mur2.coeffB * (-mur1.coeffC) - mur1.coeffB * (-mur2.coeffC)) / determinant, Single)
                    pointIntersection.Y = CType((mur1.coeffA * (-mur2.coeffC) - mur2.coeffA * (-mur1.coeffC)) / determinant, Single)

                    ' Both walls receive the same point, so mur1's end and mur2's start coincide
                    ' exactly.
                    mur1.modifiePointFin(New Vector2double(pointIntersection.X, pointIntersection.Y))
                    mur2.modifiePointDebut(New Vector2double(pointIntersection.X, pointIntersection.Y))
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Estimates the perimeter and area of the excavation band from the total wall length L alone.
    ''' For a 10×5 rectangle (L = 30) with offset 1, the perimeter is 30 + 8 = 38 and the area is
    ''' (30 + 4)·1 = 34, which matches 12×7 − 10×5.
    ''' </summary>
    Public Sub calculeMathematique()
        Dim longueurMursDeVue As Double = 0
        For Each m As Mur In listeMurs
            longueurMursDeVue += m.longueur
        Next
        PerimetreExcavMathText.Tag = longueurMursDeVue + 8 * offset
        PerimetreExcavMathText.Text = CDbl(PerimetreExcavMathText.Tag).ToString("N2") & UNITESLONG

        SurfaceExcavMathText.Tag = (longueurMursDeVue + 4 * offset) * offset
        SurfaceExcavMathText.Text = CDbl(SurfaceExcavMathText.Tag).ToString("N2") & UNITESSURFACE


        ' Gives the percentage difference of the estimate from the measured value: 38.2 against 38
        ' gives about 0.526 %. A measured value of zero shows 0 instead of dividing by zero.
        If PerimetreExcavText.Tag <> 0 Then
            ErreurPeriText.Tag = (PerimetreExcavMathText.Tag - PerimetreExcavText.Tag) / PerimetreExcavText.Tag * 100
        Else
            ErreurPeriText.Tag = 0
        End If
        ErreurPeriText.Text = CDbl(ErreurPeriText.Tag).ToString("N3") & " %"

        If SurfaceExcavText.Tag <> 0 Then
            ErreurSurfaceText.Tag = (SurfaceExcavMathText.Tag - SurfaceExcavText.Tag) / SurfaceExcavText.Tag * 100
        Else
            ErreurSurfaceText.Tag = 0
        End If
        ErreurSurfaceText.Text = CDbl(ErreurSurfaceText.Tag).ToString("N3") & " %"

    End Sub

    ''' <summary>
    ''' Acts only in FormePiece mode while a wall is under construction. Enter commits that wall
    ''' with the typed length, and any other key first clears the text left over from the previous
    ''' entry.
    ''' </summary>
    Private Sub LongueurConstruction_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LongueurConstruction.KeyDown
        If (mode = "FormePiece" And MurConstruction IsNot Nothing) Then
            If (e.KeyCode = Keys.Enter) Then
                Dim longueur As Double
                Dim angle As Double
                If (ValideEntree.valideLongueurAngle(LongueurConstruction.Text, longueur, angle)) Then
                    Dim point As New PointF()
                    'si aucun angle n'est precise:
                    If angle = -1 Then
                        ' End point = start + length·(cos, sin): from (0,0) with length 4 and
                        ' angle 0, it lands at (4,0).
                        point.X = CType(MurConstruction.debut.x + longueur * Math.Cos(MurConstruction.angle), Single)
                        point.Y = CType(MurConstruction.debut.y + longueur * Math.Sin(MurConstruction.angle), Single)
                    Else
                        point.X = CType(MurConstruction.debut.x + longueur * Math.Cos(angle), Single)
                        point.Y = CType(MurConstruction.debut.y + longueur * Math.Sin(angle), Single)
                    End If

                    MurConstruction.modifiePointFin(New Vector2double(point.X, point.Y))
                    listeMurs.Add(MurConstruction)
                    ajusteTextScale(False)
                    ajusteCamera()
                    ' The next wall starts at zero length on the committed wall's end, and its
                    ' name is the letter after the current count: with one wall in the list,
                    ' Chr(66) gives "B".
                    MurConstruction = New Mur(MurConstruction.fin, MurConstruction.fin, Chr(65 + listeMurs.Count).ToString(), False, False, False, False, myDevice, textScale)
                    MurConstruction.enConstruction = True
                    ' Setting Tag to True makes the next non-Enter key empty the box, so a new
                    ' value replaces the last one rather than adding to it.
                    LongueurConstruction.Tag = True
                    LongueurConstruction.Focus()

                    If listeMurs.Count > 0 Then
                        ' Passes the index of the wall just added.
                        updateTableauMurs(listeMurs.Count - 1)
                    End If
                Else
                    MessageBox.Show("Valeur invalide. Exemple de valeurs valide: 4'2   5'3""   40    30'2"" < 30", "Erreur")
                    LongueurConstruction.Tag = True
                    LongueurConstruction.Focus()
                End If
            Else
                ' Tag is reset after the first clearing, so later keystrokes build up the new
                ' value normally.
                If CBool(LongueurConstruction.Tag) = True Then LongueurConstruction.Text = ""
                LongueurConstruction.Tag = False
            End If
        End If
    End Sub

    Private Sub aju_EditorButtonClick(ByVal sender As Object, ByVal e As EditorButtonEventArgs)
        Dim editBox As UltraTextEditor = CType(sender, UltraTextEditor)
        ' The screen point at the edit box's lower-right corner, the box itself and the "Text"
        ' type are all set on calcuGlob before boutonClick is called.
        VarGlob.calcuGlob.locationVoulue = editBox.PointToScreen(New Point(editBox.Width, editBox.Height))
        VarGlob.calcuGlob.editeur = editBox
        VarGlob.calcuGlob.typeEditeur = "Text"
        VarGlob.calcuGlob.boutonClick()
    End Sub

    Private Sub MursTableau_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MursTableau.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter ends editing of the active cell, and Handled stops the grid from processing
            ' the key any further.
            MursTableau.PerformAction(UltraGridAction.DeactivateCell)
            e.Handled = True
        End If
    End Sub

    Private Sub aju_surfacePlancher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles aju_surfacePlancher.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter commits the value and moves on to the next field in the chain: plancher,
            ' plafond, murs, perimetre, then the results tab.
            aju_surfacePlancher.Editor.ExitEditMode(False, True)
            aju_surfacePlafond.Focus()
        End If
    End Sub

    Private Sub aju_surfacePlafond_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles aju_surfacePlafond.KeyDown
        If e.KeyCode = Keys.Enter Then
            aju_surfacePlafond.Editor.ExitEditMode(False, True)
            aju_surfaceMurs.Focus()
        End If
    End Sub

    Private Sub aju_surfaceMurs_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles aju_surfaceMurs.KeyDown
        If e.KeyCode = Keys.Enter Then
            aju_surfaceMurs.Editor.ExitEditMode(False, True)
            aju_perimetre.Focus()
        End If
    End Sub

    Private Sub aju_perimetre_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles aju_perimetre.KeyDown
        If e.KeyCode = Keys.Enter Then
            aju_perimetre.Editor.ExitEditMode(False, True)
            ' The last field in the chain switches to the "Résultats" tab instead of focusing
            ' another editor.
            UltraTabControl1.Tabs("Résultats").Selected = True
        End If
    End Sub

    Private Sub MursInt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MursInt.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' These single fields commit on Enter without moving focus anywhere.
            MursInt.Editor.ExitEditMode(False, True)
        End If
    End Sub

    Private Sub MursIsol_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MursIsol.KeyDown
        If e.KeyCode = Keys.Enter Then
            MursIsol.Editor.ExitEditMode(False, True)
        End If
    End Sub

    Private Sub MursInsono_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MursInsono.KeyDown
        If e.KeyCode = Keys.Enter Then
            MursInsono.Editor.ExitEditMode(False, True)
        End If
    End Sub

    Private Sub Hauteur_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Hauteur.KeyDown
        If e.KeyCode = Keys.Enter Then
            Hauteur.Editor.ExitEditMode(False, True)
        End If
    End Sub


    Private Sub FormePieceV2_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Re-fits the camera whenever the form's size changes.
        ajusteCamera()
    End Sub

    Private Sub FormePiece_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Calls the splitter handler with Nothing as its event args so the initial layout is
        ' applied at load time; that handler must therefore accept a null e.
        Splitter1_SplitterMoved(Splitter1, Nothing)
    End Sub


End Class
