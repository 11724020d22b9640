' Drives interactive editing of a polygon of walls drawn in a Direct3D panel: toolbar clicks set a
' string mode, and the panel's mouse handlers act according to that mode. Mouse positions are
' turned into drawing-space coordinates by clientToSpace, whose bounds come from findSpaceMinMax
' and the camera position. Walls live in listeMurs as a loop where each wall's end is the next
' wall's start. Drawing, moving and flagging walls all edit that shared list, then call the
' surface, perimeter, grid and results routines to recompute. Mouse moves give live feedback
' (rubber-band wall, dragged wall, panning), while mouse-up commits the action.
Imports System.Math
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FormePiece
    Inherits System.Windows.Forms.Form

    ' Screen limits to map to 2D space
    ' Screen limits in pixels

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

        ' Each tool key maps to a mode string that PanelD3D_MouseUp and PanelD3D_MouseMove test
        ' later; keys not listed here leave the mode unchanged.
        Select Case e.Tool.Key()

            Case "Pan"
                mode = "Pan"

            Case "Zoom"
                mode = "Zoom"

            Case "FormePiece"
                clearPolygon()
                mode = "FormePiece"

            ' Unlike FormePiece, Clear falls back to Select mode after clearPolygon instead of
            ' entering drawing mode.
            Case "Clear"
                mode = "Select"
                clearPolygon()

            Case "Select"
                mode = "Select"

            Case "DeplacerMur"
                mode = "DeplacerMur"

            Case "SupprimerMur"
                mode = "SupprimerMur"

            Case "MursExt"
                mode = "MursExt"

            Case "MursInsono"
                mode = "MursInsono"

            Case "MursInt"
                mode = "MursInt"

            Case "MursIntNC"
                mode = "MursIntNC"

            ' Toggles between two layouts keyed off the panel height. A height of exactly 400
            ' switches to a 640-high panel and a 920-wide form; any other height restores 400 and
            ' 776. The camera is readjusted because the panel's proportions changed.
            Case "Maximize"
                If PanelD3D.Size.Height = 400 Then
                    PanelD3D.Size = New Size(PanelD3D.Size.Width, 640)
                    Me.Size = New Size(920, Me.Size.Height)
                Else
                    PanelD3D.Size = New Size(PanelD3D.Size.Width, 400)
                    Me.Size = New Size(776, Me.Size.Height)
                End If
                ajusteCamera()

            ' The importer receives the main window reference. The wall list is reloaded only when
            ' the dialog returns OK, but the camera is readjusted either way.
            Case "ImporterShape"
                Using importer As New ImporterShape
                    importer.fenetrePrin = Me.fenetrePrin
                    If importer.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        loadlistemurs(False)
                    End If
                End Using
                ajusteCamera()

            Case "Aide"
                Using fenAide As New Aide
                    fenAide.ShowDialog()
                End Using

        End Select

    End Sub

    ''' <summary>
    ''' The first press on the panel subscribes MouseUp and unsubscribes this handler, so MouseUp is
    ''' wired once. RemoveHandler matches the new delegate because delegates with the same target
    ''' and method compare equal. Later presses no longer run this method.
    ''' </summary>
    Private Sub PanelD3D_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        AddHandler PanelD3D.MouseUp, New MouseEventHandler(AddressOf PanelD3D_MouseUp)
        RemoveHandler PanelD3D.MouseDown, New MouseEventHandler(AddressOf PanelD3D_MouseDown)

    End Sub

    Private Sub PanelD3D_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        ' Releases inside the 110 by 53 pixel area at the panel's bottom-right corner are ignored.
        ' Middle-button releases are also ignored, since they belong to panning in
        ' PanelD3D_MouseMove. The position is read from Control.MousePosition rather than from e.
        If PanelD3D.PointToClient(New Point(System.Windows.Forms.Control.MousePosition.X, System.Windows.Forms.Control.MousePosition.Y)).X > PanelD3D.Width - 110 And PanelD3D.PointToClient(New Point(System.Windows.Forms.Control.MousePosition.X, System.Windows.Forms.Control.MousePosition.Y)).Y > PanelD3D.Height - 53 Then
            Exit Sub
        End If

        If e.Button = Windows.Forms.MouseButtons.Middle Then Exit Sub

        Select Case mode

            ' The first click creates a zero-length wall at the cursor; each later click commits
            ' the wall being drawn and starts the next one from its end. Names are letters by list
            ' position: with two walls already stored, Chr(Asc("A") + 2) gives "C".
            Case "FormePiece"
                Dim nouvp As PointF = clientToSpace(PanelD3D.PointToClient(New Point(System.Windows.Forms.Control.MousePosition.X, System.Windows.Forms.Control.MousePosition.Y)))
                If MurConstruction Is Nothing Then
                    MurConstruction = New Mur(New Vector2double(nouvp.X, nouvp.Y), New Vector2double(nouvp.X, nouvp.Y), Chr(Asc("A") + listeMurs.Count).ToString, False, False, False, False, myDevice, textScale)
                    MurConstruction.enConstruction = True
                    LongueurConstruction.Visible = True
                    LongueurConstruction.Focus()
                Else
                    listeMurs.Add(MurConstruction)
                    ajusteTextScale(False)

                    ' The outline closes when at least two walls are committed and the new end
                    ' lies within 1 unit of the first wall's start in both x and y. The end is
                    ' then set exactly onto that start, drawing stops with mode "Rien", and the
                    ' surface, perimeter and results are recomputed.
                    If listeMurs.Count > 1 And Abs(CType(listeMurs(0), Mur).debut.x - MurConstruction.fin.x) < 1.0 And Abs(CType(listeMurs(0), Mur).debut.y - MurConstruction.fin.y) < 1.0 Then

                        MurConstruction.modifiePointFin(CType(listeMurs(0), Mur).debut)
                        MurConstruction = Nothing

                        LongueurConstruction.Visible = False
                        Me.mode = "Rien"

                        For Each mur As Mur In listeMurs
                            mur.enConstruction = False
                        Next

                        fillsurface()
                        calculePerimetre()
                        updateResultats()

                    Else
                        MurConstruction = New Mur(MurConstruction.fin, MurConstruction.fin, Chr(Asc("A") + listeMurs.Count).ToString, False, False, False, False, myDevice, textScale)
                        MurConstruction.enConstruction = True
                        LongueurConstruction.Tag = True
                        LongueurConstruction.Focus()
                    End If

                    ' Only the grid row of the wall just committed is refreshed.
                    If listeMurs.Count > 0 Then
                        updateTableauMurs(listeMurs.Count - 1)
                    End If

                End If

            Case "MursInt"

            ' Moving takes two clicks. The first picks a wall and snapshots every wall into
            ' listeMursBak as new Mur copies. The second commits the drag performed in
            ' PanelD3D_MouseMove.
            Case "DeplacerMur"
                Dim objetType As String
                Dim indexObjet As Integer
                If Me.IndexMurADeplacer = -1 Then
                    Dim pt As PointF = clientToSpace(PanelD3D.PointToClient(New Point(System.Windows.Forms.Control.MousePosition.X, System.Windows.Forms.Control.MousePosition.Y)))
                    getObjetFromPoint(pt, objetType, indexObjet)
                    If objetType = "Mur" Then
                        Me.IndexMurADeplacer = indexObjet

                        listeMursBak = New ArrayList

                        For Each mur As Mur In listeMurs
                            listeMursBak.Add(New Mur(New Vector2double(mur.debut.x, mur.debut.y), New Vector2double(mur.fin.x, mur.fin.y), mur.nom, mur.murExterieur, mur.supprime, mur.murInsono, mur.murIntNC, myDevice, textScale))
                        Next

                    End If
                Else
                    ' The commit needs more than two walls; otherwise IndexMurADeplacer stays set
                    ' and the drag continues. Every row is refreshed because neighbouring walls
                    ' moved too. The index then returns to -1, so the next click picks a wall
                    ' again.
                    If listeMurs.Count > 2 Then

                        For i As Integer = 0 To listeMurs.Count - 1
                            updateTableauMurs(i)
                        Next

                        MursTableau.ActiveRowScrollRegion.Scroll(RowScrollAction.ActiveRowAtTop)

                        fillsurface()
                        calculePerimetre()
                        updateResultats()
                        ajusteCamera()

                        listeMursBak = Nothing
                        Me.IndexMurADeplacer = -1

                        calculeLongueurIntNC()

                    End If
                End If

            ' Toggles the wall's deleted flag and mirrors it into the grid's Visible cell; the
            ' filter Visible = True then hides the rows of deleted walls. Perimeter and lengths
            ' are recomputed, but the surface is not refilled.
            Case "SupprimerMur"
                Dim objetType As String
                Dim indexMur As Integer
                Dim pt As PointF = clientToSpace(PanelD3D.PointToClient(New Point(System.Windows.Forms.Control.MousePosition.X, System.Windows.Forms.Control.MousePosition.Y)))
                getObjetFromPoint(pt, objetType, indexMur)

                If objetType = "Mur" Then

                    If listeMurs.Count > indexMur Then
                        CType(listeMurs(indexMur), Mur).supprime = Not CType(listeMurs(indexMur), Mur).supprime
                    End If

                    Me.MursTableau.DisplayLayout.Bands(0).ColumnFilters("Visible").FilterConditions.Clear()
                    Me.MursTableau.DisplayLayout.Bands(0).ColumnFilters("Visible").FilterConditions.Add(FilterComparisionOperator.Equals, True)
                    Me.MursData.Rows(indexMur).SetCellValue("Visible", Not CType(listeMurs(indexMur), Mur).supprime)

                    Me.MursTableau.ActiveRowScrollRegion.Scroll(RowScrollAction.ActiveRowAtTop)

                    calculePerimetre()
                    updateResultats()

                    calculeLongueurIntNC()

                End If

            ' Deleted walls cannot be selected. A click on the interior surface toggles that
            ' surface's selection instead, and each case refreshes only the descriptions it
            ' affects.
            Case "Select"
                Dim objetType As String
                Dim indexMur As Integer
                Dim pt As PointF = clientToSpace(PanelD3D.PointToClient(New Point(System.Windows.Forms.Control.MousePosition.X, System.Windows.Forms.Control.MousePosition.Y)))
                getObjetFromPoint(pt, objetType, indexMur)
                If objetType = "Mur" Then
                    If listeMurs.Count > indexMur Then
                        If Not CType(listeMurs(indexMur), Mur).supprime Then
                            CType(listeMurs(indexMur), Mur).selectionne = Not CType(listeMurs(indexMur), Mur).selectionne
                        End If
                    End If
                    calculeSelectionPerimetre()

                    genereDescriptionSurface()
                    genereDescriptionPerimetre()

                ElseIf objetType = "SurfaceInt" Then
                    surfaceSelectionneeBool = Not surfaceSelectionneeBool
                    calculeSelectionSurface()
                    genereDescriptionSurface()
                End If


            ' The exterior and insono flags are exclusive: switching one on or off clears the
            ' other, while the MursIntNC flag toggles independently. Deleted walls are left
            ' unchanged.
            Case "MursExt"
                Dim objetType As String
                Dim indexMur As Integer
                Dim pt As PointF = clientToSpace(PanelD3D.PointToClient(New Point(System.Windows.Forms.Control.MousePosition.X, System.Windows.Forms.Control.MousePosition.Y)))
                getObjetFromPoint(pt, objetType, indexMur)
                If objetType = "Mur" Then
                    If listeMurs.Count > indexMur Then
                        If Not CType(listeMurs(indexMur), Mur).supprime Then
                            CType(listeMurs(indexMur), Mur).murExterieur = Not CType(listeMurs(indexMur), Mur).murExterieur
                            CType(listeMurs(indexMur), Mur).murInsono = False
                            calculeLongueurIntNC()
                        End If
                    End If
                End If

            Case "MursInsono"
                Dim objetType As String
                Dim indexMur As Integer
                Dim pt As PointF = clientToSpace(PanelD3D.PointToClient(New Point(System.Windows.Forms.Control.MousePosition.X, System.Windows.Forms.Control.MousePosition.Y)))
                getObjetFromPoint(pt, objetType, indexMur)
                If objetType = "Mur" Then
                    If listeMurs.Count > indexMur Then
                        If Not CType(listeMurs(indexMur), Mur).supprime Then
                            CType(listeMurs(indexMur), Mur).murInsono = Not CType(listeMurs(indexMur), Mur).murInsono
                            CType(listeMurs(indexMur), Mur).murExterieur = False
                            calculeLongueurIntNC()
                        End If
                    End If
                End If

            Case "MursIntNC"
                Dim objetType As String
                Dim indexMur As Integer
                Dim pt As PointF = clientToSpace(PanelD3D.PointToClient(New Point(System.Windows.Forms.Control.MousePosition.X, System.Windows.Forms.Control.MousePosition.Y)))
                getObjetFromPoint(pt, objetType, indexMur)
                If objetType = "Mur" Then
                    If listeMurs.Count > indexMur Then
                        If Not CType(listeMurs(indexMur), Mur).supprime Then
                            CType(listeMurs(indexMur), Mur).murIntNC = Not CType(listeMurs(indexMur), Mur).murIntNC
                            calculeLongueurIntNC()
                        End If
                    End If
                End If

        End Select

    End Sub


    Private Sub PanelD3D_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelD3D.MouseMove

        Select Case Me.mode

            ' The wall being drawn follows the cursor. After optional snapping, its end is pulled
            ' onto the x or y of any stored wall start within 1 unit, so new corners line up with
            ' existing ones. The first-wall check runs last, so closing the loop overrides that
            ' alignment.
            Case "FormePiece"
                If Not MurConstruction Is Nothing Then
                    Dim nouvp As PointF = clientToSpace(PanelD3D.PointToClient(New Point(System.Windows.Forms.Control.MousePosition.X, System.Windows.Forms.Control.MousePosition.Y)))

                    Me.MurConstruction.modifiePointFin(New Vector2double(nouvp.X, nouvp.Y))

                    If snapping Then
                        Me.MurConstruction.snap()
                    End If

                    If listeMurs.Count > 0 Then

                        For Each mur As Mur In listeMurs

                            If Abs(mur.debut.x - MurConstruction.fin.x) < 1.0 Then
                                Me.MurConstruction.modifiePointFin(New Vector2double(mur.debut.x, MurConstruction.fin.y))
                            End If

                            If Abs(mur.debut.y - MurConstruction.fin.y) < 1.0 Then
                                Me.MurConstruction.modifiePointFin(New Vector2double(MurConstruction.fin.x, mur.debut.y))
                            End If

                        Next

                        If listeMurs.Count > 1 And Abs(CType(listeMurs(0), Mur).debut.x - MurConstruction.fin.x) < 1.0 And Abs(CType(listeMurs(0), Mur).debut.y - MurConstruction.fin.y) < 1.0 Then
                            Me.MurConstruction.modifiePointFin(CType(listeMurs(0), Mur).debut)
                        End If

                    End If

                    panEdges()
                End If

            ' The wall list is treated as circular: the last wall's next wall is wall 0, and wall
            ' 0's previous wall is the last one.
            Case "DeplacerMur"
                If Not Me.IndexMurADeplacer = -1 Then

                    Dim mur As Mur = CType(listeMurs(IndexMurADeplacer), Mur)
                    Dim murSuivant As Mur

                    If Me.IndexMurADeplacer = listeMurs.Count - 1 Then
                        murSuivant = CType(listeMurs(0), Mur)
                    Else
                        murSuivant = CType(listeMurs(IndexMurADeplacer + 1), Mur)
                    End If

                    Dim murPrecedent As Mur
                    If Me.IndexMurADeplacer = 0 Then
                        murPrecedent = CType(listeMurs(listeMurs.Count - 1), Mur)
                    Else
                        murPrecedent = CType(listeMurs(IndexMurADeplacer - 1), Mur)
                    End If

                    Dim pt As PointF = clientToSpace(PanelD3D.PointToClient(New Point(System.Windows.Forms.Control.MousePosition.X, System.Windows.Forms.Control.MousePosition.Y)))

                    ' Signed distance from the cursor to the wall's line A·x + B·y + C = 0,
                    ' obtained by dividing by the norm of (A, B).
                    Dim deplacement As Double = (mur.coeffA * pt.X + mur.coeffB * pt.Y + mur.coeffC) / Sqrt(Pow(mur.coeffA, 2) + Pow(mur.coeffB, 2))

                    ' Quantizes the distance to twelfths. Floor gives the whole part, and the
                    ' fraction times 12 is converted to Integer, which rounds. For 2.37, m = 2 and
                    ' n = CInt(4.44) = 4, giving 2 + 4/12 ≈ 2.333; for -0.5, m = -1 and n = 6,
                    ' giving -0.5.
                    Dim m As Integer = Floor(deplacement)
                    Dim n As Integer = (deplacement - CType(m, Double)) * 12
                    deplacement = CType(m, Double) + CType(n, Double) / 12

                    ' modifie debut mur
                    mur.debut.x += deplacement * Cos(mur.angle - PI / 2)
                    ' Both endpoints shift by the same amount along angle − π/2, perpendicular to
                    ' the wall, so its length and direction are kept. The distance is remeasured
                    ' from the wall's current line at every event, so each move adds only the
                    ' remaining gap rather than a total from the drag start.
                    mur.debut.y += deplacement * Sin(mur.angle - PI / 2)

                    ' modifie fin mur
                    mur.modifiePointFin(New Vector2double(mur.fin.x + deplacement * Cos(mur.angle - PI / 2), mur.fin.y + deplacement * Sin(mur.angle - PI / 2)))

                    ' boucle
                    murPrecedent.modifiePointFin(New Vector2double(mur.debut.x, mur.debut.y))

                    ' boucle
                    murSuivant.modifiePointDebut(New Vector2double(mur.fin.x, mur.fin.y))

                    ' Having moved the previous wall's end and the next wall's start onto this
                    ' wall, the loop stays joined; panEdges scrolls when the cursor nears a panel
                    ' edge.
                    panEdges()
                End If

        End Select

        ' A middle-button drag pans by the drawing-space change between successive move events.
        ' The first event only records lastPan, and any move without the middle button ends the
        ' pan and restores the cursor.
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Me.Cursor = Cursors.NoMove2D
            Dim tmp As PointF = clientToSpace(PanelD3D.PointToClient(New Point(System.Windows.Forms.Control.MousePosition.X, System.Windows.Forms.Control.MousePosition.Y)))
            If panning Then
                panDirect(New PointF(tmp.X - lastPan.X, tmp.Y - lastPan.Y))
            Else
                panning = True
            End If
            lastPan = tmp
            Exit Sub
        End If

        Cursor = Cursors.Default
        panning = False

    End Sub

    ''' <summary>
    ''' Scrolls the view by 0.2 when the cursor is within 20 pixels of the top, bottom or left edge,
    ''' or 30 pixels of the right. The direction named is opposite to the edge, and ElseIf limits
    ''' each call to one direction, with the top edge checked first.
    ''' </summary>
    Sub panEdges()
        Dim coord As Point = PanelD3D.PointToClient(New Point(System.Windows.Forms.Control.MousePosition.X, System.Windows.Forms.Control.MousePosition.Y))

        If coord.Y < 20 Then
            pan("Down", 0.2)
        ElseIf coord.Y > PanelD3D.Size.Height - 20 Then
            pan("Up", 0.2)
        ElseIf coord.X < 20 Then
            pan("Right", 0.2)
        ElseIf coord.X > PanelD3D.Size.Width - 30 Then
            pan("Left", 0.2)
        End If
    End Sub

    ''' <summary>
    ''' Linearly maps panel pixels onto the visible space bounds, flipping Y because screen Y grows
    ''' downward. With XminScr = 0, XmaxScr = 800, Xmin = -10 and Xmax = 10, pixel x 400 maps to -10
    ''' + 20·400/800 = 0. Results match the drawing only while the bounds are current.
    ''' </summary>
    Function clientToSpace(ByRef screenPoint As Point) As PointF

        Dim tmp As PointF = New PointF     'Return a point in 2D space
        tmp.X = Xmin + (Xmax - Xmin) * screenPoint.X / (XmaxScr - XminScr)
        tmp.Y = Ymin + (Ymax - Ymin) * (YmaxScr - screenPoint.Y) / (YmaxScr - YminScr)
        Return tmp

    End Function

    ''' <summary>
    ''' Computes the visible extents for a camera at distance |Z| using a vertical half-angle of
    ''' π/8, widened by aspect horizontally. With Z = -100, tan(π/8) ≈ 0.414 gives Y from the
    ''' camera's Y − 41.4 to + 41.4; aspect 1.5 gives X ±62.1 around the camera's X.
    ''' </summary>
    Sub findSpaceMinMax()
        ' Define screen size in space coordinates
        Xmin = cameraPosition.X - Abs(cameraPosition.Z) * Tan(PI / 8) * aspect
        Xmax = cameraPosition.X + Abs(cameraPosition.Z) * Tan(PI / 8) * aspect
        Ymin = cameraPosition.Y - Abs(cameraPosition.Z) * Tan(PI / 8)

        Ymax = cameraPosition.Y + Abs(cameraPosition.Z) * Tan(PI / 8)

    End Sub

End Class
