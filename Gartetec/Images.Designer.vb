<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Images
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageListIcons As System.Windows.Forms.ImageList
    Friend WithEvents listeImages As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents thumbsImages As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents DescriptionText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents AjoutImage As Infragistics.Win.Misc.UltraButton
    Friend WithEvents SupprImage As Infragistics.Win.Misc.UltraButton
    Friend WithEvents TransfererPhotos As System.Windows.Forms.LinkLabel
    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ImageSmall")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ImageBig")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("ImageSmall")
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("ImageBig")
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Description")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Images))
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.thumbsImages = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.listeImages = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ImageListIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.AjoutImage = New Infragistics.Win.Misc.UltraButton()
        Me.SupprImage = New Infragistics.Win.Misc.UltraButton()
        Me.DescriptionText = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TransfererPhotos = New System.Windows.Forms.LinkLabel()
        CType(Me.thumbsImages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.listeImages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DescriptionText, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'thumbsImages
        '
        Me.thumbsImages.DataMember = "Band 0"
        Me.thumbsImages.DataSource = Me.listeImages
        Appearance2.BackColor = System.Drawing.SystemColors.Window
        Appearance2.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.thumbsImages.DisplayLayout.Appearance = Appearance2
        Me.thumbsImages.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridBand1.ColHeadersVisible = False
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        UltraGridColumn4.CellAppearance = Appearance7
        UltraGridColumn4.CellDisplayStyle = Infragistics.Win.UltraWinGrid.CellDisplayStyle.PlainText
        UltraGridColumn4.Header.VisiblePosition = 0
        UltraGridColumn4.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn4.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn4.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(152, 120)
        UltraGridColumn4.RowLayoutColumnInfo.SpanX = 1
        UltraGridColumn4.RowLayoutColumnInfo.SpanY = 1
        UltraGridColumn1.Header.VisiblePosition = 1
        UltraGridColumn1.Hidden = True
        Appearance3.TextHAlignAsString = "Center"
        UltraGridColumn2.CellAppearance = Appearance3
        UltraGridColumn2.Header.VisiblePosition = 2
        UltraGridColumn2.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn2.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn2.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(152, 25)
        UltraGridColumn2.RowLayoutColumnInfo.SpanX = 1
        UltraGridColumn2.RowLayoutColumnInfo.SpanY = 1
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn4, UltraGridColumn1, UltraGridColumn2})
        UltraGridBand1.RowLayoutStyle = Infragistics.Win.UltraWinGrid.RowLayoutStyle.ColumnLayout
        Me.thumbsImages.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.thumbsImages.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.thumbsImages.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance12.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance12.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.BorderColor = System.Drawing.SystemColors.Window
        Me.thumbsImages.DisplayLayout.GroupByBox.Appearance = Appearance12
        Appearance13.ForeColor = System.Drawing.SystemColors.GrayText
        Me.thumbsImages.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance13
        Me.thumbsImages.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance8.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance8.BackColor2 = System.Drawing.SystemColors.Control
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance8.ForeColor = System.Drawing.SystemColors.GrayText
        Me.thumbsImages.DisplayLayout.GroupByBox.PromptAppearance = Appearance8
        Me.thumbsImages.DisplayLayout.MaxColScrollRegions = 1
        Me.thumbsImages.DisplayLayout.MaxRowScrollRegions = 1
        Appearance15.BackColor = System.Drawing.SystemColors.Window
        Appearance15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.thumbsImages.DisplayLayout.Override.ActiveCellAppearance = Appearance15
        Appearance14.BackColor = System.Drawing.SystemColors.Highlight
        Appearance14.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.thumbsImages.DisplayLayout.Override.ActiveRowAppearance = Appearance14
        Me.thumbsImages.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.thumbsImages.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.thumbsImages.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.thumbsImages.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.thumbsImages.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.thumbsImages.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.thumbsImages.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.thumbsImages.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.thumbsImages.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance16.BackColor = System.Drawing.SystemColors.Window
        Me.thumbsImages.DisplayLayout.Override.CardAreaAppearance = Appearance16
        Appearance17.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.thumbsImages.DisplayLayout.Override.CellAppearance = Appearance17
        Me.thumbsImages.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.thumbsImages.DisplayLayout.Override.CellPadding = 0
        Me.thumbsImages.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance22.BackColor = System.Drawing.SystemColors.Control
        Appearance22.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance22.BorderColor = System.Drawing.SystemColors.Window
        Me.thumbsImages.DisplayLayout.Override.GroupByRowAppearance = Appearance22
        Appearance23.TextHAlignAsString = "Left"
        Me.thumbsImages.DisplayLayout.Override.HeaderAppearance = Appearance23
        Appearance20.BackColor = System.Drawing.SystemColors.Window
        Me.thumbsImages.DisplayLayout.Override.RowAppearance = Appearance20
        Me.thumbsImages.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.thumbsImages.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.thumbsImages.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.thumbsImages.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.thumbsImages.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Appearance1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.thumbsImages.DisplayLayout.Override.TemplateAddRowAppearance = Appearance1
        Appearance5.BackColor = System.Drawing.SystemColors.Control
        Appearance5.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        ScrollBarLook1.Appearance = Appearance5
        Appearance6.BackColor = System.Drawing.SystemColors.Control
        Appearance6.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        ScrollBarLook1.TrackAppearance = Appearance6
        Me.thumbsImages.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.thumbsImages.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.thumbsImages.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.thumbsImages.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.thumbsImages.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.thumbsImages.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.thumbsImages.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thumbsImages.Location = New System.Drawing.Point(0, 0)
        Me.thumbsImages.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.thumbsImages.Name = "thumbsImages"
        Me.thumbsImages.Size = New System.Drawing.Size(192, 381)
        Me.thumbsImages.TabIndex = 18
        Me.thumbsImages.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnUpdate
        Me.thumbsImages.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.thumbsImages.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'listeImages
        '
        UltraDataColumn3.DataType = GetType(System.Drawing.Bitmap)
        UltraDataColumn4.DataType = GetType(System.Drawing.Bitmap)
        Me.listeImages.Band.Columns.AddRange(New Object() {UltraDataColumn3, UltraDataColumn4, UltraDataColumn5})
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Enabled = False
        Me.PictureBox1.Location = New System.Drawing.Point(192, 0)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(527, 381)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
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
        'AjoutImage
        '
        Me.AjoutImage.AcceptsFocus = False
        Me.AjoutImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance19.Image = 0
        Appearance19.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.AjoutImage.Appearance = Appearance19
        Me.AjoutImage.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.AjoutImage.HotTrackAppearance = Appearance18
        Me.AjoutImage.ImageList = Me.ImageListIcons
        Me.AjoutImage.Location = New System.Drawing.Point(4, 389)
        Me.AjoutImage.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.AjoutImage.Name = "AjoutImage"
        Me.AjoutImage.Size = New System.Drawing.Size(19, 20)
        Me.AjoutImage.TabIndex = 20
        Me.AjoutImage.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.AjoutImage.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'SupprImage
        '
        Me.SupprImage.AcceptsFocus = False
        Me.SupprImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.Image = 1
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.SupprImage.Appearance = Appearance4
        Me.SupprImage.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.SupprImage.HotTrackAppearance = Appearance21
        Me.SupprImage.ImageList = Me.ImageListIcons
        Me.SupprImage.Location = New System.Drawing.Point(28, 389)
        Me.SupprImage.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.SupprImage.Name = "SupprImage"
        Me.SupprImage.Size = New System.Drawing.Size(20, 20)
        Me.SupprImage.TabIndex = 22
        Me.SupprImage.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.SupprImage.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'DescriptionText
        '
        Me.DescriptionText.AcceptsReturn = True
        Me.DescriptionText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DescriptionText.Enabled = False
        Me.DescriptionText.Location = New System.Drawing.Point(192, 379)
        Me.DescriptionText.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.DescriptionText.Multiline = True
        Me.DescriptionText.Name = "DescriptionText"
        Me.DescriptionText.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.DescriptionText.Size = New System.Drawing.Size(527, 32)
        Me.DescriptionText.TabIndex = 23
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Photos (*.jpg;*.gif;*.tif;*.bmp;*.png)|*.jpg;*.gif;*.tif;*.bmp;*.png"
        '
        'TransfererPhotos
        '
        Me.TransfererPhotos.Location = New System.Drawing.Point(74, 416)
        Me.TransfererPhotos.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.TransfererPhotos.Name = "TransfererPhotos"
        Me.TransfererPhotos.Size = New System.Drawing.Size(198, 17)
        Me.TransfererPhotos.TabIndex = 24
        Me.TransfererPhotos.TabStop = True
        Me.TransfererPhotos.Text = "Transférer les photos de ma caméra"
        '
        'Images
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ClientSize = New System.Drawing.Size(719, 410)
        Me.Controls.Add(Me.DescriptionText)
        Me.Controls.Add(Me.AjoutImage)
        Me.Controls.Add(Me.SupprImage)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.thumbsImages)
        Me.Controls.Add(Me.TransfererPhotos)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Images"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Visionner les photos"
        CType(Me.thumbsImages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.listeImages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DescriptionText, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
