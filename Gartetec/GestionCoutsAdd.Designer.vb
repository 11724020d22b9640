<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GestionCoutsAdd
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

    Friend WithEvents TableauFactures As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents ListeFactures As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Accept As Infragistics.Win.Misc.UltraButton
    Friend WithEvents TotalLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Annuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents SupprCout As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description de la facture")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Compagnie")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoFacture")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Total Avant Tx")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Date")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim SummarySettings1 As Infragistics.Win.UltraWinGrid.SummarySettings = New Infragistics.Win.UltraWinGrid.SummarySettings("", Infragistics.Win.UltraWinGrid.SummaryType.Sum, Nothing, "Total Avant Tx", 3, True, "Band 0", 0, Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, "Total Avant Tx", 3, True)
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
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Description de la facture")
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Compagnie")
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NoFacture")
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Total Avant Tx")
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Date")
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GestionCoutsAdd))
        Me.TableauFactures = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.ListeFactures = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.TotalLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.Accept = New Infragistics.Win.Misc.UltraButton()
        Me.Annuler = New Infragistics.Win.Misc.UltraButton()
        Me.SupprCout = New Infragistics.Win.Misc.UltraButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.TableauFactures, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListeFactures, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableauFactures
        '
        Me.TableauFactures.Cursor = System.Windows.Forms.Cursors.Default
        Me.TableauFactures.DataMember = "Band 0"
        Me.TableauFactures.DataSource = Me.ListeFactures
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.TableauFactures.DisplayLayout.Appearance = Appearance1
        Me.TableauFactures.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn1.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn1.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(235, 0)
        UltraGridColumn1.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn1.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn2.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn2.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(126, 0)
        UltraGridColumn2.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn2.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.RowLayoutColumnInfo.OriginX = 4
        UltraGridColumn3.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn3.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(96, 0)
        UltraGridColumn3.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn3.RowLayoutColumnInfo.SpanY = 2
        Appearance2.TextHAlignAsString = "Right"
        UltraGridColumn4.CellAppearance = Appearance2
        UltraGridColumn4.Format = "C2"
        Appearance3.TextHAlignAsString = "Right"
        UltraGridColumn4.Header.Appearance = Appearance3
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.RowLayoutColumnInfo.OriginX = 8
        UltraGridColumn4.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn4.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn4.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn5.Format = "dd-MMM-yy"
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn5.RowLayoutColumnInfo.OriginX = 6
        UltraGridColumn5.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn5.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(85, 0)
        UltraGridColumn5.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn5.RowLayoutColumnInfo.SpanY = 2
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5})
        Appearance4.ForeColorDisabled = System.Drawing.Color.White
        UltraGridBand1.Override.SelectedRowAppearance = Appearance4
        UltraGridBand1.RowLayoutStyle = Infragistics.Win.UltraWinGrid.RowLayoutStyle.ColumnLayout
        SummarySettings1.GroupBySummaryValueAppearance = Appearance5
        UltraGridBand1.Summaries.AddRange(New Infragistics.Win.UltraWinGrid.SummarySettings() {SummarySettings1})
        Me.TableauFactures.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.TableauFactures.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TableauFactures.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance6.BackColor = System.Drawing.Color.White
        Me.TableauFactures.DisplayLayout.EmptyRowSettings.CellAppearance = Appearance6
        Appearance7.BackColor = System.Drawing.Color.White
        Me.TableauFactures.DisplayLayout.EmptyRowSettings.RowAppearance = Appearance7
        Appearance8.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance8.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauFactures.DisplayLayout.GroupByBox.Appearance = Appearance8
        Appearance9.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauFactures.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance9
        Me.TableauFactures.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance10.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance10.BackColor2 = System.Drawing.SystemColors.Control
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance10.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauFactures.DisplayLayout.GroupByBox.PromptAppearance = Appearance10
        Me.TableauFactures.DisplayLayout.GroupByBox.ShowBandLabels = Infragistics.Win.UltraWinGrid.ShowBandLabels.IntermediateBandsOnly
        Me.TableauFactures.DisplayLayout.MaxColScrollRegions = 1
        Me.TableauFactures.DisplayLayout.MaxRowScrollRegions = 1
        Appearance11.BackColor = System.Drawing.Color.White
        Me.TableauFactures.DisplayLayout.Override.AddRowAppearance = Appearance11
        Appearance12.BackColor = System.Drawing.Color.White
        Me.TableauFactures.DisplayLayout.Override.AddRowCellAppearance = Appearance12
        Me.TableauFactures.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
        Me.TableauFactures.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.TableauFactures.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauFactures.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauFactures.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.[True]
        Me.TableauFactures.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauFactures.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.TableauFactures.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Me.TableauFactures.DisplayLayout.Override.CardAreaAppearance = Appearance13
        Appearance14.BackColor = System.Drawing.SystemColors.Control
        Appearance14.ForeColor = System.Drawing.Color.Black
        Me.TableauFactures.DisplayLayout.Override.CardCaptionAppearance = Appearance14
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BorderColor = System.Drawing.Color.Silver
        Appearance15.TextTrimming = Infragistics.Win.TextTrimming.Word
        Me.TableauFactures.DisplayLayout.Override.CellAppearance = Appearance15
        Me.TableauFactures.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.TableauFactures.DisplayLayout.Override.CellPadding = 3
        Appearance16.BackColor = System.Drawing.SystemColors.Control
        Appearance16.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance16.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauFactures.DisplayLayout.Override.GroupByRowAppearance = Appearance16
        Appearance17.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Appearance17.ForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(153, Byte), Integer))
        Appearance17.TextHAlignAsString = "Left"
        Me.TableauFactures.DisplayLayout.Override.HeaderAppearance = Appearance17
        Me.TableauFactures.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance18.BorderColor = System.Drawing.Color.LightGray
        Appearance18.TextVAlignAsString = "Middle"
        Me.TableauFactures.DisplayLayout.Override.RowAppearance = Appearance18
        Me.TableauFactures.DisplayLayout.Override.RowFilterAction = Infragistics.Win.UltraWinGrid.RowFilterAction.HideFilteredOutRows
        Me.TableauFactures.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauFactures.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance19.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TableauFactures.DisplayLayout.Override.SelectedCellAppearance = Appearance19
        Appearance20.BorderColor = System.Drawing.Color.Black
        Appearance20.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TableauFactures.DisplayLayout.Override.SelectedRowAppearance = Appearance20
        Me.TableauFactures.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.TableauFactures.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.TableauFactures.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.TableauFactures.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.None
        Appearance21.BackColor = System.Drawing.Color.White
        Me.TableauFactures.DisplayLayout.Override.TemplateAddRowAppearance = Appearance21
        Appearance22.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TableauFactures.DisplayLayout.Override.TemplateAddRowCellAppearance = Appearance22
        Me.TableauFactures.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance23.BackColor = System.Drawing.SystemColors.Control
        Appearance23.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        ScrollBarLook1.Appearance = Appearance23
        Appearance24.BackColor = System.Drawing.SystemColors.Control
        Appearance24.BackColor2 = System.Drawing.Color.White
        ScrollBarLook1.TrackAppearance = Appearance24
        Me.TableauFactures.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.TableauFactures.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Horizontal
        Me.TableauFactures.DisplayLayout.UseFixedHeaders = True
        Me.TableauFactures.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableauFactures.Location = New System.Drawing.Point(8, 8)
        Me.TableauFactures.Name = "TableauFactures"
        Me.TableauFactures.Size = New System.Drawing.Size(680, 264)
        Me.TableauFactures.TabIndex = 8
        Me.TableauFactures.Text = "Coûts engendrés par l'activité"
        Me.TableauFactures.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnUpdate
        Me.TableauFactures.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauFactures.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ListeFactures
        '
        UltraDataColumn4.DataType = GetType(Double)
        UltraDataColumn4.DefaultValue = 0.0R
        UltraDataColumn5.DataType = GetType(Date)
        UltraDataColumn5.DefaultValue = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.ListeFactures.Band.Columns.AddRange(New Object() {UltraDataColumn1, UltraDataColumn2, UltraDataColumn3, UltraDataColumn4, UltraDataColumn5})
        Me.ListeFactures.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Description de la facture", "Tuiles pour la cuisine", "Compagnie", "Tuiles Mercille et Frères", "NoFacture", "65454548752", "Total Avant Tx", 64.25R}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Description de la facture", "Plancher de bois franc", "Compagnie", "Plancher Coop Marcelin", "NoFacture", "884862154", "Total Avant Tx", 5455.55R})})
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(396, 280)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(104, 23)
        Me.UltraLabel1.TabIndex = 9
        Me.UltraLabel1.Text = "Total des factures:"
        '
        'TotalLabel
        '
        Appearance25.FontData.BoldAsString = "True"
        Appearance25.TextHAlignAsString = "Right"
        Me.TotalLabel.Appearance = Appearance25
        Me.TotalLabel.Location = New System.Drawing.Point(576, 280)
        Me.TotalLabel.Name = "TotalLabel"
        Me.TotalLabel.Size = New System.Drawing.Size(96, 23)
        Me.TotalLabel.TabIndex = 9
        Me.TotalLabel.Text = "545,45 $"
        '
        'Accept
        '
        Me.Accept.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance26.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance26.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance26.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.Accept.Appearance = Appearance26
        Me.Accept.DialogResult = System.Windows.Forms.DialogResult.OK
        Appearance27.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance27.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.Accept.HotTrackAppearance = Appearance27
        Me.Accept.Location = New System.Drawing.Point(536, 312)
        Me.Accept.Name = "Accept"
        Me.Accept.Size = New System.Drawing.Size(72, 24)
        Me.Accept.TabIndex = 14
        Me.Accept.Text = "OK"
        Me.Accept.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.Accept.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.Accept.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.Accept.WrapText = False
        '
        'Annuler
        '
        Me.Annuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance28.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance28.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance28.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.Annuler.Appearance = Appearance28
        Me.Annuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Appearance29.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance29.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.Annuler.HotTrackAppearance = Appearance29
        Me.Annuler.Location = New System.Drawing.Point(616, 312)
        Me.Annuler.Name = "Annuler"
        Me.Annuler.Size = New System.Drawing.Size(72, 24)
        Me.Annuler.TabIndex = 14
        Me.Annuler.Text = "Annuler"
        Me.Annuler.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.Annuler.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.Annuler.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.Annuler.WrapText = False
        '
        'SupprCout
        '
        Me.SupprCout.AcceptsFocus = False
        Me.SupprCout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance30.Image = 3
        Me.SupprCout.Appearance = Appearance30
        Me.SupprCout.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Appearance31.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.SupprCout.HotTrackAppearance = Appearance31
        Me.SupprCout.ImageList = Me.ImageList1
        Me.SupprCout.Location = New System.Drawing.Point(8, 272)
        Me.SupprCout.Name = "SupprCout"
        Me.SupprCout.Size = New System.Drawing.Size(19, 18)
        Me.SupprCout.TabIndex = 15
        Me.SupprCout.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.SupprCout.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        '
        'GestionCoutsAdd
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(698, 344)
        Me.Controls.Add(Me.Accept)
        Me.Controls.Add(Me.TotalLabel)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.Annuler)
        Me.Controls.Add(Me.SupprCout)
        Me.Controls.Add(Me.TableauFactures)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GestionCoutsAdd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gérer les factures pour Revêtement plafond et murs"
        CType(Me.TableauFactures, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListeFactures, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
