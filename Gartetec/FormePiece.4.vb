' Saves the room-shape editor's work when the form closes and keeps its floor polygon, camera and
' wall list consistent while it is open. On close in plain drawing mode, the Direct3D panel is
' captured twice from the screen, once as drawn and once after a zoom-out with print text scaling.
' Surfaces, perimeter, volume, adjustments, walls and derived rectangle dimensions are written to
' the current node, and the main window is updated. In selection mode, only the indices of the
' selected walls go back to the activity row. fillsurface tessellates the wall start points into a
' vertex buffer, sums the triangle areas and may reverse the wall order; ajusteCamera fits the
' view to the walls' bounding box. These members share listeMurs, the vertex buffers, myDevice and
' PanelD3D.
Imports Infragistics.Win.UltraWinGrid, Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinTree
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D

Partial Public Class FormePiece
    Inherits System.Windows.Forms.Form

    Private Sub FormePieceV2_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        fini = True
        pb.Message.Text = "Sauvegarde des modifications"
        pb.UltraProgressBar1.Value = 0
        ' Moving focus to Annuler and pumping messages lets the new progress text and focus change
        ' be processed before the slow capture and save work starts.
        Annuler.Focus()
        Application.DoEvents()
        'enleve le mur qui est en construction au moment de fermer
        If MurConstruction IsNot Nothing Then
            MurConstruction = Nothing
            clearPolygon()
        End If
        mode = "Rien"
        ' Geometry is saved only in plain drawing mode, when neither selection nor excavation is
        ' active.
        If Not modeSelection And Not modeExcavation Then
            ' Docking is removed and the overlay buttons are hidden so the panel can take a fixed
            ' 388x288 size and the captured images always have those dimensions.
            PanelD3D.Dock = DockStyle.None
            CancelDernierMur.Visible = False
            ZoomInBouton.Visible = False
            ZoomOutBouton.Visible = False
            PanLeftBouton.Visible = False
            PanRightBouton.Visible = False
            PanUpBouton.Visible = False
            PanDownBouton.Visible = False
            Splitter1.Visible = False
            'redimensionne le panel3D
            PanelD3D.Size = New Size(388, 288)
            ' The camera must be refit after the resize, or the projection would keep the old
            ' aspect ratio and the capture would be stretched.
            ajusteCamera()
            Render(False)
            ' CopyFromScreen reads the pixels shown at the panel's screen position, so the panel
            ' must have just been rendered and be visible, which Render(False) ensures first.
            Dim G As Graphics = PanelD3D.CreateGraphics()
            screenshot = New Bitmap(PanelD3D.Width, PanelD3D.Height, G)
            Dim GImage As Graphics = Graphics.FromImage(screenshot)
            Dim position As Point = Me.PointToScreen(PanelD3D.Location) 'pos pour sauvegarder le screenshot
            GImage.CopyFromScreen(New Point(position.X, position.Y), _
                                  New Point(0, 0), _
                                  New Size(PanelD3D.Width, PanelD3D.Height))
            GImage.Dispose()
            G.Dispose()
            ' The second capture is taken after one zoom-out step and with text rescaled for
            ' printing, then drawn with Render(True).
            zoom(False)
            'modif des textscale pour print
            ajusteTextScale(True)
            Render(True)
            G = PanelD3D.CreateGraphics()
            screenshotBW = New Bitmap(PanelD3D.Width, PanelD3D.Height, G)
            GImage = Graphics.FromImage(screenshotBW)
            GImage.CopyFromScreen(New Point(position.X, position.Y), _
                                    New Point(0, 0), _
                                    New Size(PanelD3D.Width, PanelD3D.Height))
            GImage.Dispose()
            G.Dispose()

            ' The progress window is shown only after both captures, so it cannot appear in the
            ' copied screen region.
            pb.Show()
            Application.DoEvents()

            'redimensionne le screen shot pour 194x144
            Dim screenshotOriginal As Image = screenshot
            screenshot = New Bitmap(screenshotOriginal, 194, 144)
            screenshotOriginal.Dispose()
            Dim screenshotBWOriginal As Image = screenshotBW
            screenshotBW = New Bitmap(screenshotBWOriginal, screenshotBWOriginal.Width, screenshotBWOriginal.Height)
            screenshotBWOriginal.Dispose()
            pb.UltraProgressBar1.Value = 38
            pb.UltraProgressBar1.Value = 47
            PanelD3D.Focus()

            ' Volume is floor area times height; for example, 20 floor units with a height Tag of
            ' 2.5 give 50.
            nodeActuelle.SurfacePlancher = PlancherVal
            nodeActuelle.SurfacePlafond = PlafondVal
            nodeActuelle.SurfaceMurs = MursVal
            nodeActuelle.Perimetre = PerimetreVal
            nodeActuelle.Volume = PlancherVal * Hauteur.Tag
            nodeActuelle.AjustementPerimetre = aju_perimetre.Tag
            nodeActuelle.AjustementMurs = aju_surfaceMurs.Tag
            nodeActuelle.AjustementPlancher = aju_surfacePlancher.Tag
            nodeActuelle.AjustementPlafond = aju_surfacePlafond.Tag
            nodeActuelle.HauteurGraphique = Hauteur.Tag

            'update bool association pointeur
            For Each mur As Mur In listeMurs
                mur.cleanPointers()
            Next

            'sauvegarde la liste de murs
            nodeActuelle.listeMurs = listeMurs

            'si les isolants/ext/insono ont changé, on update tous les parents
            'trouve le pointeur du node actuel
            If (nodeActuelle.MursIntGraphique <> MursInt.Tag) Or
                    (nodeActuelle.MursIsol <> MursIsol.Tag) Or
                    (nodeActuelle.MursInsono <> MursInsono.Tag) Then
                If fenetrePrin.Pieces.ActiveNode IsNot Nothing Then
                    Dim ptr_sender As UltraTreeNode = fenetrePrin.Pieces.ActiveNode
                    Dim deltaMursInt As Double = MursInt.Tag - nodeActuelle.MursIntGraphique
                    Dim deltaMursIsol As Double = MursIsol.Tag - nodeActuelle.MursIsol
                    Dim deltaMursInsono As Double = MursInsono.Tag - nodeActuelle.MursInsono

                    nodeActuelle.MursIntGraphique = MursInt.Tag
                    nodeActuelle.MursIsol = MursIsol.Tag
                    nodeActuelle.MursInsono = MursInsono.Tag

                    'le program jump dans les nodes en montant
                    While ptr_sender.Parent IsNot Nothing
                        ptr_sender = ptr_sender.Parent
                        Dim n As Node = ptr_sender.Tag
                        n.MursIntGraphique += deltaMursInt
                        n.MursIsol += deltaMursIsol
                        n.MursInsono += deltaMursInsono
                        n.dirty = True
                    End While
                End If
            End If
            'update des dimensions
            pb.UltraProgressBar1.Value = 54
            ' Dimensions are rebuilt from scratch on each save.
            nodeActuelle.Dimensions.Clear()

            'si pièce à 4 murs et qu'ils font 90 deg
            If listeMurs.Count = 4 Then
                'verifie les angles
                Dim isNormal As Boolean = True
                For Each mur As Mur In listeMurs
                    Dim angleNormal As Double = mur.angle / (System.Math.PI / 2)
                    If System.Math.Abs(angleNormal - Convert.ToInt32(angleNormal)) > 0.0001 Then
                        isNormal = False
                    End If
                Next
                If isNormal Then
                    Dim T As New longLargHaut
                    ' Walls 0 and 1 are adjacent, so they give the two sides, rounded to 5
                    ' decimals and swapped so longueur is the larger. For example, 3 and 5 give
                    ' longueur 5 and largeur 3.
                    T.longueur = Math.Round(CType(listeMurs.Item(0), Mur).longueur, 5)
                    T.largeur = Math.Round(CType(listeMurs.Item(1), Mur).longueur, 5)
                    If T.longueur < T.largeur Then
                        Dim temp As Double = T.longueur
                        T.longueur = T.largeur
                        T.largeur = temp
                    End If
                    T.hauteur = Hauteur.Tag
                    nodeActuelle.Dimensions.Add(T) 'un seul node, faut pas le ciapper
                End If
            ElseIf listeMurs.Count = 6 Then
                'verifie les angles
                Dim isNormal As Boolean = True
                For Each mur As Mur In listeMurs
                    Dim angleNormal As Double = mur.angle / (System.Math.PI / 2)
                    If System.Math.Abs(angleNormal - Convert.ToInt32(angleNormal)) > 0.0001 Then
                        isNormal = False
                    End If
                Next
                If isNormal Then
                    'trouve le mur le plus court
                    Dim indexPlusCourt As Integer = 0
                    Dim lenPlusCourt As Double = CType(listeMurs.Item(0), Mur).longueur
                    For i As Integer = 1 To listeMurs.Count - 1
                        Dim cur_mur As Mur = listeMurs.Item(i)
                        ' The strict comparison keeps the first wall among several of equal
                        ' shortest length.
                        If cur_mur.longueur < lenPlusCourt Then
                            indexPlusCourt = i
                            lenPlusCourt = cur_mur.longueur
                        End If
                    Next
                    Dim T1 As New longLargHaut, T2 As New longLargHaut
                    Dim indexParcours As Integer 'index du mur qui part de la droite pour modulo et tout
                    'prend les deux murs adjacents qui ne s'y touchent pas
                    'T1, ceux qui touchent le mur le plus court
                    'T2, ceux du deux bouts
                    indexParcours = indexPlusCourt + 3
                    If indexParcours >= listeMurs.Count Then
                        indexParcours -= listeMurs.Count
                    End If
                    T1.longueur = Math.Round(CType(listeMurs.Item(indexParcours), Mur).longueur, 5)
                    indexParcours = indexPlusCourt + 4
                    If indexParcours >= listeMurs.Count Then
                        indexParcours -= listeMurs.Count
                    End If
                    T1.largeur = Math.Round(CType(listeMurs.Item(indexParcours), Mur).longueur, 5)
                    T1.hauteur = Hauteur.Tag

                    indexParcours = indexPlusCourt + 0
                    If indexParcours >= listeMurs.Count Then
                        indexParcours -= listeMurs.Count
                    End If
                    T2.longueur = Math.Round(CType(listeMurs.Item(indexParcours), Mur).longueur, 5)
                    indexParcours = indexPlusCourt + 1
                    If indexParcours >= listeMurs.Count Then
                        indexParcours -= listeMurs.Count
                    End If
                    T2.largeur = Math.Round(CType(listeMurs.Item(indexParcours), Mur).longueur, 5)
                    T2.hauteur = Hauteur.Tag
                    ' Both rectangles are normalised so that longueur is never smaller than
                    ' largeur.
                    If T1.longueur < T1.largeur Then
                        Dim temp As Double = T1.longueur
                        T1.longueur = T1.largeur
                        T1.largeur = temp
                    End If
                    If T2.longueur < T2.largeur Then
                        Dim temp As Double = T2.longueur
                        T2.longueur = T2.largeur
                        T2.largeur = temp
                    End If
                    nodeActuelle.Dimensions.Add(T1)
                    nodeActuelle.Dimensions.Add(T2)
                End If
            Else
                'met comme dimension longueur: 0, largeur: 0
                Dim T As New longLargHaut
                T.longueur = 0
                T.largeur = 0
                T.hauteur = Hauteur.Tag
                nodeActuelle.Dimensions.Add(T) 'un seul node, faut pas le ciapper
            End If

            'update screenshot
            If screenshot IsNot Nothing Then
                ' The resized colour image is shown in the main window and stored on the node
                ' behind the main tree's active node, together with the second capture.
                fenetrePrin.ScreenShotShape.Image = screenshot
                CType(fenetrePrin.Pieces.ActiveNode.Tag, Node).ScreenShotForme = screenshot
            End If
            If screenshotBW IsNot Nothing Then
                CType(fenetrePrin.Pieces.ActiveNode.Tag, Node).ScreenShotFormeBW = screenshotBW
            End If

            'update valeurs
            fenetrePrin.PlancherVal = PlancherVal
            fenetrePrin.PlafondVal = PlafondVal
            fenetrePrin.MursVal = MursVal
            fenetrePrin.PerimetreVal = PerimetreVal
            fenetrePrin.hauteurVal = Hauteur.Tag
            fenetrePrin.mursIntVal = MursInt.Tag
            fenetrePrin.mursInsonoVal = MursInsono.Tag
            fenetrePrin.mursIsolVal = MursIsol.Tag

            'met le ajus dans la fenetre principale
            fenetrePrin.aju_surfacePlancher.Tag = aju_surfacePlancher.Tag
            fenetrePrin.aju_surfacePlafond.Tag = aju_surfacePlafond.Tag
            fenetrePrin.aju_surfaceMurs.Tag = aju_surfaceMurs.Tag
            fenetrePrin.aju_perimetre.Tag = aju_perimetre.Tag

            'met le ajus dans le mode de la piece
            fenetrePrin.updateResultatsEtAju()
            'met le ajus dans la piece
            fenetreProprietesPiece.ajusterQuantitePiece(True)
        ElseIf modeSelection Then
            'dans un criteres de selection
            'genere la liste d'index pour chaque mur qui est selectionne
            Dim indexActuel As String = ""
            For i As Integer = 0 To listeMurs.Count - 1
                Dim murActuel As Mur = listeMurs.Item(i)
                If Not murActuel.supprime And murActuel.selectionne Then
                    indexActuel += "," + i.ToString + ","
                End If
            Next
            'verifie si la fenetre s'est fermee avec un ok pour sauvegarder l'index dans le tableau
            If fermeAvecOk Then
                activiteActuelle.Cells("IndexMursSelectionnes").Value = indexActuel
                activiteActuelle.Cells("SurfaceSelectionneeBool").Value = surfaceSelectionneeBool
            End If
        ElseIf modeExcavation Then
            'dans un critere d'excavation
        End If
        ' This cleanup runs in every mode. The vertex buffers are released here, while the device
        ' itself is released in the Disposed handler.
        pb.UltraProgressBar1.Value = 88
        listeMursOffset.Clear()
        MurConstruction = Nothing
        'enleve propri?t?s du Mur
        If vbufSurfaceInt2 IsNot Nothing Then
            vbufSurfaceInt2.Dispose()
        End If
        If vbufsurfaceFond IsNot Nothing Then
            vbufsurfaceFond.Dispose()
        End If
        ' The device is detached from its window before the panel that hosts the rendering is
        ' disposed.
        myDevice.PresentationParameters.DeviceWindow = Nothing
        If PanelD3D IsNot Nothing Then
            PanelD3D.Dispose()
        End If
        pb.UltraProgressBar1.Value = 97
        pb.Hide()
        ' The main window is re-enabled and given focus as the editor closes.
        If fenetrePrin IsNot Nothing Then
            fenetrePrin.Enabled = True
            fenetrePrin.Focus()
        End If
    End Sub

    Private Sub FormePieceV2_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Checking Disposed keeps the device from being disposed a second time.
        If myDevice IsNot Nothing Then
            If Not myDevice.Disposed Then
                myDevice.Dispose()
            End If
        End If
    End Sub

    'efface les propri?t?s de la forme
    Public Sub clearPolygon()
        ' Resets walls, offsets, the wall being built, both vertex buffers and the grid. Each
        ' total falls back to its adjustment value alone; for example, an aju_perimetre Tag of 2
        ' leaves PerimetreVal at 2.
        listeMurs.Clear()
        listeMursOffset.Clear()
        MurConstruction = Nothing

        If vbufSurfaceInt2 IsNot Nothing Then
            vbufSurfaceInt2.Dispose()
        End If
        vbufSurfaceInt2 = Nothing
        If vbufsurfaceFond IsNot Nothing Then vbufsurfaceFond.Dispose()
        vbufsurfaceFond = Nothing

        'efface les donn?es dans le tableau
        MursData.Rows.Clear()
        PerimetreVal = aju_perimetre.Tag
        MursVal = aju_surfaceMurs.Tag
        PlancherVal = aju_surfacePlancher.Tag
        PlafondVal = aju_surfacePlafond.Tag
        updateResultats()
    End Sub

    'cree la surface interieure de la construction (on assume que les points sont dans le sens horaire)
    Public Sub fillsurface()
        ' Fewer than three walls cannot enclose an area, so the shape is rejected and cleared.
        If listeMurs.Count < 3 Then
            MessageBox.Show("La pièce doit avoir au moins trois côtés", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
            clearPolygon()
            Exit Sub
        End If
        ' Each wall contributes its start point as a polygon vertex at z = 0; the end point is
        ' assumed to be the next wall's start.
        Dim points(listeMurs.Count - 1)() As Double
        'utilise un point par mur
        For i As Integer = 0 To listeMurs.Count - 1
            points(i) = New Double(2) {CType(listeMurs.Item(i), Mur).debut.x, CType(listeMurs.Item(i), Mur).debut.y, 0}
        Next
        'cree la surfacez(creer listePoints et listeLinesInd)
        Dim tess As New Tesselation(points)
        tess.tess()

        ' A tessellation error, or a combine (the tessellator had to merge or create vertices),
        ' rejects the shape. The polygon is then cleared and the device reset with the stored
        ' presentation parameters.
        If Not (tess.erreur Or tess.combine) Then
            ' The tessellator returns three points per triangle, so 12 points give 4 triangles.
            primCountSurfaceInt2 = tess.trianglesPt.Count / 3
            ReDim listepoints2(tess.trianglesPt.Count - 1)
            For i As Integer = 0 To primCountSurfaceInt2 * 3 - 1
                ' Every floor vertex gets the colour RGB 107,164,200 with an alpha of 0, at z = 0.
                listepoints2(i) = New CustomVertex.PositionColored( _
                    CType(tess.trianglesPt.Item(i), Double())(0), _
                    CType(tess.trianglesPt.Item(i), Double())(1), _
                         0, _
                    Drawing.Color.FromArgb(0, 107, 164, 200).ToArgb)
            Next
            tess = Nothing
            If vbufSurfaceInt2 IsNot Nothing Then
                vbufSurfaceInt2.Dispose()
            End If
            ' The buffer is recreated at the exact triangle count after the old one is disposed.
            ' The managed pool lets Direct3D restore its contents after a device reset.
            vbufSurfaceInt2 = New VertexBuffer(GetType(CustomVertex.PositionColored), primCountSurfaceInt2 * 3, myDevice, Usage.WriteOnly Or Usage.SoftwareProcessing, _
                            CustomVertex.PositionColored.Format, Pool.Managed)
            vbufSurfaceInt2.SetData(listepoints2, 0, LockFlags.None)

            'calcule la surface interieure
            surfaceInterieure = calculeSurface(listepoints2)
            PlancherVal = surfaceInterieure + aju_surfacePlancher.Tag
            PlafondVal = surfaceInterieure + aju_surfacePlafond.Tag
            'on assume (pas vraiment) qu'apres le tess les points sont dans l'ordre
            If sensHoraire2() Then
                inverseListe()
                Exit Sub
            End If
        Else
            tess = Nothing
            MessageBox.Show("Cette forme n'est pas valide (ex. murs qui se croisent, mur de longueur 0, etc.)", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
            clearPolygon()

            myDevice.Reset(New Direct3D.PresentParameters() {myPresentParameters})
        End If
    End Sub

    'verifie si dans le senshoraire
    Public Function sensHoraire2() As Boolean
        ' This is the shoelace sum of (x2 - x1)(y2 + y1) over consecutive start points, wrapping
        ' the last back to the first. For the square (0,0),(0,1),(1,1),(1,0), the only non-zero
        ' term is 1 x 2, giving 2 > 0. In axes with x right and y up, that order runs clockwise.
        Dim somme As Double = 0
        For i1 As Integer = 0 To listeMurs.Count - 1
            Dim i2 As Integer = i1 + 1
            If i2 > listeMurs.Count - 1 Then
                i2 = 0
            End If
            somme += (CType(listeMurs.Item(i2), Mur).debut.x - CType(listeMurs.Item(i1), Mur).debut.x) * (CType(listeMurs.Item(i2), Mur).debut.y + CType(listeMurs.Item(i1), Mur).debut.y)
        Next
        Return somme > 0
    End Function

    'verifie si dans le senshoraire
    Public Function sensHoraire() As Boolean
        ' Starting from wall 0, the method takes the midpoint of the current wall and looks for
        ' another wall that spans that midpoint's y and lies to its right. When one is found, it
        ' becomes the current wall and the search repeats. The loop stops at a wall with nothing
        ' to its right; if that wall runs downward, the answer is True.
        Dim distanceX As Integer
        Dim pointA As PointF
        Dim murA As Mur, murCur As Mur
        Dim pente As Single
        Dim [continue] As Boolean = True
        Dim indexcur As Integer = 0
        While [continue]
            [continue] = False
            murA = listeMurs.Item(indexcur)
            pointA.X = (murA.debut.x + murA.fin.x) / 2
            pointA.Y = (murA.debut.y + murA.fin.y) / 2
            For i2 As Integer = 0 To listeMurs.Count - 1
                If i2 <> indexcur Then
                    murCur = listeMurs.Item(i2)
                    'si le x du point A est entre les x du mur
                    If (pointA.X <= murCur.debut.x Or pointA.X <= murCur.fin.x) And (pointA.Y <= murCur.debut.y And pointA.Y >= murCur.fin.y Or pointA.Y >= murCur.debut.y And pointA.Y <= murCur.fin.y) Then
                        '90 degres, bingo! (crisse que je suis fort)
                        If Math.Abs(murCur.fin.x - murCur.debut.x) < 0.001 Then
                            indexcur = i2
                            [continue] = True
                            Exit For
                        End If
                        Dim pointDebut, pointFin As PointF
                        If murCur.debut.x > murCur.fin.x Then
                            pointDebut = New PointF(murCur.fin.x, murCur.fin.y)
                            pointFin = New PointF(murCur.debut.x, murCur.debut.y)
                        Else
                            pointDebut = New PointF(murCur.debut.x, murCur.debut.y)
                            pointFin = New PointF(murCur.fin.x, murCur.fin.y)
                        End If
                        '(y2 - y1)/(x2-x1)
                        pente = (pointFin.Y - pointDebut.Y) / (pointFin.X - pointDebut.X)

                        ' distanceX is an Integer, so the x offset where the wall crosses the
                        ' midpoint's height is rounded before the comparison.
                        distanceX = (pointA.Y - pointDebut.Y) / pente
                        If pointA.X < distanceX + pointDebut.X Then
                            ' Horizontal walls are never jumped to, because their slope is zero.
                            If Math.Abs(murCur.debut.y - murCur.fin.y) > 0.0001 Then
                                'modif pour tester l'autre mur
                                indexcur = i2
                                [continue] = True
                                Exit For
                            End If
                        End If
                    End If
                End If
            Next
        End While
        If murA.fin.y < murA.debut.y Then
            Return True
        Else
            Return False
        End If
    End Function

    'inverse les points dans la liste
    Public Sub inverseListe()
        ' Swapping each wall's start and end, then reversing the list order, keeps the walls
        ' chained end to start. For example, A(p0->p1), B(p1->p2) become B(p2->p1), A(p1->p0). The
        ' angle and matrices of each wall are recomputed from the swapped points.
        Dim tmpChangeMur As PointF
        For Each mur As Mur In listeMurs
            tmpChangeMur.X = mur.debut.x
            tmpChangeMur.Y = mur.debut.y
            mur.debut.x = mur.fin.x
            mur.debut.y = mur.fin.y
            mur.fin.x = tmpChangeMur.X
            mur.fin.y = tmpChangeMur.Y
            mur.calculeAngle()
            mur.calculeMatrices()
        Next
        listeMurs.Reverse()
        listeInversee = True
    End Sub

    'calcule la surface de la forme
    Public Function calculeSurface(ByRef listePoints2() As CustomVertex.PositionColored) As Double
        ' The vertices are read three at a time as triangles and their absolute areas are summed.
        ' Any 1 or 2 leftover vertices are ignored, and only the first three slots of
        ' pointsTriangle are used.
        Dim surface As Double = 0
        Dim pointsTriangle(3) As PointF
        Dim i As Integer = 0
        Do While i <= listePoints2.Length - 3
            pointsTriangle(0) = New PointF(listePoints2(i).X, listePoints2(i).Y)
            i += 1
            pointsTriangle(1) = New PointF(listePoints2(i).X, listePoints2(i).Y)
            i += 1
            pointsTriangle(2) = New PointF(listePoints2(i).X, listePoints2(i).Y)
            i += 1
            surface += surfaceTriangleFromPoints(pointsTriangle)
        Loop
        Return surface
    End Function

    'prend trois points (tableau de trois pointF) et retourne la surface du triangle
    Public Function surfaceTriangleFromPoints(ByRef pointsTriangle() As PointF) As Double
        ' This is the coordinate formula for a triangle's area. For (0,0),(4,0),(0,3) it gives 0.5
        ' x |0 + 4 x 3 + 0| = 6.
        Return System.Math.Abs(0.5 * (pointsTriangle(0).X * (pointsTriangle(1).Y - pointsTriangle(2).Y) + pointsTriangle(1).X * (pointsTriangle(2).Y - pointsTriangle(0).Y) + pointsTriangle(2).X * (pointsTriangle(0).Y - pointsTriangle(1).Y)))
    End Function

    'zoom in
    Private Sub ZoomInBouton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomInBouton.Click
        zoom(True)
    End Sub

    'zoom out
    Private Sub ZoomOutBouton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomOutBouton.Click
        zoom(False)
    End Sub

    'move Up
    Private Sub PanUpBouton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanUpBouton.Click
        ' Each pan button moves the view one step in the direction named by the string.
        pan("Up", 1)
    End Sub

    'move Down
    Private Sub PanDownBouton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanDownBouton.Click
        pan("Down", 1)
    End Sub

    'move Right
    Private Sub PanRightBouton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanRightBouton.Click
        pan("Right", 1)
    End Sub

    'move Left
    Private Sub PanLeftBouton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanLeftBouton.Click
        pan("Left", 1)
    End Sub

    'enleve le dernier mur cree
    Private Sub CancelDernierMur_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelDernierMur.Click
        ' While a wall is being moved, this button restores the backed-up wall list and recomputes
        ' the surface, perimeter and results, instead of removing a wall.
        If mode = "DeplacerMur" Then
            If listeMursBak IsNot Nothing Then
                listeMurs = listeMursBak
                listeMursBak = Nothing
                IndexMurADeplacer = -1
                fillsurface()
                calculePerimetre()
                updateResultats()
            End If
            mode = "Rien"
            Exit Sub
        End If
        ' The last wall becomes the wall under construction again, with its end following the
        ' cursor. Every remaining wall is flagged as under construction, the floor buffer is
        ' dropped and the last grid row is removed, so drawing resumes.
        If listeMurs.Count > 0 Then
            mode = "FormePiece"
            fini = False
            If vbufSurfaceInt2 IsNot Nothing Then
                vbufSurfaceInt2.Dispose()
            End If
            vbufSurfaceInt2 = Nothing
            MurConstruction = listeMurs.Item(listeMurs.Count - 1)
            listeMurs.RemoveAt(listeMurs.Count - 1)
            ' The mouse position is given in screen coordinates, so it is converted to panel
            ' client coordinates and then to scene space.
            Dim point As Point = PanelD3D.PointToClient(New Point(Control.MousePosition.X, Control.MousePosition.Y))
            Dim pointA As PointF = clientToSpace(point)
            MurConstruction.modifiePointFin(New Vector2double(pointA.X, pointA.Y))
            MurConstruction.enConstruction = True
            For Each mur As Mur In listeMurs
                mur.enConstruction = True
            Next
            If MursData.Rows.Count > 0 Then
                MursData.Rows.RemoveAt(MursData.Rows.Count - 1, False)
            End If
        End If
    End Sub

#Region " ajuste camera et controlle "

    Private Sub Splitter1_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles Splitter1.SplitterMoved
        ' The bottom panel sits 60 px below the 3D panel, and the form ends 40 px below the
        ' results group. For example, a panel height of 300 and a group height of 200 give a
        ' bottom panel at y = 360 and a form 600 px high.
        ajusteCamera()
        PanelBas.Location = New Point(PanelBas.Location.X, PanelD3D.Height + 60)
        Me.Size = New Size(Me.Size.Width, PanelBas.Location.Y + GroupResultats.Size.Height + 40)
    End Sub

    Public Sub ajusteCamera()
        If myDevice IsNot Nothing Then
            aspect = PanelD3D.Width / PanelD3D.Height
            ' The vertical field of view is pi/4 (45 degrees), with near and far planes at 1 and
            ' 10000.
            myDevice.Transform.Projection = Matrix.PerspectiveFovLH(0.7853982, aspect, 1, 10000)

            'trouve la boite en espace
            If listeMurs.Count > 0 Then
                Dim XMursMin As Single = CType(listeMurs.Item(0), Mur).debut.x
                Dim XMursMax As Single = CType(listeMurs.Item(0), Mur).debut.x
                Dim YMursMin As Single = CType(listeMurs.Item(0), Mur).debut.y
                Dim YMursMax As Single = CType(listeMurs.Item(0), Mur).debut.y
                For Each mur As Mur In listeMurs
                    If mur.debut.x < XMursMin Then
                        XMursMin = mur.debut.x
                    End If
                    If mur.fin.x < XMursMin Then
                        XMursMin = mur.fin.x
                    End If
                    If mur.debut.x > XMursMax Then
                        XMursMax = mur.debut.x
                    End If
                    If mur.fin.x > XMursMax Then
                        XMursMax = mur.fin.x
                    End If

                    If mur.debut.y < YMursMin Then
                        YMursMin = mur.debut.y
                    End If
                    If mur.fin.y < YMursMin Then
                        YMursMin = mur.fin.y
                    End If
                    If mur.debut.y > YMursMax Then
                        YMursMax = mur.debut.y
                    End If
                    If mur.fin.y > YMursMax Then
                        YMursMax = mur.fin.y
                    End If
                Next
                Dim largeur As Single = XMursMax - XMursMin
                Dim hauteur As Single = YMursMax - YMursMin
                'trouve camera lorsque le x est limitant
                Dim cameraX As Single = -(largeur / 2 / System.Math.Tan(0.39269908169872414) / aspect)
                Dim cameraY As Single = -(hauteur / 2 / System.Math.Tan(0.39269908169872414))
                If cameraX < cameraY Then
                    cameraPosition.Z = CSng(cameraX * 1.2)
                Else
                    cameraPosition.Z = CSng(cameraY * 1.2)
                End If
                ' With no walls, the previous camera position is kept and only the projection and
                ' render states are refreshed.
                cameraPosition.X = XMursMin + largeur / 2
                cameraPosition.Y = YMursMin + hauteur / 2
            End If
            myDevice.Transform.View = Matrix.LookAtLH(cameraPosition, New Vector3(cameraPosition.X, cameraPosition.Y, 0), _
                                                      New Vector3(0, 1, 0))
            XmaxScr = PanelD3D.Width   'taille des murs
            YmaxScr = PanelD3D.Height

            findSpaceMinMax()

            myDevice.RenderState.FillMode = FillMode.Solid
            myDevice.RenderState.Lighting = True
            myDevice.RenderState.Ambient = Color.White
            myDevice.RenderState.CullMode = Cull.None
            ajusteTextScale(False)
        End If
    End Sub

#End Region

    Private Sub MursTableau_AfterCellActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A click on the Locked cell toggles the LockedBool cell and shows image 0 when locked and
        ' image 1 when unlocked. Clearing the active cell lets the next click on the same cell
        ' toggle it again.
        If MursTableau.ActiveCell IsNot Nothing Then
            If MursTableau.ActiveCell.Column.Key = "Locked" Then
                With MursTableau.ActiveCell
                    .Row.Cells("LockedBool").Value = Not .Row.Cells("LockedBool").Value
                    If .Row.Cells("LockedBool").Value = True Then
                        .Value = Locks.Images(0)
                    Else
                        .Value = Locks.Images(1)
                    End If

                End With
                MursTableau.ActiveCell = Nothing
            End If
        End If

    End Sub

End Class
