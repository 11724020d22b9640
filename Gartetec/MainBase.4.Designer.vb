Partial Class MainBase
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainBase))
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Label")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LongueurPi")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LongueurPo")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LargeurPi")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LargeurPo")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("HauteurPi")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("HauteurPo")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Murs int.Pi")
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Murs int.Po")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook2 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn13 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Label")
        Dim UltraDataColumn14 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("LongueurPi")
        Dim UltraDataColumn15 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("LongueurPo")
        Dim UltraDataColumn16 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("LargeurPi")
        Dim UltraDataColumn17 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("LargeurPo")
        Dim UltraDataColumn18 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("HauteurPi")
        Dim UltraDataColumn19 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("HauteurPo")
        Dim UltraDataColumn20 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Murs int.Pi")
        Dim UltraDataColumn21 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Murs int.Po")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Supprimer", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[True])
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Ajouter des divisions", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[True])
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab11 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab12 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab13 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab14 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab15 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab16 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab17 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab18 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab19 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab20 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab21 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab22 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab23 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab24 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab25 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab26 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab27 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab28 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab29 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab30 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab31 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab32 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab33 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab34 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab35 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraTabControl1.Location = New System.Drawing.Point(4, 208)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControls.AddRange(New System.Windows.Forms.Control() {Me.UltraLabel3, Me.UltraLabel4, Me.UltraLabel5, Me.UltraLabel2})
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(196, 160)
        Me.UltraTabControl1.TabIndex = 2
        UltraTab1.Key = "Résultats"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Résultats"
        UltraTab2.Key = "Ajustements"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Ajustements"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.UltraLabel3)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.UltraLabel4)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.UltraLabel5)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.UltraLabel2)
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(192, 134)
        '
        'UltraLabel1
        '
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Location = New System.Drawing.Point(2, 8)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(100, 23)
        Me.UltraLabel1.TabIndex = 2
        Me.UltraLabel1.Text = "Dimensions:"
        '
        'ScreenShotShape
        '
        Me.ScreenShotShape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.ScreenShotShape.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ScreenShotShape.Location = New System.Drawing.Point(1, 32)
        Me.ScreenShotShape.Name = "ScreenShotShape"
        Me.ScreenShotShape.Size = New System.Drawing.Size(200, 144)
        Me.ScreenShotShape.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ScreenShotShape.TabIndex = 0
        Me.ScreenShotShape.TabStop = False
        '
        'DataGridDimensionsPiPo
        '
        Me.DataGridDimensionsPiPo.DataMember = "Band 0"
        Me.DataGridDimensionsPiPo.DataSource = Me.DimensionsPiPo
        Appearance61.BackColor = System.Drawing.Color.Transparent
        Appearance61.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance61.TextHAlignAsString = "Right"
        Me.DataGridDimensionsPiPo.DisplayLayout.Appearance = Appearance61
        UltraGridBand2.CardSettings.CaptionField = "Label"
        UltraGridBand2.CardView = True
        UltraGridColumn27.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn27.Header.VisiblePosition = 0
        UltraGridColumn27.Hidden = True
        UltraGridColumn27.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 5)
        UltraGridColumn28.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn28.Format = "c0"
        UltraGridColumn28.Header.Caption = "Longueur"
        UltraGridColumn28.Header.VisiblePosition = 1
        UltraGridColumn28.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn28.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn28.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(35, 22)
        UltraGridColumn28.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(53, 0)
        UltraGridColumn28.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn28.RowLayoutColumnInfo.SpanY = 1
        UltraGridColumn29.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn29.Format = "c0"
        UltraGridColumn29.Header.Caption = ""
        UltraGridColumn29.Header.VisiblePosition = 5
        UltraGridColumn29.MinWidth = 1
        UltraGridColumn29.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn29.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn29.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(31, 22)
        UltraGridColumn29.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(1, 0)
        UltraGridColumn29.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn29.RowLayoutColumnInfo.SpanY = 1
        UltraGridColumn30.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn30.Format = "c0"
        UltraGridColumn30.Header.Caption = "Largeur"
        UltraGridColumn30.Header.VisiblePosition = 2
        UltraGridColumn30.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn30.RowLayoutColumnInfo.OriginY = 1
        UltraGridColumn30.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(35, 22)
        UltraGridColumn30.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(53, 0)
        UltraGridColumn30.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn30.RowLayoutColumnInfo.SpanY = 1
        UltraGridColumn31.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn31.Format = "c0"
        UltraGridColumn31.Header.Caption = ""
        UltraGridColumn31.Header.VisiblePosition = 6
        UltraGridColumn31.MinWidth = 1
        UltraGridColumn31.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn31.RowLayoutColumnInfo.OriginY = 1
        UltraGridColumn31.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(31, 22)
        UltraGridColumn31.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(1, 0)
        UltraGridColumn31.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn31.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn32.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn32.Format = "c0"
        UltraGridColumn32.Header.Caption = "Hauteur"
        UltraGridColumn32.Header.VisiblePosition = 3
        UltraGridColumn32.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn32.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn32.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(35, 0)
        UltraGridColumn32.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(53, 0)
        UltraGridColumn32.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn32.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn33.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn33.Format = "c0"
        UltraGridColumn33.Header.Caption = ""
        UltraGridColumn33.Header.VisiblePosition = 7
        UltraGridColumn33.MinWidth = 1
        UltraGridColumn33.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn33.RowLayoutColumnInfo.OriginY = 3
        UltraGridColumn33.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(31, 22)
        UltraGridColumn33.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(1, 0)
        UltraGridColumn33.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn33.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn34.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn34.Format = "c0"
        UltraGridColumn34.Header.Caption = "Murs int."
        UltraGridColumn34.Header.VisiblePosition = 4
        UltraGridColumn34.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn34.RowLayoutColumnInfo.OriginY = 4
        UltraGridColumn34.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(35, 0)
        UltraGridColumn34.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(53, 0)
        UltraGridColumn34.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn34.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn35.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn35.Format = "c0"
        UltraGridColumn35.Header.Caption = ""
        UltraGridColumn35.Header.VisiblePosition = 8
        UltraGridColumn35.MinWidth = 1
        UltraGridColumn35.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn35.RowLayoutColumnInfo.OriginY = 5
        UltraGridColumn35.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(31, 22)
        UltraGridColumn35.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(1, 0)
        UltraGridColumn35.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn35.RowLayoutColumnInfo.SpanY = 2
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35})
        UltraGridBand2.RowLayoutLabelPosition = Infragistics.Win.UltraWinGrid.LabelPosition.Left
        UltraGridBand2.RowLayoutStyle = Infragistics.Win.UltraWinGrid.RowLayoutStyle.ColumnLayout
        Me.DataGridDimensionsPiPo.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.DataGridDimensionsPiPo.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Inset
        Me.DataGridDimensionsPiPo.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance1.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance1.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.BorderColor = System.Drawing.SystemColors.Window
        Me.DataGridDimensionsPiPo.DisplayLayout.GroupByBox.Appearance = Appearance1
        Appearance2.ForeColor = System.Drawing.SystemColors.GrayText
        Me.DataGridDimensionsPiPo.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance2
        Me.DataGridDimensionsPiPo.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance3.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance3.BackColor2 = System.Drawing.SystemColors.Control
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.DataGridDimensionsPiPo.DisplayLayout.GroupByBox.PromptAppearance = Appearance3
        Me.DataGridDimensionsPiPo.DisplayLayout.GroupByBox.ShowBandLabels = Infragistics.Win.UltraWinGrid.ShowBandLabels.GroupByBoxOnly
        Me.DataGridDimensionsPiPo.DisplayLayout.MaxColScrollRegions = 1
        Me.DataGridDimensionsPiPo.DisplayLayout.MaxRowScrollRegions = 1
        Appearance4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.ActiveCellAppearance = Appearance4
        Appearance5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.ActiveRowAppearance = Appearance5
        Appearance6.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.AddRowCellAppearance = Appearance6
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnBottom
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance7.BackColor = System.Drawing.Color.White
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.CardAreaAppearance = Appearance7
        Appearance8.BackColor = System.Drawing.SystemColors.Control
        Appearance8.ForeColor = System.Drawing.Color.Black
        Appearance8.TextHAlignAsString = "Center"
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.CardCaptionAppearance = Appearance8
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.TextTrimming = Infragistics.Win.TextTrimming.Word
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.CellAppearance = Appearance9
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.CellPadding = 3
        Appearance10.BackColor = System.Drawing.SystemColors.Control
        Appearance10.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance10.BorderColor = System.Drawing.SystemColors.Window
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.GroupByRowAppearance = Appearance10
        Appearance11.BackColor = System.Drawing.SystemColors.Control
        Appearance11.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance11.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Appearance11.FontData.SizeInPoints = 7.5!
        Appearance11.TextHAlignAsString = "Left"
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.HeaderAppearance = Appearance11
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance12.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.HotTrackHeaderAppearance = Appearance12
        Appearance13.TextVAlignAsString = "Middle"
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.RowAppearance = Appearance13
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.RowFilterAction = Infragistics.Win.UltraWinGrid.RowFilterAction.HideFilteredOutRows
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance14.BorderColor = System.Drawing.Color.Black
        Appearance14.ForeColor = System.Drawing.Color.Black
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.SelectedRowAppearance = Appearance14
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Appearance15.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance15.BackColor2 = System.Drawing.Color.White
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.DataGridDimensionsPiPo.DisplayLayout.Override.TemplateAddRowCellAppearance = Appearance15
        Me.DataGridDimensionsPiPo.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance16.BackColor = System.Drawing.SystemColors.Control
        Appearance16.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance16.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Appearance16.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        ScrollBarLook2.Appearance = Appearance16
        Appearance22.BackColor = System.Drawing.SystemColors.Control
        Appearance22.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        ScrollBarLook2.TrackAppearance = Appearance22
        Me.DataGridDimensionsPiPo.DisplayLayout.ScrollBarLook = ScrollBarLook2
        Me.DataGridDimensionsPiPo.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.DataGridDimensionsPiPo.Enabled = False
        Me.DataGridDimensionsPiPo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridDimensionsPiPo.Location = New System.Drawing.Point(1, 32)
        Me.DataGridDimensionsPiPo.Name = "DataGridDimensionsPiPo"
        Me.DataGridDimensionsPiPo.Size = New System.Drawing.Size(200, 144)
        Me.DataGridDimensionsPiPo.TabIndex = 0
        Me.DataGridDimensionsPiPo.Text = "Dimensions"
        Me.DataGridDimensionsPiPo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        'UltraDataColumn14
        '
        UltraDataColumn14.DataType = GetType(Integer)
        UltraDataColumn14.DefaultValue = 0
        '
        'UltraDataColumn15
        '
        UltraDataColumn15.DataType = GetType(Integer)
        UltraDataColumn15.DefaultValue = 0
        '
        'UltraDataColumn16
        '
        UltraDataColumn16.DataType = GetType(Integer)
        UltraDataColumn16.DefaultValue = 0
        '
        'UltraDataColumn17
        '
        UltraDataColumn17.DataType = GetType(Integer)
        UltraDataColumn17.DefaultValue = 0
        '
        'UltraDataColumn18
        '
        UltraDataColumn18.DataType = GetType(Integer)
        UltraDataColumn18.DefaultValue = 8
        '
        'UltraDataColumn19
        '
        UltraDataColumn19.DataType = GetType(Integer)
        UltraDataColumn19.DefaultValue = 0
        '
        'UltraDataColumn20
        '
        UltraDataColumn20.DataType = GetType(Integer)
        UltraDataColumn20.DefaultValue = 0
        '
        'UltraDataColumn21
        '
        UltraDataColumn21.DataType = GetType(Integer)
        UltraDataColumn21.DefaultValue = 0
        '
        'DimensionsPiPo
        '
        Me.DimensionsPiPo.Band.Columns.AddRange(New Object() {UltraDataColumn13, UltraDataColumn14, UltraDataColumn15, UltraDataColumn16, UltraDataColumn17, UltraDataColumn18, UltraDataColumn19, UltraDataColumn20, UltraDataColumn21})
        Me.DimensionsPiPo.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Label", "Partie princ.", "LongueurPi", 5, "LongueurPo", 4, "LargeurPi", 6, "LargeurPo", 8}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Label", "Ext.", "LongueurPi", 6, "LongueurPo", 8, "LargeurPi", 7, "LargeurPo", 3})})
        '
        'ItemsBar
        '
        Me.ItemsBar.Controls.Add(Me.SupprimerItem)
        Me.ItemsBar.Controls.Add(Me.AjoutItemBarreBouton)
        Me.ItemsBar.Controls.Add(Me.ListeItemsTabs)
        Me.ItemsBar.Controls.Add(Me.ModeSuppression)
        Me.ItemsBar.Location = New System.Drawing.Point(0, 20)
        Me.ItemsBar.Name = "ItemsBar"
        Me.ItemsBar.Size = New System.Drawing.Size(420, 603)
        Me.ItemsBar.TabIndex = 24
        '
        'SupprimerItem
        '
        Me.SupprimerItem.AcceptsFocus = False
        Appearance17.BackColor = System.Drawing.SystemColors.Control
        Appearance17.BackColor2 = System.Drawing.SystemColors.Control
        Appearance17.Image = 1
        Me.SupprimerItem.Appearance = Appearance17
        Me.SupprimerItem.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.SupprimerItem.HotTrackAppearance = Appearance18
        Me.SupprimerItem.ImageList = Me.Icones
        Me.SupprimerItem.Location = New System.Drawing.Point(24, 0)
        Me.SupprimerItem.Name = "SupprimerItem"
        Me.SupprimerItem.Padding = New System.Drawing.Size(2, 0)
        Me.SupprimerItem.Size = New System.Drawing.Size(24, 24)
        Me.SupprimerItem.TabIndex = 12
        UltraToolTipInfo1.Enabled = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolTipInfo1.ToolTipText = "Supprimer"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.SupprimerItem, UltraToolTipInfo1)
        Me.SupprimerItem.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.SupprimerItem.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'AjoutItemBarreBouton
        '
        Me.AjoutItemBarreBouton.AcceptsFocus = False
        Appearance19.BackColor = System.Drawing.SystemColors.Control
        Appearance19.BackColor2 = System.Drawing.SystemColors.Control
        Appearance19.Image = 2
        Me.AjoutItemBarreBouton.Appearance = Appearance19
        Me.AjoutItemBarreBouton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.AjoutItemBarreBouton.HotTrackAppearance = Appearance20
        Me.AjoutItemBarreBouton.ImageList = Me.Icones
        Me.AjoutItemBarreBouton.Location = New System.Drawing.Point(0, 0)
        Me.AjoutItemBarreBouton.Name = "AjoutItemBarreBouton"
        Me.AjoutItemBarreBouton.Padding = New System.Drawing.Size(1, 0)
        Me.AjoutItemBarreBouton.Size = New System.Drawing.Size(24, 24)
        Me.AjoutItemBarreBouton.TabIndex = 12
        UltraToolTipInfo2.Enabled = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolTipInfo2.ToolTipText = "Ajouter des divisions"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.AjoutItemBarreBouton, UltraToolTipInfo2)
        Me.AjoutItemBarreBouton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.AjoutItemBarreBouton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ListeItemsTabs
        '
        Appearance21.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Appearance21.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance21.ForeColor = System.Drawing.Color.White
        Me.ListeItemsTabs.ActiveTabAppearance = Appearance21
        Appearance51.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance51.Image = 0
        Appearance51.TextHAlignAsString = "Left"
        Me.ListeItemsTabs.Appearance = Appearance51
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl3)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl4)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl5)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl6)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl7)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl8)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl9)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl10)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl11)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl12)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl13)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl14)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl15)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl16)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl17)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl18)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl19)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl20)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl21)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl22)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl23)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl24)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl25)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl26)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl27)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl28)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl29)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl30)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl31)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl32)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl40)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl33)
        Me.ListeItemsTabs.Controls.Add(Me.UltraTabPageControl34)
        Appearance52.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance52.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance52.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance52.ForeColor = System.Drawing.Color.Black
        Me.ListeItemsTabs.HotTrackAppearance = Appearance52
        Me.ListeItemsTabs.ImageList = Me.IconesBarreItem
        Me.ListeItemsTabs.Location = New System.Drawing.Point(0, 24)
        Me.ListeItemsTabs.Name = "ListeItemsTabs"
        Me.ListeItemsTabs.ScaleImages = Infragistics.Win.ScaleImage.Never
        Me.ListeItemsTabs.SharedControls.AddRange(New System.Windows.Forms.Control() {Me.ListeItems})
        Me.ListeItemsTabs.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.ListeItemsTabs.ShowTabListButton = Infragistics.Win.DefaultableBoolean.[False]
        Me.ListeItemsTabs.Size = New System.Drawing.Size(488, 581)
        Me.ListeItemsTabs.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2010Ribbon
        Me.ListeItemsTabs.TabIndex = 31
        Me.ListeItemsTabs.TabLayoutStyle = Infragistics.Win.UltraWinTabs.TabLayoutStyle.SingleRowFixedWithNavigationArrows
        Me.ListeItemsTabs.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.LeftTop
        Me.ListeItemsTabs.TabPadding = New System.Drawing.Size(0, 0)
        Appearance53.Image = 1
        UltraTab3.Appearance = Appearance53
        UltraTab3.Key = "1"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Accessoires divers"
        UltraTab3.Visible = False
        Appearance54.Image = 2
        UltraTab4.Appearance = Appearance54
        UltraTab4.Key = "2"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "Acier d'armature"
        UltraTab4.Visible = False
        Appearance55.Image = 3
        UltraTab5.Appearance = Appearance55
        UltraTab5.Key = "3"
        UltraTab5.TabPage = Me.UltraTabPageControl5
        UltraTab5.Text = "Aménagement extérieur"
        UltraTab5.Visible = False
        Appearance56.Image = 4
        UltraTab6.Appearance = Appearance56
        UltraTab6.Key = "4"
        UltraTab6.TabPage = Me.UltraTabPageControl6
        UltraTab6.Text = "Balcon et autres"
        UltraTab6.Visible = False
        Appearance57.Image = 5
        UltraTab7.Appearance = Appearance57
        UltraTab7.Key = "5"
        UltraTab7.TabPage = Me.UltraTabPageControl7
        UltraTab7.Text = "Boiserie Finition"
        UltraTab7.Visible = False
        Appearance58.Image = 6
        UltraTab8.Appearance = Appearance58
        UltraTab8.Key = "6"
        UltraTab8.TabPage = Me.UltraTabPageControl8
        UltraTab8.Text = "Cabinetteries"
        UltraTab8.Visible = False
        Appearance59.Image = 7
        UltraTab9.Appearance = Appearance59
        UltraTab9.Key = "7"
        UltraTab9.TabPage = Me.UltraTabPageControl9
        UltraTab9.Text = "Climatisation Chauffage"
        UltraTab9.Visible = False
        Appearance60.Image = 8
        UltraTab10.Appearance = Appearance60
        UltraTab10.Key = "8"
        UltraTab10.TabPage = Me.UltraTabPageControl10
        UltraTab10.Text = "Démolition"
        UltraTab10.Visible = False
        Appearance62.Image = 9
        UltraTab11.Appearance = Appearance62
        UltraTab11.Key = "9"
        UltraTab11.TabPage = Me.UltraTabPageControl11
        UltraTab11.Text = "Électricité"
        UltraTab11.Visible = False
        Appearance63.Image = 10
        UltraTab12.Appearance = Appearance63
        UltraTab12.Key = "10"
        UltraTab12.TabPage = Me.UltraTabPageControl12
        UltraTab12.Text = "Fenestrstion"
        UltraTab12.Visible = False
        Appearance64.Image = 11
        UltraTab13.Appearance = Appearance64
        UltraTab13.Key = "11"
        UltraTab13.TabPage = Me.UltraTabPageControl13
        UltraTab13.Text = "Fer ornemental"
        UltraTab13.Visible = False
        Appearance65.Image = 12
        UltraTab14.Appearance = Appearance65
        UltraTab14.Key = "12"
        UltraTab14.TabPage = Me.UltraTabPageControl14
        UltraTab14.Text = "Fondations"
        UltraTab14.Visible = False
        Appearance66.Image = 13
        UltraTab15.Appearance = Appearance66
        UltraTab15.Key = "13"
        UltraTab15.TabPage = Me.UltraTabPageControl15
        UltraTab15.Text = "Frais de chantier"
        UltraTab15.Visible = False
        Appearance67.Image = 14
        UltraTab16.Appearance = Appearance67
        UltraTab16.Key = "14"
        UltraTab16.TabPage = Me.UltraTabPageControl16
        UltraTab16.Text = "Frais divers"
        UltraTab16.Visible = False
        Appearance68.Image = 15
        UltraTab17.Appearance = Appearance68
        UltraTab17.Key = "15"
        UltraTab17.TabPage = Me.UltraTabPageControl17
        UltraTab17.Text = "Frais professionnels"
        UltraTab17.Visible = False
        Appearance69.Image = 16
        UltraTab18.Appearance = Appearance69
        UltraTab18.Key = "16"
        UltraTab18.TabPage = Me.UltraTabPageControl18
        UltraTab18.Text = "Isolation"
        UltraTab18.Visible = False
        Appearance70.Image = 17
        UltraTab19.Appearance = Appearance70
        UltraTab19.Key = "17"
        UltraTab19.TabPage = Me.UltraTabPageControl19
        UltraTab19.Text = "Masonnerie"
        UltraTab19.Visible = False
        Appearance71.Image = 18
        UltraTab20.Appearance = Appearance71
        UltraTab20.Key = "18"
        UltraTab20.TabPage = Me.UltraTabPageControl20
        UltraTab20.Text = "Métaux ouvrés"
        UltraTab20.Visible = False
        Appearance72.Image = 19
        UltraTab21.Appearance = Appearance72
        UltraTab21.Key = "19"
        UltraTab21.TabPage = Me.UltraTabPageControl21
        UltraTab21.Text = "Nettoyage et neutralisation"
        UltraTab21.Visible = False
        Appearance73.Image = 20
        UltraTab22.Appearance = Appearance73
        UltraTab22.Key = "20"
        UltraTab22.TabPage = Me.UltraTabPageControl22
        UltraTab22.Text = "Peinture Décoration"
        UltraTab22.Visible = False
        Appearance74.Image = 21
        UltraTab23.Appearance = Appearance74
        UltraTab23.Key = "21"
        UltraTab23.TabPage = Me.UltraTabPageControl23
        UltraTab23.Text = "Plomberie"
        UltraTab23.Visible = False
        Appearance75.Image = 22
        UltraTab24.Appearance = Appearance75
        UltraTab24.Key = "22"
        UltraTab24.TabPage = Me.UltraTabPageControl24
        UltraTab24.Text = "Portes extérieures"
        UltraTab24.Visible = False
        Appearance76.Image = 23
        UltraTab25.Appearance = Appearance76
        UltraTab25.Key = "23"
        UltraTab25.TabPage = Me.UltraTabPageControl25
        UltraTab25.Text = "Portes intérieures"
        UltraTab25.Visible = False
        Appearance77.Image = 24
        UltraTab26.Appearance = Appearance77
        UltraTab26.Key = "24"
        UltraTab26.TabPage = Me.UltraTabPageControl26
        UltraTab26.Text = "Quincaillerie"
        UltraTab26.Visible = False
        Appearance78.Image = 25
        UltraTab27.Appearance = Appearance78
        UltraTab27.Key = "25"
        UltraTab27.TabPage = Me.UltraTabPageControl27
        UltraTab27.Text = "Toiture"
        UltraTab27.Visible = False
        Appearance79.Image = 26
        UltraTab28.Appearance = Appearance79
        UltraTab28.Key = "26"
        UltraTab28.TabPage = Me.UltraTabPageControl28
        UltraTab28.Text = "Revêtement Extérieur"
        UltraTab28.Visible = False
        Appearance80.Image = 27
        UltraTab29.Appearance = Appearance80
        UltraTab29.Key = "27"
        UltraTab29.TabPage = Me.UltraTabPageControl29
        UltraTab29.Text = "Revêtement murs et plafond"
        UltraTab29.Visible = False
        Appearance81.Image = 29
        UltraTab30.Appearance = Appearance81
        UltraTab30.Key = "29"
        UltraTab30.TabPage = Me.UltraTabPageControl30
        UltraTab30.Text = "Revêtement Plancher"
        UltraTab30.Visible = False
        Appearance82.Image = 30
        UltraTab31.Appearance = Appearance82
        UltraTab31.Key = "30"
        UltraTab31.TabPage = Me.UltraTabPageControl31
        UltraTab31.Text = "Structure"
        UltraTab31.Visible = False
        Appearance83.Image = 31
        UltraTab32.Appearance = Appearance83
        UltraTab32.Key = "31"
        UltraTab32.TabPage = Me.UltraTabPageControl32
        UltraTab32.Text = "Spécialités diverses"
        UltraTab32.Visible = False
        UltraTab33.Key = "28"
        UltraTab33.TabPage = Me.UltraTabPageControl40
        UltraTab33.Text = "tab3"
        UltraTab33.Visible = False
        UltraTab34.Key = "32"
        UltraTab34.TabPage = Me.UltraTabPageControl33
        UltraTab34.Text = "tab1"
        UltraTab35.Key = "33"
        UltraTab35.TabPage = Me.UltraTabPageControl34
        UltraTab35.Text = "tab2"
        Me.ListeItemsTabs.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab3, UltraTab4, UltraTab5, UltraTab6, UltraTab7, UltraTab8, UltraTab9, UltraTab10, UltraTab11, UltraTab12, UltraTab13, UltraTab14, UltraTab15, UltraTab16, UltraTab17, UltraTab18, UltraTab19, UltraTab20, UltraTab21, UltraTab22, UltraTab23, UltraTab24, UltraTab25, UltraTab26, UltraTab27, UltraTab28, UltraTab29, UltraTab30, UltraTab31, UltraTab32, UltraTab33, UltraTab34, UltraTab35})
        Me.ListeItemsTabs.TabSize = New System.Drawing.Size(26, 200)
        Me.ListeItemsTabs.TextOrientation = Infragistics.Win.UltraWinTabs.TextOrientation.Horizontal
        Me.ListeItemsTabs.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.ListeItemsTabs.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Controls.Add(Me.ListeItems)
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(286, 579)
        '
        'IconesBarreItem
        '
        Me.IconesBarreItem.ImageStream = CType(resources.GetObject("IconesBarreItem.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconesBarreItem.TransparentColor = System.Drawing.Color.Transparent
        Me.IconesBarreItem.Images.SetKeyName(0, "")
        Me.IconesBarreItem.Images.SetKeyName(1, "")
        Me.IconesBarreItem.Images.SetKeyName(2, "")
        Me.IconesBarreItem.Images.SetKeyName(3, "")
        Me.IconesBarreItem.Images.SetKeyName(4, "")
        Me.IconesBarreItem.Images.SetKeyName(5, "")
        Me.IconesBarreItem.Images.SetKeyName(6, "")
        Me.IconesBarreItem.Images.SetKeyName(7, "")
        Me.IconesBarreItem.Images.SetKeyName(8, "")
        Me.IconesBarreItem.Images.SetKeyName(9, "")
        Me.IconesBarreItem.Images.SetKeyName(10, "")
        Me.IconesBarreItem.Images.SetKeyName(11, "")
        Me.IconesBarreItem.Images.SetKeyName(12, "")
        Me.IconesBarreItem.Images.SetKeyName(13, "")
        Me.IconesBarreItem.Images.SetKeyName(14, "")
        Me.IconesBarreItem.Images.SetKeyName(15, "")
        Me.IconesBarreItem.Images.SetKeyName(16, "")
        Me.IconesBarreItem.Images.SetKeyName(17, "")
        Me.IconesBarreItem.Images.SetKeyName(18, "")
        Me.IconesBarreItem.Images.SetKeyName(19, "")
        Me.IconesBarreItem.Images.SetKeyName(20, "")
        Me.IconesBarreItem.Images.SetKeyName(21, "")
        Me.IconesBarreItem.Images.SetKeyName(22, "")
        Me.IconesBarreItem.Images.SetKeyName(23, "")
        Me.IconesBarreItem.Images.SetKeyName(24, "")
        Me.IconesBarreItem.Images.SetKeyName(25, "")
        Me.IconesBarreItem.Images.SetKeyName(26, "")
        Me.IconesBarreItem.Images.SetKeyName(27, "")
        Me.IconesBarreItem.Images.SetKeyName(28, "")
        Me.IconesBarreItem.Images.SetKeyName(29, "")
        Me.IconesBarreItem.Images.SetKeyName(30, "")
        Me.IconesBarreItem.Images.SetKeyName(31, "")
        Me.IconesBarreItem.Images.SetKeyName(32, "")
        Me.IconesBarreItem.Images.SetKeyName(33, "")
        Me.IconesBarreItem.Images.SetKeyName(34, "")
        Me.IconesBarreItem.Images.SetKeyName(35, "")
        Me.IconesBarreItem.Images.SetKeyName(36, "")
        '
        'ModeSuppression
        '
        Me.ModeSuppression.BackColor = System.Drawing.Color.Transparent
        Me.ModeSuppression.ForeColor = System.Drawing.Color.Red
        Me.ModeSuppression.Location = New System.Drawing.Point(48, 8)
        Me.ModeSuppression.Name = "ModeSuppression"
        Me.ModeSuppression.Size = New System.Drawing.Size(124, 23)
        Me.ModeSuppression.TabIndex = 14
        Me.ModeSuppression.Text = "Mode suppression actif"
        Me.ModeSuppression.Visible = False
        '
        'Verification
        '
        Me.Verification.Controls.Add(Me.VerificationBouton)
        Me.Verification.Controls.Add(Me.TableauVerification)
        Me.Verification.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.LeftInsideBorder
        Me.Verification.Location = New System.Drawing.Point(0, 20)
        Me.Verification.Name = "Verification"
        Me.Verification.Size = New System.Drawing.Size(784, 209)
        Me.Verification.TabIndex = 36
        Me.Verification.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'VerificationBouton
        '
        Appearance84.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance84.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance84.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance84.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.VerificationBouton.Appearance = Appearance84
        Appearance85.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance85.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.VerificationBouton.HotTrackAppearance = Appearance85
        Me.VerificationBouton.Location = New System.Drawing.Point(8, 4)
        Me.VerificationBouton.Name = "VerificationBouton"
        Me.VerificationBouton.Size = New System.Drawing.Size(165, 24)
        Me.VerificationBouton.TabIndex = 0
        Me.VerificationBouton.Text = "Lancer la vérification"
        Me.VerificationBouton.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.VerificationBouton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.VerificationBouton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.VerificationBouton.WrapText = False
        '
        'TableauVerification
        '
        Me.TableauVerification.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableauVerification.DataSource = Me.VerificationErreurs
        Appearance86.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance86.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.TableauVerification.DisplayLayout.Appearance = Appearance86
        Me.TableauVerification.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
    End Sub
End Class
