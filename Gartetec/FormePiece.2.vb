' Drives a room-shape editor that draws walls and a floor in a Direct3D panel, fills a wall grid,
' and shows surface, perimeter and adjustment values taken from nodeActuelle. When its handle is
' created, the form scales its layout for high DPI and sets up unit display for wall lengths. It
' then creates the Direct3D device, picks editing or selection mode, and loads walls through
' loadlistemurs, which rebuilds the floor, table rows, perimeter and results. Zoom and the pan
' methods change only cameraPosition, then rebuild the view matrix and call findSpaceMinMax so the
' visible area follows the camera. Render draws the floor, each wall not marked deleted and the
' wall under construction, and resets the device if presenting fails.
Imports Microsoft.DirectX

Partial Public Class FormePiece
    Inherits System.Windows.Forms.Form

    Private Sub FormePieceV2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        ' Disables the main window while this form is open; the check allows the form to run
        ' without one.
        If fenetrePrin IsNot Nothing Then
            fenetrePrin.Enabled = False
        End If

        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle

        'si on est en haute résolution il faut ajuster la taille du panneau
        'et des colonnes du tableau
        If dpiScaleGlob > 1 Then
            ' The panel gets 90% of the screen height divided by the scale, minus the scaled
            ' bottom panel; e.g. a screen 1440 high at scale 1.5 with PanelBas 40 high gives
            ' 1440*0.9/1.5 - 60 = 804.
            PanelD3D.Height = Screen.FromControl(Me).Bounds.Height * 0.9 / dpiScaleGlob - PanelBas.Height * dpiScaleGlob
            ' Columns 5 to 7 are widened by position, so reordering the grid's columns changes
            ' which ones get wider.
            MursTableau.DisplayLayout.Bands(0).Columns(5).Width = MursTableau.DisplayLayout.Bands(0).Columns(5).Width * dpiScaleGlob
            MursTableau.DisplayLayout.Bands(0).Columns(6).Width = MursTableau.DisplayLayout.Bands(0).Columns(6).Width * dpiScaleGlob
            MursTableau.DisplayLayout.Bands(0).Columns(7).Width = MursTableau.DisplayLayout.Bands(0).Columns(7).Width * dpiScaleGlob

            Me.Location = New Point(((Screen.FromControl(Me).Bounds.Width - Me.Width) / 2) / dpiScaleGlob, 20 * dpiScaleGlob)
            UltraLabel1.Visible = False
            ' Processes pending window messages so the resized panel and moved form are handled
            ' before the device is built from the panel size.
            Application.DoEvents()
        End If

        ' Render writes the live length of the wall under construction only while this Tag is
        ' True.
        LongueurConstruction.Tag = True

        lastPan = New PointF

        fermeAvecOk = False
        ' The three cultures differ only in currency symbol; pattern 1 puts the symbol right after
        ' the number, so when a column formats as currency, 12.5 shows as "12,50'" in feet,
        ' "12,50''" in inches and "12,50 m." in metres (fr-CA uses a comma).
        Dim unitCAD As New Globalization.CultureInfo("fr-ca")
        unitCAD.NumberFormat.CurrencySymbol = "'"
        unitCAD.NumberFormat.CurrencyPositivePattern = 1

        Dim unitCAD2 As New Globalization.CultureInfo("fr-ca")
        unitCAD2.NumberFormat.CurrencySymbol = "''"
        unitCAD2.NumberFormat.CurrencyPositivePattern = 1

        Dim unitCAD3 As New Globalization.CultureInfo("fr-ca")
        unitCAD3.NumberFormat.CurrencySymbol = " m."
        unitCAD3.NumberFormat.CurrencyPositivePattern = 1


        MursTableau.DisplayLayout.Bands(0).Columns("LongueurPi").FormatInfo = unitCAD
        MursTableau.DisplayLayout.Bands(0).Columns("LongueurPo").FormatInfo = unitCAD2
        MursTableau.DisplayLayout.Bands(0).Columns("LongueurM").FormatInfo = unitCAD3
        ' Metric shows only the metre column; otherwise the feet and inch columns show together.
        If metricGlob Then
            MursTableau.DisplayLayout.Bands(0).Columns("LongueurPi").Hidden = True
            MursTableau.DisplayLayout.Bands(0).Columns("LongueurPo").Hidden = True
            MursTableau.DisplayLayout.Bands(0).Columns("LongueurM").Hidden = False
        Else
            MursTableau.DisplayLayout.Bands(0).Columns("LongueurPi").Hidden = False
            MursTableau.DisplayLayout.Bands(0).Columns("LongueurPo").Hidden = False
            MursTableau.DisplayLayout.Bands(0).Columns("LongueurM").Hidden = True
        End If

        fini = False
        snapping = True
        ' The camera looks straight along +Z at (X, Y, 0), so the XY plane is seen from above and
        ' Z acts as the zoom distance.
        cameraPosition = New Vector3(17.0F, 17.0F, -17.0F)

        ' Aspect is taken after the DPI resize so the projection matches the final panel shape.
        aspect = PanelD3D.Width / PanelD3D.Height

        findSpaceMinMax()

        myPresentParameters = New Direct3D.PresentParameters
        myPresentParameters.SwapEffect = Direct3D.SwapEffect.Discard
        myPresentParameters.Windowed = True
        myPresentParameters.DeviceWindow = PanelD3D
        myPresentParameters.MultiSample = Direct3D.MultiSampleType.None
        ' Hardware device with software vertex processing, windowed inside PanelD3D;
        ' myPresentParameters stays in a field because Render reuses it to reset the device.
        myDevice = New Direct3D.Device(Direct3D.Manager.Adapters.Default.Adapter, Direct3D.DeviceType.Hardware, PanelD3D, Direct3D.CreateFlags.SoftwareVertexProcessing, myPresentParameters)

        ' 45° field of view with clip planes at 1 and 1000; zoom keeps camera Z between about -8
        ' and -200, so the wall plane stays inside that range.
        myDevice.Transform.Projection = Matrix.PerspectiveFovLH(Math.PI / 4, aspect, 1, 1000)

        myDevice.Transform.View = Matrix.LookAtLH(cameraPosition, New Vector3(cameraPosition.X, cameraPosition.Y, 0), New Vector3(0, 1, 0))
        myDevice.Transform.World = Matrix.Identity

        myDevice.RenderState.FillMode = Direct3D.FillMode.Solid
        myDevice.RenderState.Lighting = True
        myDevice.RenderState.Ambient = Color.White
        ' Culling is off so floor and wall triangles show whatever their winding order.
        myDevice.RenderState.CullMode = Direct3D.Cull.None

        ' Screen bounds match the panel's pixel size.
        XminScr = 0
        XmaxScr = PanelD3D.Width
        YminScr = 0
        YmaxScr = PanelD3D.Height

        couleurPlancher = Color.FromArgb(0, 107, 164, 200)
        couleurPlancherMat = New Direct3D.Material
        couleurFondationMat = New Direct3D.Material

        ' Initial mode; loadlistemurs replaces it with "Select" or "Rien" when the node already
        ' has walls.
        If modeSelection Then
            mode = "Rien"
        Else
            mode = "FormePiece"
        End If

        surfaceSelectionnee = 0.0
        perimetreSelectionne = 0.0
        customSelectionne = 0.0
        customUnites = ""

        selectionSurfaceMurs = 0.0
        selectionsurfaceplancherplafond = 0.0


        ' Each adjustment field starts from the value kept in its Tag before being checked with
        ' its minus/plus buttons and unit.
        aju_surfacePlancher.Value = aju_surfacePlancher.Tag
        aju_surfaceMurs.Value = aju_surfaceMurs.Tag
        aju_surfacePlafond.Value = aju_surfacePlafond.Tag
        aju_perimetre.Value = aju_perimetre.Tag

        ValideEntree.ValideAjustement(aju_surfacePlafond, aju_surfacePlafond.Tag, MoinsAjuPlafond, PlusAjuPlafond, UNITESSURFACE)
        ValideEntree.ValideAjustement(aju_surfacePlancher, aju_surfacePlancher.Tag, MoinsAjuPlancher, PlusAjuPlancher, UNITESSURFACE)
        ValideEntree.ValideAjustement(aju_surfaceMurs, aju_surfaceMurs.Tag, MoinsAjuMurs, PlusAjuMurs, UNITESSURFACE)
        ValideEntree.ValideAjustement(aju_perimetre, aju_perimetre.Tag, MoinsAjuPerimetre, PlusAjuPerimetre, UNITESLONG)



        If modeSelection Then
            SelectRapideGrp.Visible = True
            SelectionGrp.Visible = True
            LongMursGroup.Visible = False
        Else
            SelectRapideGrp.Visible = False
            SelectionGrp.Visible = False
            LongMursGroup.Visible = True

        End If

        DescriptionPerimetre.Text = ""
        DescriptionSurface.Text = ""
        DescriptionCustom.Text = ""

        ' Assigns images 0 to 4 to the first five shape rows, so typesForme and FormesImages each
        ' need at least five entries.
        typesForme.Rows(0).SetCellValue("Image", FormesImages.Images(0))
        typesForme.Rows(1).SetCellValue("Image", FormesImages.Images(1))
        typesForme.Rows(2).SetCellValue("Image", FormesImages.Images(2))
        typesForme.Rows(3).SetCellValue("Image", FormesImages.Images(3))
        typesForme.Rows(4).SetCellValue("Image", FormesImages.Images(4))

        TypeFormeCombo.DataBind()
        If TypeFormeCombo.Rows.Count > 0 Then TypeFormeCombo.Rows(0).Activate()

        loadlistemurs()
        'si la liste des murs est vide alors on met le combo sur pièce carré
        If listeMurs.Count = 0 And TypeFormeCombo.Rows.Count > 0 And modeSelection = False Then
            TypeFormeCombo.Rows(0).Activate()
            TypeFormeCombo_AfterCloseUp(Nothing, Nothing)
        End If

        ' Selection mode only reads values, so every numeric input becomes read-only.
        If modeSelection Then
            aju_perimetre.ReadOnly = True
            aju_surfaceMurs.ReadOnly = True
            aju_surfacePlancher.ReadOnly = True
            aju_surfacePlafond.ReadOnly = True
            Hauteur.ReadOnly = True
            MursInt.ReadOnly = True
            MursIsol.ReadOnly = True
            MursInsono.ReadOnly = True

            Annuler.Visible = False
        End If


        If modeSelection Then
            UltraToolbarsManager1.Tools("FormePiece").SharedProps.Visible = False
            UltraToolbarsManager1.Tools("MursExt").SharedProps.Visible = False
            UltraToolbarsManager1.Tools("SupprimerMur").SharedProps.Visible = False
            UltraToolbarsManager1.Tools("DeplacerMur").SharedProps.Visible = False
            UltraToolbarsManager1.Tools("ComboContainer").SharedProps.Visible = False
            UltraToolbarsManager1.Tools("MursIntNC").SharedProps.Visible = False
            UltraToolbarsManager1.Tools("MursInsono").SharedProps.Visible = False
        Else
            ' Only in edit mode do these four fields get the shared button handler; the adjustment
            ' fields below get it in every mode.
            AddHandler Hauteur.EditorButtonClick, AddressOf Me.aju_EditorButtonClick
            AddHandler MursInt.EditorButtonClick, AddressOf Me.aju_EditorButtonClick
            AddHandler MursIsol.EditorButtonClick, AddressOf Me.aju_EditorButtonClick
            AddHandler MursInsono.EditorButtonClick, AddressOf Me.aju_EditorButtonClick
            UltraToolbarsManager1.Tools("Select").SharedProps.Visible = False
        End If
        ' -1 means no wall is being moved.
        IndexMurADeplacer = -1

        'le paneau de refoulement
        Hauteur.Tag = nodeActuelle.HauteurGraphique
        ' Numeric values live in each Tag; the Text shows them with two decimals and the unit,
        ' e.g. 8 becomes "8.00" followed by UNITESLONG.
        MursInt.Tag = nodeActuelle.MursIntGraphique
        MursIsol.Tag = nodeActuelle.MursIsol
        MursInsono.Tag = nodeActuelle.MursInsono
        Hauteur.Text = CType(Hauteur.Tag, Double).ToString("N2") & UNITESLONG
        MursInt.Text = CType(MursInt.Tag, Double).ToString("N2") & UNITESLONG
        MursIsol.Text = CType(MursIsol.Tag, Double).ToString("N2") & UNITESLONG
        MursInsono.Text = CType(MursInsono.Tag, Double).ToString("N2") & UNITESLONG
        surfacePlafond.Text = PlafondVal.ToString("N2") & UNITESSURFACE
        surfacePlancher.Text = PlancherVal.ToString("N2") & UNITESSURFACE
        perimetre.Text = PerimetreVal.ToString("N2") & UNITESLONG
        surfaceMurs.Text = MursVal.ToString("N2") & UNITESSURFACE
        listeMursOffset = New ArrayList
        ' Excavation mode removes the toolbar, fixes the panel height at 440, and computes the
        ' foundation offset and results right away.
        If modeExcavation Then
            Me.Text = "Calcul de la surface d'excavation"
            ExcavationGrp.Visible = True
            ExcavationGrp.BringToFront()
            Annuler.Visible = False
            UltraToolbarsManager1.Toolbars.Remove(UltraToolbarsManager1.Toolbars("BarreOutils"))
            PanelD3D.Size = New Size(PanelD3D.Size.Width, 440)
            offsetFondation()
            calculeMathematique()
        End If

        ' Runs after the walls are loaded and any excavation offset is computed.
        ajusteCamera()


        AddHandler aju_surfacePlancher.EditorButtonClick, AddressOf Me.aju_EditorButtonClick
        AddHandler aju_perimetre.EditorButtonClick, AddressOf Me.aju_EditorButtonClick
        AddHandler aju_surfaceMurs.EditorButtonClick, AddressOf Me.aju_EditorButtonClick
        AddHandler aju_surfacePlafond.EditorButtonClick, AddressOf Me.aju_EditorButtonClick
        AddHandler PanelD3D.MouseDown, AddressOf Me.PanelD3D_MouseDown
    End Sub

    ''' <summary>
    ''' The parameterless overload always makes the backup copy.
    ''' </summary>
    Public Sub loadlistemurs()
        loadlistemurs(True)
    End Sub
    Public Sub loadlistemurs(ByVal faireUneCopie As Boolean)
        listeMurs = nodeActuelle.listeMurs
        For Each obj As Mur In listeMurs
            ' Each wall builds its drawing resources against the current myDevice, so this must
            ' run after the device exists.
            obj.createPointers(myDevice)
        Next
        If faireUneCopie Then
            listeMursCopy = New ArrayList
            For Each obj As Mur In listeMurs
                ' New Vector2double endpoints give each copy its own coordinates, so later edits
                ' to the original walls leave listeMursCopy unchanged.
                Dim newObj As Mur = New Mur(New Vector2double(obj.debut.x, obj.debut.y), New Vector2double(obj.fin.x, obj.fin.y), obj.nom, obj.murExterieur, obj.supprime, obj.murInsono, obj.murIntNC, Nothing, 0.1)
                newObj.createPointers(myDevice)
                listeMursCopy.Add(newObj)
            Next
        End If

        ' Selected walls are stored as a comma-delimited index list with commas at both ends;
        ' ",0,3," selects walls 0 and 3, and searching for ",3," keeps index 13 from matching.
        Dim selectionInitStringValue As String = ""
        If modeSelection Then
            selectionInitStringValue = activiteActuelle.Cells("indexMursSelectionnes").Value
        End If

        ' With no walls, none of the rebuilding below runs and mode keeps the value set by the
        ' caller.
        If listeMurs.Count > 0 Then
            If modeSelection Then
                mode = "Select"
            Else
                mode = "Rien"
            End If

            fillsurface()
            ' Clears any wall that was being drawn.
            MurConstruction = Nothing
            Dim i As Integer = 0
            For Each obj As Mur In listeMurs
                updateTableauMurs(i)
                ' The index counts every wall, including those marked deleted, so the stored
                ' positions stay aligned with listeMurs.
                If selectionInitStringValue.IndexOf("," & i.ToString & ",") <> -1 Then
                    obj.selectionne = True
                Else
                    obj.selectionne = False
                End If
                i += 1
            Next

            ' Perimeter and results are computed once all table rows are updated.
            calculePerimetre()
            updateResultats()
            If modeSelection Then
                ' Restores whether the floor itself was selected; Render paints the floor red when
                ' it is.
                surfaceSelectionneeBool = activiteActuelle.Cells("surfaceSelectionneeBool").Value
                calculeSelectionPerimetre()
                calculeSelectionSurface()
                genereDescriptionPerimetre()
                genereDescriptionSurface()
            End If

        End If
    End Sub
    Private Sub FormePieceV2_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        'si la souris est au dessus de la fenetre
        If Me.GetChildAtPoint(Me.PointToClient(New Point(MousePosition.X, MousePosition.Y))) IsNot Nothing Then
            'si la fenetre au dessus de la fenetre au dessus de la souris est PanelD3D
            If Me.GetChildAtPoint(Me.PointToClient(New Point(MousePosition.X, MousePosition.Y))).Name = PanelD3D.Name Then
                ' Any positive wheel delta zooms in by one fixed step, whatever its size.
                If e.Delta > 0 Then
                    zoom(True)
                Else
                    zoom(False)
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Moves the camera by 3 units, checking the bound before the step; from the starting Z of -17,
    ''' zoom in reaches -8 (-14, -11, -8) and zoom out stops at -200 (-197, -200).
    ''' </summary>
    Public Sub zoom(ByVal zoomin As Boolean)
        If zoomin Then
            If cameraPosition.Z < -10 Then
                cameraPosition.Z += 3
            End If
        Else
            If cameraPosition.Z > -200 Then
                cameraPosition.Z -= 3
            End If
        End If

        myDevice.Transform.View = Matrix.LookAtLH(cameraPosition, New Vector3(cameraPosition.X, cameraPosition.Y, 0), New Vector3(0, 1, 0))

        findSpaceMinMax()
        ' Text scale follows the camera distance, which panning leaves unchanged.
        ajusteTextScale(False)

    End Sub

    ''' <summary>
    ''' Direction names are case-sensitive; an unknown name leaves the camera in place but still
    ''' rebuilds the view.
    ''' </summary>
    Public Sub pan(ByVal direction As String, ByVal strength As Double)
        Select Case direction
            Case "Left"
                cameraPosition.X += strength
            Case "Right"
                cameraPosition.X -= strength
            Case "Up"
                cameraPosition.Y -= strength
            Case "Down"
                cameraPosition.Y += strength
        End Select

        myDevice.Transform.View = Matrix.LookAtLH(cameraPosition, New Vector3(cameraPosition.X, cameraPosition.Y, 0), New Vector3(0, 1, 0))

        findSpaceMinMax()
    End Sub
    ''' <summary>
    ''' Moves the camera by half the mouse delta, e.g. a delta of (10, 4) shifts it by (-5, -2).
    ''' </summary>
    Public Sub panDirect(ByRef deltaPan As PointF)
        cameraPosition.X -= deltaPan.X / 2
        cameraPosition.Y -= deltaPan.Y / 2

        myDevice.Transform.View = Matrix.LookAtLH(cameraPosition, New Vector3(cameraPosition.X, cameraPosition.Y, 0), New Vector3(0, 1, 0))

        findSpaceMinMax()
    End Sub

    Public Sub Render(Optional ByVal noirEtBlanc As Boolean = False)
        If noirEtBlanc Then backColorRender = Color.FromArgb(255, 255, 255)
        myDevice.Clear(Direct3D.ClearFlags.Target, backColorRender, 1.0F, 0)
        myDevice.BeginScene()
        ' The vertex format is set here for the floor buffer; walls draw themselves afterwards.
        myDevice.VertexFormat = Direct3D.VertexFormats.Position Or Direct3D.VertexFormats.Diffuse
        ' Floor colour is grey in black-and-white output, red when the surface is selected,
        ' otherwise the same colour set at load; it is applied as the material's ambient colour,
        ' which lighting combines with the white ambient light.
        If vbufSurfaceInt2 IsNot Nothing Then
            If noirEtBlanc Then
                couleurPlancher = Color.FromArgb(220, 220, 220)
            Else
                If surfaceSelectionneeBool Then
                    couleurPlancher = Color.FromArgb(211, 27, 27)
                Else
                    couleurPlancher = Color.FromArgb(0, 107, 164, 200)
                End If
            End If
            couleurPlancherMat.Ambient = couleurPlancher
            myDevice.Material = couleurPlancherMat
            myDevice.Transform.World = Matrix.Identity
            myDevice.SetStreamSource(0, vbufSurfaceInt2, 0)
            myDevice.DrawPrimitives(Direct3D.PrimitiveType.TriangleList, 0, primCountSurfaceInt2)
        End If

        ' Walls marked deleted stay in the list but are not drawn.
        For Each obj As Mur In listeMurs
            If Not obj.supprime Then
                obj.drawMur(noirEtBlanc)
            End If
        Next
        If MurConstruction IsNot Nothing Then
            ' Label size follows camera distance: at Z = -17 the scale is about 0.026.
            MurConstruction.textScale = -cameraPosition.Z / 650
            MurConstruction.drawMur(False)
            If LongueurConstruction.Tag = True Then
                If metricGlob Then
                    LongueurConstruction.Text = Math.Round(MurConstruction.longueurM, 0).ToString("N2") & """" & " < " & Math.Round(MurConstruction.angle * 180 / Math.PI, 0).ToString & "°"
                Else
                    ' E.g. 12 feet, 5.5 inches at an angle of π/2 shows as 12' 5.5" < 90°.
                    LongueurConstruction.Text = Math.Round(MurConstruction.longueurPi, 0).ToString & "' " & Math.Round(MurConstruction.longueurPo, 1).ToString("0.#") & """" & " < " & Math.Round(MurConstruction.angle * 180 / Math.PI, 1).ToString("0.#") & "°"
                End If
            End If
        End If

        myDevice.EndScene()
        ' If Present throws, the device is reset with the stored parameters and ajusteCamera is
        ' called again.
        Try
            myDevice.Present()
        Catch ex As Exception
            myDevice.Reset(myPresentParameters)
            ajusteCamera()
        End Try


    End Sub

End Class
