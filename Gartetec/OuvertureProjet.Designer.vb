<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OuvertureProjet
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requis par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(OuvertureProjet))
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("No. proj.")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Fichier")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Date modif.")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Date création")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Coût total")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Image")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NomClient")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SurfaceProjet")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Adresse")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompteurTemps")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("No. proj.")
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Description")
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Fichier")
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Date modif.")
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Date création")
        Dim UltraDataColumn6 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Coût total")
        Dim UltraDataColumn7 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Image")
        Dim UltraDataColumn8 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NomClient")
        Dim UltraDataColumn9 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("SurfaceProjet")
        Dim UltraDataColumn10 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Adresse")
        Dim UltraDataColumn11 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("CompteurTemps")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.LocationProjets = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.SupprProjet = New Infragistics.Win.Misc.UltraButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TableauProjets = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.ListeProjets = New Infragistics.Win.UltraWinDataSource.UltraDataSource
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.DateModifText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.SurfProjetText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.CoutProjetText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Description = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel43 = New Infragistics.Win.Misc.UltraLabel
        Me.Fermer = New Infragistics.Win.Misc.UltraButton
        Me.OK = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.NomClientText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox
        Me.AdresseLabel = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.DateCreeText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.CompteurTempsText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.NoProjetText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.Parcourir = New Infragistics.Win.Misc.UltraButton
        CType(Me.LocationProjets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.TableauProjets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListeProjets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.DateModifText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SurfProjetText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoutProjetText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Description, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NomClientText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox3.SuspendLayout()
        CType(Me.DateCreeText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CompteurTempsText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NoProjetText, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Window
        Me.PictureBox1.Location = New System.Drawing.Point(40, 56)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(128, 96)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(112, 30)
        Me.UltraLabel1.TabIndex = 1
        Me.UltraLabel1.Text = "Répertoire contenant les projets:"
        '
        'LocationProjets
        '
        Me.LocationProjets.AutoSize = False
        Me.LocationProjets.Location = New System.Drawing.Point(128, 16)
        Me.LocationProjets.Name = "LocationProjets"
        Me.LocationProjets.Size = New System.Drawing.Size(384, 19)
        Me.LocationProjets.TabIndex = 2
        Me.LocationProjets.WordWrap = False
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Controls.Add(Me.SupprProjet)
        Me.UltraGroupBox1.Controls.Add(Me.TableauProjets)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(0, 40)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(600, 256)
        Me.UltraGroupBox1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGroupBox1.TabIndex = 3
        Me.UltraGroupBox1.Text = "Liste des projets"
        Me.UltraGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'SupprProjet
        '
        Me.SupprProjet.AcceptsFocus = False
        Me.SupprProjet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = 0
        Me.SupprProjet.Appearance = Appearance1
        Me.SupprProjet.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPToolbarButton
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.SupprProjet.HotTrackAppearance = Appearance2
        Me.SupprProjet.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.SupprProjet.ImageList = Me.ImageList1
        Me.SupprProjet.Location = New System.Drawing.Point(8, 232)
        Me.SupprProjet.Name = "SupprProjet"
        Me.SupprProjet.Size = New System.Drawing.Size(19, 18)
        Me.SupprProjet.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.SupprProjet.TabIndex = 14
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'TableauProjets
        '
        Me.TableauProjets.AllowDrop = True
        Me.TableauProjets.DataSource = Me.ListeProjets
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.TableauProjets.DisplayLayout.Appearance = Appearance3
        Me.TableauProjets.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.Width = 314
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.Hidden = True
        UltraGridColumn3.Width = 127
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.Width = 116
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn5.Hidden = True
        UltraGridColumn5.Width = 98
        UltraGridColumn6.Format = "C2"
        UltraGridColumn6.Hidden = True
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn7.Hidden = True
        UltraGridColumn8.Header.VisiblePosition = 7
        UltraGridColumn8.Hidden = True
        UltraGridColumn9.Header.VisiblePosition = 8
        UltraGridColumn9.Hidden = True
        UltraGridColumn10.Header.VisiblePosition = 9
        UltraGridColumn10.Hidden = True
        UltraGridColumn11.Header.VisiblePosition = 10
        UltraGridColumn11.Hidden = True
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11})
        Me.TableauProjets.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.TableauProjets.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TableauProjets.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance4.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance4.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauProjets.DisplayLayout.GroupByBox.Appearance = Appearance4
        Appearance5.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauProjets.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance5
        Me.TableauProjets.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance6.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance6.BackColor2 = System.Drawing.SystemColors.Control
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance6.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauProjets.DisplayLayout.GroupByBox.PromptAppearance = Appearance6
        Me.TableauProjets.DisplayLayout.MaxColScrollRegions = 1
        Me.TableauProjets.DisplayLayout.MaxRowScrollRegions = 1
        Appearance7.BackColor = System.Drawing.SystemColors.Highlight
        Appearance7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TableauProjets.DisplayLayout.Override.ActiveCellAppearance = Appearance7
        Appearance8.BackColor = System.Drawing.SystemColors.Highlight
        Appearance8.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TableauProjets.DisplayLayout.Override.ActiveRowAppearance = Appearance8
        Me.TableauProjets.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.TableauProjets.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.TableauProjets.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Me.TableauProjets.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.TableauProjets.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauProjets.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauProjets.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TableauProjets.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Me.TableauProjets.DisplayLayout.Override.CardAreaAppearance = Appearance9
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Appearance10.BorderColor = System.Drawing.Color.Transparent
        Appearance10.TextTrimming = Infragistics.Win.TextTrimming.Word
        Me.TableauProjets.DisplayLayout.Override.CellAppearance = Appearance10
        Me.TableauProjets.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.TableauProjets.DisplayLayout.Override.CellPadding = 3
        Me.TableauProjets.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Me.TableauProjets.DisplayLayout.Override.ColumnSizingArea = Infragistics.Win.UltraWinGrid.ColumnSizingArea.HeadersOnly
        Appearance11.BackColor = System.Drawing.SystemColors.Control
        Appearance11.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance11.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauProjets.DisplayLayout.Override.GroupByRowAppearance = Appearance11
        Appearance12.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Appearance12.TextHAlign = Infragistics.Win.HAlign.Left
        Me.TableauProjets.DisplayLayout.Override.HeaderAppearance = Appearance12
        Me.TableauProjets.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.TableauProjets.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Appearance13.BorderColor = System.Drawing.Color.LightGray
        Appearance13.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.TableauProjets.DisplayLayout.Override.RowAppearance = Appearance13
        Me.TableauProjets.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.None
        Me.TableauProjets.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauProjets.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.TableauProjets.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.TableauProjets.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.TableauProjets.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.ExtendedAutoDrag
        Appearance14.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TableauProjets.DisplayLayout.Override.TemplateAddRowAppearance = Appearance14
        Me.TableauProjets.DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauProjets.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance15.BackColor = System.Drawing.SystemColors.Control
        Appearance15.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        ScrollBarLook1.Appearance = Appearance15
        Appearance16.BackColor = System.Drawing.SystemColors.Control
        Appearance16.BackColor2 = System.Drawing.Color.White
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        ScrollBarLook1.TrackAppearance = Appearance16
        Me.TableauProjets.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.TableauProjets.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.TableauProjets.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.TableauProjets.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.TableauProjets.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.TableauProjets.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.TableauProjets.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauProjets.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableauProjets.Location = New System.Drawing.Point(8, 32)
        Me.TableauProjets.Name = "TableauProjets"
        Me.TableauProjets.Size = New System.Drawing.Size(584, 200)
        Me.TableauProjets.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauProjets.TabIndex = 11
        Me.TableauProjets.Text = "UltraGrid2"
        '
        'ListeProjets
        '
        UltraDataColumn4.DataType = GetType(Date)
        UltraDataColumn5.DataType = GetType(Date)
        UltraDataColumn7.DataType = GetType(System.Drawing.Bitmap)
        UltraDataColumn11.DataType = GetType(ULong)
        Me.ListeProjets.Band.Columns.AddRange(New Object() {UltraDataColumn1, UltraDataColumn2, UltraDataColumn3, UltraDataColumn4, UltraDataColumn5, UltraDataColumn6, UltraDataColumn7, UltraDataColumn8, UltraDataColumn9, UltraDataColumn10, UltraDataColumn11})
        Me.ListeProjets.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Description", "St-Michel 2", "Fichier", "StMichel2.bfx", "Date modif.", New Date(2005, 10, 22, 0, 0, 0, 0), "Date création", New Date(2005, 3, 12, 0, 0, 0, 0)}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Description", "St-Lazare", "Fichier", "StLazare.bfx", "Date modif.", New Date(2006, 1, 21, 0, 0, 0, 0), "Date création", New Date(2005, 11, 11, 0, 0, 0, 0)})})
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.Controls.Add(Me.DateModifText)
        Me.UltraGroupBox2.Controls.Add(Me.SurfProjetText)
        Me.UltraGroupBox2.Controls.Add(Me.CoutProjetText)
        Me.UltraGroupBox2.Controls.Add(Me.Description)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel43)
        Me.UltraGroupBox2.Controls.Add(Me.Fermer)
        Me.UltraGroupBox2.Controls.Add(Me.PictureBox1)
        Me.UltraGroupBox2.Controls.Add(Me.OK)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel3)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel4)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel6)
        Me.UltraGroupBox2.Controls.Add(Me.NomClientText)
        Me.UltraGroupBox2.Controls.Add(Me.UltraGroupBox3)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel7)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel2)
        Me.UltraGroupBox2.Controls.Add(Me.DateCreeText)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel5)
        Me.UltraGroupBox2.Controls.Add(Me.CompteurTempsText)
        Me.UltraGroupBox2.Controls.Add(Me.NoProjetText)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel8)
        Me.UltraGroupBox2.Location = New System.Drawing.Point(0, 296)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(600, 272)
        Me.UltraGroupBox2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGroupBox2.TabIndex = 3
        Me.UltraGroupBox2.Text = "Détails du projet sélectionné"
        Me.UltraGroupBox2.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'DateModifText
        '
        Appearance17.BackColor = System.Drawing.Color.White
        Me.DateModifText.Appearance = Appearance17
        Me.DateModifText.Location = New System.Drawing.Point(480, 112)
        Me.DateModifText.Name = "DateModifText"
        Me.DateModifText.ReadOnly = True
        Me.DateModifText.Size = New System.Drawing.Size(112, 21)
        Me.DateModifText.TabIndex = 16
        Me.DateModifText.WordWrap = False
        '
        'SurfProjetText
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Me.SurfProjetText.Appearance = Appearance18
        Me.SurfProjetText.Location = New System.Drawing.Point(296, 144)
        Me.SurfProjetText.Name = "SurfProjetText"
        Me.SurfProjetText.ReadOnly = True
        Me.SurfProjetText.Size = New System.Drawing.Size(144, 21)
        Me.SurfProjetText.TabIndex = 16
        Me.SurfProjetText.WordWrap = False
        Me.SurfProjetText.Visible = False
        '
        'CoutProjetText
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Me.CoutProjetText.Appearance = Appearance19
        Me.CoutProjetText.Location = New System.Drawing.Point(296, 176)
        Me.CoutProjetText.Name = "CoutProjetText"
        Me.CoutProjetText.ReadOnly = True
        Me.CoutProjetText.Size = New System.Drawing.Size(144, 21)
        Me.CoutProjetText.TabIndex = 16
        Me.CoutProjetText.WordWrap = False
        Me.CoutProjetText.Visible = False
        '
        'Description
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Me.Description.Appearance = Appearance20
        Me.Description.Location = New System.Drawing.Point(296, 56)
        Me.Description.Name = "Description"
        Me.Description.ReadOnly = True
        Me.Description.Size = New System.Drawing.Size(296, 21)
        Me.Description.TabIndex = 16
        Me.Description.WordWrap = False
        '
        'UltraLabel43
        '
        Me.UltraLabel43.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel43.Location = New System.Drawing.Point(216, 56)
        Me.UltraLabel43.Name = "UltraLabel43"
        Me.UltraLabel43.Size = New System.Drawing.Size(72, 23)
        Me.UltraLabel43.TabIndex = 15
        Me.UltraLabel43.Text = "Description:"
        '
        'Fermer
        '
        Me.Fermer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance21.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance21.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance21.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.Fermer.Appearance = Appearance21
        Me.Fermer.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Fermer.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance22.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance22.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.Fermer.HotTrackAppearance = Appearance22
        Me.Fermer.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.Fermer.Location = New System.Drawing.Point(512, 240)
        Me.Fermer.Name = "Fermer"
        Me.Fermer.Size = New System.Drawing.Size(64, 24)
        Me.Fermer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.Fermer.TabIndex = 14
        Me.Fermer.Text = "Annuler"
        Me.Fermer.WrapText = False
        '
        'OK
        '
        Me.OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance23.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance23.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance23.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.OK.Appearance = Appearance23
        Me.OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance24.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance24.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.OK.HotTrackAppearance = Appearance24
        Me.OK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.OK.Location = New System.Drawing.Point(440, 240)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(64, 24)
        Me.OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.OK.TabIndex = 14
        Me.OK.Text = "Ouvrir"
        Me.OK.WrapText = False
        '
        'UltraLabel3
        '
        Me.UltraLabel3.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel3.Location = New System.Drawing.Point(416, 112)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(72, 23)
        Me.UltraLabel3.TabIndex = 15
        Me.UltraLabel3.Text = "Date modif.:"
        '
        'UltraLabel4
        '
        Me.UltraLabel4.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel4.Location = New System.Drawing.Point(216, 168)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(88, 24)
        Me.UltraLabel4.TabIndex = 15
        Me.UltraLabel4.Text = "Coût avant taxes et adm.:"
        Me.UltraLabel4.Visible = False
        '
        'UltraLabel6
        '
        Me.UltraLabel6.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel6.Location = New System.Drawing.Point(216, 80)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(72, 23)
        Me.UltraLabel6.TabIndex = 15
        Me.UltraLabel6.Text = "Client(s):"
        '
        'NomClientText
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Me.NomClientText.Appearance = Appearance25
        Me.NomClientText.Location = New System.Drawing.Point(296, 80)
        Me.NomClientText.Name = "NomClientText"
        Me.NomClientText.ReadOnly = True
        Me.NomClientText.Size = New System.Drawing.Size(296, 21)
        Me.NomClientText.TabIndex = 16
        Me.NomClientText.WordWrap = False
        '
        'UltraGroupBox3
        '
        Appearance26.BackColor = System.Drawing.SystemColors.ControlDark
        Appearance26.BackColor2 = System.Drawing.Color.White
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.UltraGroupBox3.Appearance = Appearance26
        Me.UltraGroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox3.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.SystemColors.ControlLight
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraGroupBox3.ContentAreaAppearance = Appearance27
        Me.UltraGroupBox3.Controls.Add(Me.AdresseLabel)
        Me.UltraGroupBox3.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.BottomInsideBorder
        Me.UltraGroupBox3.Location = New System.Drawing.Point(8, 24)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(192, 240)
        Me.UltraGroupBox3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGroupBox3.TabIndex = 17
        '
        'AdresseLabel
        '
        Appearance28.TextHAlign = Infragistics.Win.HAlign.Center
        Me.AdresseLabel.Appearance = Appearance28
        Me.AdresseLabel.BackColor = System.Drawing.Color.Transparent
        Me.AdresseLabel.Location = New System.Drawing.Point(8, 160)
        Me.AdresseLabel.Name = "AdresseLabel"
        Me.AdresseLabel.Size = New System.Drawing.Size(176, 64)
        Me.AdresseLabel.TabIndex = 15
        Me.AdresseLabel.Text = "123, rue Exemple"
        Me.AdresseLabel.WrapText = False
        '
        'UltraLabel7
        '
        Me.UltraLabel7.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel7.Location = New System.Drawing.Point(216, 136)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(88, 32)
        Me.UltraLabel7.TabIndex = 15
        Me.UltraLabel7.Text = "Surface totale du projet:"
        Me.UltraLabel7.Visible = False
        '
        'UltraLabel2
        '
        Me.UltraLabel2.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel2.Location = New System.Drawing.Point(216, 112)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(72, 23)
        Me.UltraLabel2.TabIndex = 15
        Me.UltraLabel2.Text = "Date créé:"
        '
        'DateCreeText
        '
        Appearance29.BackColor = System.Drawing.Color.White
        Me.DateCreeText.Appearance = Appearance29
        Me.DateCreeText.Location = New System.Drawing.Point(296, 112)
        Me.DateCreeText.Name = "DateCreeText"
        Me.DateCreeText.ReadOnly = True
        Me.DateCreeText.Size = New System.Drawing.Size(112, 21)
        Me.DateCreeText.TabIndex = 16
        Me.DateCreeText.WordWrap = False
        '
        'UltraLabel5
        '
        Me.UltraLabel5.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel5.Location = New System.Drawing.Point(216, 200)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(72, 32)
        Me.UltraLabel5.TabIndex = 15
        Me.UltraLabel5.Text = "Temps passé sur le projet:"
        Me.UltraLabel5.Visible = False
        '
        'CompteurTempsText
        '
        Appearance30.BackColor = System.Drawing.Color.White
        Me.CompteurTempsText.Appearance = Appearance30
        Me.CompteurTempsText.Location = New System.Drawing.Point(296, 208)
        Me.CompteurTempsText.Name = "CompteurTempsText"
        Me.CompteurTempsText.ReadOnly = True
        Me.CompteurTempsText.Size = New System.Drawing.Size(144, 21)
        Me.CompteurTempsText.TabIndex = 16
        Me.CompteurTempsText.WordWrap = False
        Me.CompteurTempsText.Visible = False
        '
        'NoProjetText
        '
        Appearance31.BackColor = System.Drawing.Color.White
        Me.NoProjetText.Appearance = Appearance31
        Me.NoProjetText.Location = New System.Drawing.Point(296, 32)
        Me.NoProjetText.Name = "NoProjetText"
        Me.NoProjetText.ReadOnly = True
        Me.NoProjetText.Size = New System.Drawing.Size(144, 21)
        Me.NoProjetText.TabIndex = 16
        Me.NoProjetText.WordWrap = False
        '
        'UltraLabel8
        '
        Me.UltraLabel8.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel8.Location = New System.Drawing.Point(216, 32)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(72, 23)
        Me.UltraLabel8.TabIndex = 15
        Me.UltraLabel8.Text = "No. de projet:"
        '
        'Parcourir
        '
        Me.Parcourir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance32.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance32.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance32.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.Parcourir.Appearance = Appearance32
        Me.Parcourir.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance33.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance33.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.Parcourir.HotTrackAppearance = Appearance33
        Me.Parcourir.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.Parcourir.Location = New System.Drawing.Point(520, 16)
        Me.Parcourir.Name = "Parcourir"
        Me.Parcourir.Size = New System.Drawing.Size(70, 19)
        Me.Parcourir.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.Parcourir.TabIndex = 14
        Me.Parcourir.Text = "Parcourir..."
        Me.Parcourir.WrapText = False
        '
        'OuvertureProjet
        '
        Me.AcceptButton = Me.OK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.Fermer
        Me.ClientSize = New System.Drawing.Size(600, 568)
        Me.Controls.Add(Me.Parcourir)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.Controls.Add(Me.LocationProjets)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.UltraGroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OuvertureProjet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestion des projets"
        CType(Me.LocationProjets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        CType(Me.TableauProjets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListeProjets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        CType(Me.DateModifText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SurfProjetText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoutProjetText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Description, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NomClientText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        CType(Me.DateCreeText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CompteurTempsText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NoProjetText, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ListeProjets As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents LocationProjets As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Parcourir As Infragistics.Win.Misc.UltraButton
    Friend WithEvents TableauProjets As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents OK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Fermer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Description As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel43 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents AdresseLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CoutProjetText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents DateModifText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents NomClientText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents SurfProjetText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents DateCreeText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents SupprProjet As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CompteurTempsText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents NoProjetText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
End Class
