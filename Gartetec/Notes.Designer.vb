<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Notes
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents DescriptionText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents AjoutImage As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ImageListIcons As System.Windows.Forms.ImageList
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SupprImage As Infragistics.Win.Misc.UltraButton
    Friend WithEvents listeImages As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents thumbsImages As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents FinePointe As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrasPointe As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Efface As Infragistics.Win.Misc.UltraButton
    Friend WithEvents icones As System.Windows.Forms.ImageList
    Friend WithEvents PanelInk As System.Windows.Forms.Panel
    Friend WithEvents carreaute As System.Windows.Forms.ImageList
    Friend WithEvents TextNoteButton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents TextNote As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents clavierTablet As System.Windows.Forms.ImageList

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Notes))
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NoteSmall")
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NoteBig")
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Description")
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("TextNote")
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoteSmall")
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoteBig")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description")
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TextNote")
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.DescriptionText = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.AjoutImage = New Infragistics.Win.Misc.UltraButton()
        Me.ImageListIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SupprImage = New Infragistics.Win.Misc.UltraButton()
        Me.listeImages = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.thumbsImages = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.FinePointe = New Infragistics.Win.Misc.UltraButton()
        Me.icones = New System.Windows.Forms.ImageList(Me.components)
        Me.GrasPointe = New Infragistics.Win.Misc.UltraButton()
        Me.Efface = New Infragistics.Win.Misc.UltraButton()
        Me.PanelInk = New System.Windows.Forms.Panel()
        Me.TextNote = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.carreaute = New System.Windows.Forms.ImageList(Me.components)
        Me.TextNoteButton = New Infragistics.Win.Misc.UltraButton()
        Me.clavierTablet = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.DescriptionText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.listeImages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.thumbsImages, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInk.SuspendLayout()
        CType(Me.TextNote, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DescriptionText
        '
        Me.DescriptionText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DescriptionText.Location = New System.Drawing.Point(240, 622)
        Me.DescriptionText.Multiline = True
        Me.DescriptionText.Name = "DescriptionText"
        Me.DescriptionText.Size = New System.Drawing.Size(703, 32)
        Me.DescriptionText.TabIndex = 28
        '
        'AjoutImage
        '
        Me.AjoutImage.AcceptsFocus = False
        Me.AjoutImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = 0
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.AjoutImage.Appearance = Appearance1
        Me.AjoutImage.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.AjoutImage.HotTrackAppearance = Appearance2
        Me.AjoutImage.ImageList = Me.ImageListIcons
        Me.AjoutImage.Location = New System.Drawing.Point(1, 622)
        Me.AjoutImage.Name = "AjoutImage"
        Me.AjoutImage.Size = New System.Drawing.Size(26, 24)
        Me.AjoutImage.TabIndex = 26
        Me.AjoutImage.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.AjoutImage.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ImageListIcons
        '
        Me.ImageListIcons.ImageStream = CType(resources.GetObject("ImageListIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListIcons.Images.SetKeyName(0, "")
        Me.ImageListIcons.Images.SetKeyName(1, "")
        Me.ImageListIcons.Images.SetKeyName(2, "")
        Me.ImageListIcons.Images.SetKeyName(3, "")
        Me.ImageListIcons.Images.SetKeyName(4, "")
        Me.ImageListIcons.Images.SetKeyName(5, "")
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Photos (*.jpg;*.gif;*.tif;*.bmp;*.png)|*.jpg;*.gif;*.tif;*.bmp;*.png"
        '
        'SupprImage
        '
        Me.SupprImage.AcceptsFocus = False
        Me.SupprImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.Image = 1
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.SupprImage.Appearance = Appearance3
        Me.SupprImage.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.SupprImage.HotTrackAppearance = Appearance4
        Me.SupprImage.ImageList = Me.ImageListIcons
        Me.SupprImage.Location = New System.Drawing.Point(28, 622)
        Me.SupprImage.Name = "SupprImage"
        Me.SupprImage.Size = New System.Drawing.Size(26, 24)
        Me.SupprImage.TabIndex = 27
        Me.SupprImage.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.SupprImage.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'listeImages
        '
        UltraDataColumn1.DataType = GetType(System.Drawing.Bitmap)
        UltraDataColumn2.DataType = GetType(Object)
        Me.listeImages.Band.Columns.AddRange(New Object() {UltraDataColumn1, UltraDataColumn2, UltraDataColumn3, UltraDataColumn4})
        '
        'thumbsImages
        '
        Me.thumbsImages.Cursor = System.Windows.Forms.Cursors.Default
        Me.thumbsImages.DataMember = "Band 0"
        Me.thumbsImages.DataSource = Me.listeImages
        Appearance21.BackColor = System.Drawing.SystemColors.Window
        Appearance21.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.thumbsImages.DisplayLayout.Appearance = Appearance21
        UltraGridBand1.ColHeadersVisible = False
        Appearance25.ImageHAlign = Infragistics.Win.HAlign.Center
        UltraGridColumn1.CellAppearance = Appearance25
        UltraGridColumn1.CellDisplayStyle = Infragistics.Win.UltraWinGrid.CellDisplayStyle.FullEditor
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn1.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn1.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(152, 158)
        UltraGridColumn1.RowLayoutColumnInfo.SpanX = 1
        UltraGridColumn1.RowLayoutColumnInfo.SpanY = 1
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.Hidden = True
        Appearance26.TextHAlignAsString = "Center"
        UltraGridColumn3.CellAppearance = Appearance26
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn3.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn3.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(152, 25)
        UltraGridColumn3.RowLayoutColumnInfo.SpanX = 1
        UltraGridColumn3.RowLayoutColumnInfo.SpanY = 1
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.Hidden = True
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4})
        Appearance20.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Appearance20.BackColor2 = System.Drawing.SystemColors.InactiveCaptionText
        Appearance20.ForeColor = System.Drawing.Color.Black
        UltraGridBand1.Override.ActiveRowAppearance = Appearance20
        UltraGridBand1.RowLayoutStyle = Infragistics.Win.UltraWinGrid.RowLayoutStyle.ColumnLayout
        Me.thumbsImages.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.thumbsImages.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.thumbsImages.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance27.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance27.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.BorderColor = System.Drawing.SystemColors.Window
        Me.thumbsImages.DisplayLayout.GroupByBox.Appearance = Appearance27
        Appearance28.ForeColor = System.Drawing.SystemColors.GrayText
        Me.thumbsImages.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance28
        Me.thumbsImages.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance22.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance22.BackColor2 = System.Drawing.SystemColors.Control
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance22.ForeColor = System.Drawing.SystemColors.GrayText
        Me.thumbsImages.DisplayLayout.GroupByBox.PromptAppearance = Appearance22
        Me.thumbsImages.DisplayLayout.MaxColScrollRegions = 1
        Me.thumbsImages.DisplayLayout.MaxRowScrollRegions = 1
        Appearance23.BackColor = System.Drawing.SystemColors.Window
        Appearance23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.thumbsImages.DisplayLayout.Override.ActiveCellAppearance = Appearance23
        Appearance24.BackColor = System.Drawing.SystemColors.Highlight
        Appearance24.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.thumbsImages.DisplayLayout.Override.ActiveRowAppearance = Appearance24
        Me.thumbsImages.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.thumbsImages.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.thumbsImages.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.thumbsImages.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.thumbsImages.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.thumbsImages.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.thumbsImages.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.thumbsImages.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.thumbsImages.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance18.BackColor = System.Drawing.SystemColors.Window
        Me.thumbsImages.DisplayLayout.Override.CardAreaAppearance = Appearance18
        Appearance19.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.thumbsImages.DisplayLayout.Override.CellAppearance = Appearance19
        Me.thumbsImages.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.thumbsImages.DisplayLayout.Override.CellPadding = 0
        Me.thumbsImages.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance35.BackColor = System.Drawing.SystemColors.Control
        Appearance35.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance35.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance35.BorderColor = System.Drawing.SystemColors.Window
        Me.thumbsImages.DisplayLayout.Override.GroupByRowAppearance = Appearance35
        Appearance17.TextHAlignAsString = "Left"
        Me.thumbsImages.DisplayLayout.Override.HeaderAppearance = Appearance17
        Appearance16.BackColor = System.Drawing.SystemColors.Window
        Me.thumbsImages.DisplayLayout.Override.RowAppearance = Appearance16
        Me.thumbsImages.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.thumbsImages.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.thumbsImages.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.thumbsImages.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.thumbsImages.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Appearance34.BackColor = System.Drawing.SystemColors.ControlLight
        Me.thumbsImages.DisplayLayout.Override.TemplateAddRowAppearance = Appearance34
        Appearance33.BackColor = System.Drawing.SystemColors.Control
        Appearance33.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        ScrollBarLook1.Appearance = Appearance33
        Appearance31.BackColor = System.Drawing.SystemColors.Control
        Appearance31.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        ScrollBarLook1.TrackAppearance = Appearance31
        Me.thumbsImages.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.thumbsImages.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.thumbsImages.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.thumbsImages.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.thumbsImages.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.thumbsImages.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.thumbsImages.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thumbsImages.Location = New System.Drawing.Point(0, 0)
        Me.thumbsImages.Name = "thumbsImages"
        Me.thumbsImages.Size = New System.Drawing.Size(241, 624)
        Me.thumbsImages.TabIndex = 24
        Me.thumbsImages.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnRowChangeOrLostFocus
        Me.thumbsImages.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.thumbsImages.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'FinePointe
        '
        Me.FinePointe.AcceptsFocus = False
        Appearance63.BackColor = System.Drawing.Color.White
        Appearance63.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance63.Image = 0
        Me.FinePointe.Appearance = Appearance63
        Me.FinePointe.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Appearance64.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance64.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.FinePointe.HotTrackAppearance = Appearance64
        Me.FinePointe.ImageList = Me.icones
        Me.FinePointe.Location = New System.Drawing.Point(241, 0)
        Me.FinePointe.Name = "FinePointe"
        Me.FinePointe.ShowFocusRect = False
        Me.FinePointe.Size = New System.Drawing.Size(33, 32)
        Me.FinePointe.TabIndex = 32
        Me.FinePointe.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.FinePointe.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'icones
        '
        Me.icones.ImageStream = CType(resources.GetObject("icones.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.icones.TransparentColor = System.Drawing.Color.Transparent
        Me.icones.Images.SetKeyName(0, "")
        Me.icones.Images.SetKeyName(1, "")
        Me.icones.Images.SetKeyName(2, "")
        '
        'GrasPointe
        '
        Me.GrasPointe.AcceptsFocus = False
        Appearance65.BackColor = System.Drawing.Color.White
        Appearance65.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance65.Image = 1
        Me.GrasPointe.Appearance = Appearance65
        Me.GrasPointe.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Appearance66.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance66.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.GrasPointe.HotTrackAppearance = Appearance66
        Me.GrasPointe.ImageList = Me.icones
        Me.GrasPointe.Location = New System.Drawing.Point(274, 0)
        Me.GrasPointe.Name = "GrasPointe"
        Me.GrasPointe.Padding = New System.Drawing.Size(2, 0)
        Me.GrasPointe.Size = New System.Drawing.Size(33, 32)
        Me.GrasPointe.TabIndex = 31
        Me.GrasPointe.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.GrasPointe.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Efface
        '
        Me.Efface.AcceptsFocus = False
        Appearance61.BackColor = System.Drawing.Color.White
        Appearance61.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance61.Image = 2
        Me.Efface.Appearance = Appearance61
        Me.Efface.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Appearance62.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance62.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Efface.HotTrackAppearance = Appearance62
        Me.Efface.ImageList = Me.icones
        Me.Efface.Location = New System.Drawing.Point(307, 0)
        Me.Efface.Name = "Efface"
        Me.Efface.Padding = New System.Drawing.Size(2, 0)
        Me.Efface.Size = New System.Drawing.Size(33, 32)
        Me.Efface.TabIndex = 30
        Me.Efface.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.Efface.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PanelInk
        '
        Me.PanelInk.BackColor = System.Drawing.Color.White
        Me.PanelInk.Controls.Add(Me.TextNote)
        Me.PanelInk.Location = New System.Drawing.Point(241, 32)
        Me.PanelInk.Name = "PanelInk"
        Me.PanelInk.Size = New System.Drawing.Size(703, 706)
        Me.PanelInk.TabIndex = 33
        '
        'TextNote
        '
        Me.TextNote.AcceptsReturn = True
        Me.TextNote.AcceptsTab = True
        Appearance29.BackColorDisabled = System.Drawing.Color.White
        Me.TextNote.Appearance = Appearance29
        Me.TextNote.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.TextNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextNote.Location = New System.Drawing.Point(0, 0)
        Me.TextNote.Multiline = True
        Me.TextNote.Name = "TextNote"
        Me.TextNote.Size = New System.Drawing.Size(702, 706)
        Me.TextNote.TabIndex = 0
        Me.TextNote.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.TextNote.Visible = False
        '
        'carreaute
        '
        Me.carreaute.ImageStream = CType(resources.GetObject("carreaute.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.carreaute.TransparentColor = System.Drawing.Color.Transparent
        Me.carreaute.Images.SetKeyName(0, "")
        '
        'TextNoteButton
        '
        Me.TextNoteButton.AcceptsFocus = False
        Appearance41.BackColor = System.Drawing.Color.White
        Appearance41.BackColor2 = System.Drawing.Color.White
        Appearance41.Image = 1
        Me.TextNoteButton.Appearance = Appearance41
        Me.TextNoteButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Appearance42.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance42.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TextNoteButton.HotTrackAppearance = Appearance42
        Me.TextNoteButton.ImageList = Me.clavierTablet
        Me.TextNoteButton.ImageSize = New System.Drawing.Size(30, 23)
        Me.TextNoteButton.Location = New System.Drawing.Point(889, 0)
        Me.TextNoteButton.Name = "TextNoteButton"
        Me.TextNoteButton.Padding = New System.Drawing.Size(2, 0)
        Me.TextNoteButton.Size = New System.Drawing.Size(55, 32)
        Me.TextNoteButton.TabIndex = 34
        Me.TextNoteButton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.TextNoteButton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'clavierTablet
        '
        Me.clavierTablet.ImageStream = CType(resources.GetObject("clavierTablet.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.clavierTablet.TransparentColor = System.Drawing.Color.Transparent
        Me.clavierTablet.Images.SetKeyName(0, "")
        Me.clavierTablet.Images.SetKeyName(1, "")
        '
        'Notes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(934, 650)
        Me.Controls.Add(Me.DescriptionText)
        Me.Controls.Add(Me.TextNoteButton)
        Me.Controls.Add(Me.PanelInk)
        Me.Controls.Add(Me.FinePointe)
        Me.Controls.Add(Me.GrasPointe)
        Me.Controls.Add(Me.Efface)
        Me.Controls.Add(Me.thumbsImages)
        Me.Controls.Add(Me.AjoutImage)
        Me.Controls.Add(Me.SupprImage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximumSize = New System.Drawing.Size(952, 806)
        Me.MinimumSize = New System.Drawing.Size(952, 257)
        Me.Name = "Notes"
        Me.Text = "Notes"
        CType(Me.DescriptionText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.listeImages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.thumbsImages, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInk.ResumeLayout(False)
        Me.PanelInk.PerformLayout()
        CType(Me.TextNote, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
        If isTabletModeGlob Then
            Me.MaximizeBox = False
        End If
    End Sub

End Class
