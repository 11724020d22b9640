<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GestionCoutsBase
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Couts As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents CoutReelEditor As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ListePourcent As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents PourcentCombo As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents TableauCouts As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Accept As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Annuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents PanelFocus As System.Windows.Forms.Panel
    Friend WithEvents EcartLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents EcartTxLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents PrintButton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ExportCSVButton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents SaveFileDialog1 As SaveFileDialog

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GestionCoutsBase))
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VraiNomCateg")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NomCateg")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CoutEstime")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CoutReel")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Pourcentage")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Ecart")
        Dim SummarySettings1 As Infragistics.Win.UltraWinGrid.SummarySettings = New Infragistics.Win.UltraWinGrid.SummarySettings("", Infragistics.Win.UltraWinGrid.SummaryType.Sum, Nothing, "CoutEstime", 2, True, "Band 0", 0, Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, "CoutEstime", 2, True)
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim SummarySettings2 As Infragistics.Win.UltraWinGrid.SummarySettings = New Infragistics.Win.UltraWinGrid.SummarySettings("", Infragistics.Win.UltraWinGrid.SummaryType.Sum, Nothing, "CoutReel", 3, True, "Band 0", 0, Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, "CoutReel", 3, True)
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim SummarySettings3 As Infragistics.Win.UltraWinGrid.SummarySettings = New Infragistics.Win.UltraWinGrid.SummarySettings("", Infragistics.Win.UltraWinGrid.SummaryType.Sum, Nothing, "Ecart", 5, True, "Band 0", 0, Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, "Ecart", 5, True)
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("VraiNomCateg")
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NomCateg")
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("CoutEstime")
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("CoutReel")
        Dim UltraDataColumn6 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Pourcentage")
        Dim UltraDataColumn7 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Ecart")
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.CoutReelEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.PourcentCombo = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.ListePourcent = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.TableauCouts = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Couts = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.EcartLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.EcartTxLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.Accept = New Infragistics.Win.Misc.UltraButton()
        Me.Annuler = New Infragistics.Win.Misc.UltraButton()
        Me.PanelFocus = New System.Windows.Forms.Panel()
        Me.PrintButton = New Infragistics.Win.Misc.UltraButton()
        Me.ExportCSVButton = New Infragistics.Win.Misc.UltraButton()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        CType(Me.CoutReelEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PourcentCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListePourcent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TableauCouts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Couts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CoutReelEditor
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.CoutReelEditor.Appearance = Appearance1
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        EditorButton1.Appearance = Appearance2
        Me.CoutReelEditor.ButtonsRight.Add(EditorButton1)
        Me.CoutReelEditor.Location = New System.Drawing.Point(344, 32)
        Me.CoutReelEditor.Name = "CoutReelEditor"
        Me.CoutReelEditor.Size = New System.Drawing.Size(100, 21)
        Me.CoutReelEditor.TabIndex = 2
        Me.CoutReelEditor.Text = "UltraTextEditor1"
        Me.CoutReelEditor.Visible = False
        '
        'PourcentCombo
        '
        Appearance3.BackColor = System.Drawing.SystemColors.Control
        Appearance3.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.PourcentCombo.ButtonAppearance = Appearance3
        Me.PourcentCombo.DataSource = Me.ListePourcent
        Appearance4.BorderColor = System.Drawing.Color.LightGray
        Me.PourcentCombo.DisplayLayout.Appearance = Appearance4
        Me.PourcentCombo.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.ColHeadersVisible = False
        UltraGridColumn1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 132
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1})
        UltraGridBand1.GroupHeadersVisible = False
        Me.PourcentCombo.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.PourcentCombo.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance5.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance5.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.BorderColor = System.Drawing.SystemColors.Window
        Me.PourcentCombo.DisplayLayout.GroupByBox.Appearance = Appearance5
        Appearance6.ForeColor = System.Drawing.SystemColors.GrayText
        Me.PourcentCombo.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance6
        Me.PourcentCombo.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance7.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance7.BackColor2 = System.Drawing.SystemColors.Control
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance7.ForeColor = System.Drawing.SystemColors.GrayText
        Me.PourcentCombo.DisplayLayout.GroupByBox.PromptAppearance = Appearance7
        Me.PourcentCombo.DisplayLayout.MaxColScrollRegions = 1
        Me.PourcentCombo.DisplayLayout.MaxRowScrollRegions = 1
        Appearance8.BackColor = System.Drawing.SystemColors.Window
        Appearance8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PourcentCombo.DisplayLayout.Override.ActiveCellAppearance = Appearance8
        Appearance9.BackColor = System.Drawing.SystemColors.Window
        Appearance9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PourcentCombo.DisplayLayout.Override.ActiveRowAppearance = Appearance9
        Me.PourcentCombo.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.PourcentCombo.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance10.BackColor = System.Drawing.SystemColors.Window
        Me.PourcentCombo.DisplayLayout.Override.CardAreaAppearance = Appearance10
        Me.PourcentCombo.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.PourcentCombo.DisplayLayout.Override.CellPadding = 0
        Appearance11.BackColor = System.Drawing.SystemColors.Control
        Appearance11.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance11.BorderColor = System.Drawing.SystemColors.Window
        Me.PourcentCombo.DisplayLayout.Override.GroupByRowAppearance = Appearance11
        Appearance12.BackColor = System.Drawing.SystemColors.Highlight
        Appearance12.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.PourcentCombo.DisplayLayout.Override.HotTrackCellAppearance = Appearance12
        Me.PourcentCombo.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance13.BackColor = System.Drawing.SystemColors.ControlLight
        Me.PourcentCombo.DisplayLayout.Override.TemplateAddRowAppearance = Appearance13
        Me.PourcentCombo.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.PourcentCombo.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.PourcentCombo.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.PourcentCombo.DisplayMember = "Column 0"
        Me.PourcentCombo.DropDownWidth = 134
        Me.PourcentCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PourcentCombo.Location = New System.Drawing.Point(456, 32)
        Me.PourcentCombo.MaxDropDownItems = 13
        Me.PourcentCombo.Name = "PourcentCombo"
        Me.PourcentCombo.Size = New System.Drawing.Size(80, 20)
        Me.PourcentCombo.TabIndex = 9
        Me.PourcentCombo.Text = "Text"
        Me.PourcentCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PourcentCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.PourcentCombo.Visible = False
        '
        'ListePourcent
        '
        Me.ListePourcent.Band.Columns.AddRange(New Object() {UltraDataColumn1})
        Me.ListePourcent.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "0 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "25 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "50 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "75 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "100 %"})})
        '
        'TableauCouts
        '
        Me.TableauCouts.AllowDrop = True
        Me.TableauCouts.DataSource = Me.Couts
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance14.TextHAlignAsString = "Right"
        Me.TableauCouts.DisplayLayout.Appearance = Appearance14
        Me.TableauCouts.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn2.Header.VisiblePosition = 5
        UltraGridColumn2.Hidden = True
        UltraGridColumn3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance15.TextHAlignAsString = "Left"
        UltraGridColumn3.CellAppearance = Appearance15
        Appearance16.TextHAlignAsString = "Left"
        UltraGridColumn3.Header.Appearance = Appearance16
        UltraGridColumn3.Header.Caption = "Catégorie"
        UltraGridColumn3.Header.VisiblePosition = 0
        UltraGridColumn3.Width = 240
        UltraGridColumn4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn4.Format = "C2"
        UltraGridColumn4.Header.Caption = "Coût estimé"
        UltraGridColumn4.Header.VisiblePosition = 1
        UltraGridColumn4.Width = 97
        UltraGridColumn5.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Appearance17.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance17.BackColor2 = System.Drawing.Color.White
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraGridColumn5.CellButtonAppearance = Appearance17
        UltraGridColumn5.CellDisplayStyle = Infragistics.Win.UltraWinGrid.CellDisplayStyle.PlainText
        UltraGridColumn5.EditorComponent = Me.CoutReelEditor
        UltraGridColumn5.Format = "C2"
        UltraGridColumn5.Header.Caption = "Coût réel"
        UltraGridColumn5.Header.VisiblePosition = 2
        UltraGridColumn5.Width = 105
        UltraGridColumn6.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn6.EditorComponent = Me.PourcentCombo
        UltraGridColumn6.Format = ""
        UltraGridColumn6.Header.Caption = "% complété"
        UltraGridColumn6.Header.VisiblePosition = 3
        UltraGridColumn6.Width = 89
        UltraGridColumn7.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn7.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn7.Format = "C2"
        UltraGridColumn7.Header.Caption = "Écart"
        UltraGridColumn7.Header.VisiblePosition = 4
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7})
        SummarySettings1.GroupBySummaryValueAppearance = Appearance18
        SummarySettings2.GroupBySummaryValueAppearance = Appearance19
        SummarySettings3.GroupBySummaryValueAppearance = Appearance20
        UltraGridBand2.Summaries.AddRange(New Infragistics.Win.UltraWinGrid.SummarySettings() {SummarySettings1, SummarySettings2, SummarySettings3})
        Me.TableauCouts.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.TableauCouts.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TableauCouts.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance21.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance21.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance21.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauCouts.DisplayLayout.GroupByBox.Appearance = Appearance21
        Appearance22.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauCouts.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance22
        Me.TableauCouts.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance23.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance23.BackColor2 = System.Drawing.SystemColors.Control
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance23.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauCouts.DisplayLayout.GroupByBox.PromptAppearance = Appearance23
        Me.TableauCouts.DisplayLayout.MaxColScrollRegions = 1
        Me.TableauCouts.DisplayLayout.MaxRowScrollRegions = 1
        Me.TableauCouts.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.TableauCouts.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.TableauCouts.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Me.TableauCouts.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.TableauCouts.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauCouts.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.[True]
        Me.TableauCouts.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauCouts.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TableauCouts.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance24.BackColor = System.Drawing.Color.Transparent
        Me.TableauCouts.DisplayLayout.Override.CardAreaAppearance = Appearance24
        Appearance25.BackColor = System.Drawing.Color.Transparent
        Appearance25.BorderColor = System.Drawing.Color.Silver
        Appearance25.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.TableauCouts.DisplayLayout.Override.CellAppearance = Appearance25
        Me.TableauCouts.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Me.TableauCouts.DisplayLayout.Override.CellPadding = 3
        Me.TableauCouts.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Me.TableauCouts.DisplayLayout.Override.ColumnSizingArea = Infragistics.Win.UltraWinGrid.ColumnSizingArea.HeadersOnly
        Me.TableauCouts.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Equals
        Appearance26.BackColor = System.Drawing.SystemColors.Control
        Appearance26.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance26.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauCouts.DisplayLayout.Override.GroupByRowAppearance = Appearance26
        Appearance27.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Appearance27.TextHAlignAsString = "Right"
        Me.TableauCouts.DisplayLayout.Override.HeaderAppearance = Appearance27
        Me.TableauCouts.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.XPThemed
        Appearance28.BackColor = System.Drawing.Color.Transparent
        Appearance28.BorderColor = System.Drawing.Color.LightGray
        Appearance28.TextVAlignAsString = "Middle"
        Me.TableauCouts.DisplayLayout.Override.RowAppearance = Appearance28
        Me.TableauCouts.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.None
        Me.TableauCouts.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauCouts.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.TableauCouts.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.TableauCouts.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.TableauCouts.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.TableauCouts.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.None
        Appearance29.ForeColor = System.Drawing.Color.White
        Me.TableauCouts.DisplayLayout.Override.SummaryFooterCaptionAppearance = Appearance29
        Appearance30.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TableauCouts.DisplayLayout.Override.TemplateAddRowAppearance = Appearance30
        Me.TableauCouts.DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauCouts.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance31.BackColor = System.Drawing.SystemColors.Control
        Appearance31.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        ScrollBarLook1.Appearance = Appearance31
        Appearance32.BackColor = System.Drawing.SystemColors.Control
        Appearance32.BackColor2 = System.Drawing.Color.White
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        ScrollBarLook1.TrackAppearance = Appearance32
        Me.TableauCouts.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.TableauCouts.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.TableauCouts.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.TableauCouts.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.TableauCouts.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.TableauCouts.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.TableauCouts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableauCouts.Location = New System.Drawing.Point(5, 8)
        Me.TableauCouts.Name = "TableauCouts"
        Me.TableauCouts.Size = New System.Drawing.Size(681, 528)
        Me.TableauCouts.TabIndex = 1
        Me.TableauCouts.Text = "UltraGrid2"
        Me.TableauCouts.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauCouts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Couts
        '
        UltraDataColumn4.DataType = GetType(Double)
        UltraDataColumn5.DataType = GetType(Double)
        UltraDataColumn7.DataType = GetType(Double)
        Me.Couts.Band.Columns.AddRange(New Object() {UltraDataColumn2, UltraDataColumn3, UltraDataColumn4, UltraDataColumn5, UltraDataColumn6, UltraDataColumn7})
        Me.Couts.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"NomCateg", "Revêtement de murs et plancher", "CoutEstime", 11243.45R, "CoutReel", 5454.51R, "Pourcentage", "24 %", "Ecart", 1051.54R}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"NomCateg", "Électricité", "CoutEstime", 11243.45R, "CoutReel", 5454.51R, "Pourcentage", "22 %", "Ecart", 1051.54R}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"NomCateg", "Plomberie", "CoutEstime", 11243.45R, "CoutReel", 5454.51R, "Pourcentage", "21 %", "Ecart", 1051.54R}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"NomCateg", "Structure", "CoutEstime", 11243.45R, "CoutReel", 5454.51R, "Pourcentage", "24 %", "Ecart", 1051.54R})})
        '
        'EcartLabel
        '
        Appearance33.FontData.BoldAsString = "True"
        Appearance33.TextHAlignAsString = "Right"
        Me.EcartLabel.Appearance = Appearance33
        Me.EcartLabel.Location = New System.Drawing.Point(568, 544)
        Me.EcartLabel.Name = "EcartLabel"
        Me.EcartLabel.Size = New System.Drawing.Size(96, 23)
        Me.EcartLabel.TabIndex = 11
        Me.EcartLabel.Text = "545,45 $"
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(317, 544)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(264, 16)
        Me.UltraLabel1.TabIndex = 10
        Me.UltraLabel1.Text = "Profit réalisable avant taxes:"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(317, 560)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(264, 23)
        Me.UltraLabel2.TabIndex = 10
        Me.UltraLabel2.Text = "(L'estimé à comparer est inférieur)"
        Me.UltraLabel2.Visible = False
        '
        'EcartTxLabel
        '
        Appearance34.FontData.BoldAsString = "True"
        Appearance34.TextHAlignAsString = "Right"
        Me.EcartTxLabel.Appearance = Appearance34
        Me.EcartTxLabel.Location = New System.Drawing.Point(568, 576)
        Me.EcartTxLabel.Name = "EcartTxLabel"
        Me.EcartTxLabel.Size = New System.Drawing.Size(96, 23)
        Me.EcartTxLabel.TabIndex = 11
        Me.EcartTxLabel.Text = "545,45 $"
        Me.EcartTxLabel.Visible = False
        '
        'Accept
        '
        Me.Accept.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance35.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance35.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance35.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.Accept.Appearance = Appearance35
        Me.Accept.DialogResult = System.Windows.Forms.DialogResult.OK
        Appearance36.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance36.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.Accept.HotTrackAppearance = Appearance36
        Me.Accept.Location = New System.Drawing.Point(533, 583)
        Me.Accept.Name = "Accept"
        Me.Accept.Size = New System.Drawing.Size(72, 24)
        Me.Accept.TabIndex = 16
        Me.Accept.Text = "OK"
        Me.Accept.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.Accept.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.Accept.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.Accept.WrapText = False
        '
        'Annuler
        '
        Me.Annuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance37.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance37.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance37.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.Annuler.Appearance = Appearance37
        Me.Annuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Appearance38.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance38.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.Annuler.HotTrackAppearance = Appearance38
        Me.Annuler.Location = New System.Drawing.Point(613, 583)
        Me.Annuler.Name = "Annuler"
        Me.Annuler.Size = New System.Drawing.Size(72, 24)
        Me.Annuler.TabIndex = 15
        Me.Annuler.Text = "Annuler"
        Me.Annuler.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.Annuler.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.Annuler.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.Annuler.WrapText = False
        '
        'PanelFocus
        '
        Me.PanelFocus.Location = New System.Drawing.Point(8, 544)
        Me.PanelFocus.Name = "PanelFocus"
        Me.PanelFocus.Size = New System.Drawing.Size(200, 100)
        Me.PanelFocus.TabIndex = 17
        '
        'PrintButton
        '
        Me.PrintButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance39.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance39.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance39.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.PrintButton.Appearance = Appearance39
        Me.PrintButton.DialogResult = System.Windows.Forms.DialogResult.None
        Appearance40.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance40.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.PrintButton.HotTrackAppearance = Appearance40
        Me.PrintButton.Location = New System.Drawing.Point(319, 583)
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.Size = New System.Drawing.Size(72, 24)
        Me.PrintButton.TabIndex = 18
        Me.PrintButton.Text = "Imprimer"
        Me.PrintButton.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PrintButton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.PrintButton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.PrintButton.WrapText = False
        '
        'ExportCSVButton
        '
        Me.ExportCSVButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance41.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance41.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance41.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.ExportCSVButton.Appearance = Appearance41
        Appearance42.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance42.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.ExportCSVButton.HotTrackAppearance = Appearance42
        Me.ExportCSVButton.Location = New System.Drawing.Point(397, 583)
        Me.ExportCSVButton.Name = "ExportCSVButton"
        Me.ExportCSVButton.Size = New System.Drawing.Size(72, 24)
        Me.ExportCSVButton.TabIndex = 19
        Me.ExportCSVButton.Text = "Exporter"
        Me.ExportCSVButton.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.ExportCSVButton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.ExportCSVButton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.ExportCSVButton.WrapText = False
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "csv"
        Me.SaveFileDialog1.Filter = "Fichier délimité par virgules (*.csv)|*.csv"
        Me.SaveFileDialog1.Title = "Exporter vers CSV"
        '
        'GestionCoutsBase
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(693, 616)
        Me.Controls.Add(Me.ExportCSVButton)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.PanelFocus)
        Me.Controls.Add(Me.Accept)
        Me.Controls.Add(Me.Annuler)
        Me.Controls.Add(Me.EcartLabel)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.PourcentCombo)
        Me.Controls.Add(Me.CoutReelEditor)
        Me.Controls.Add(Me.TableauCouts)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.EcartTxLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GestionCoutsBase"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Suivi des coûts"
        CType(Me.CoutReelEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PourcentCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListePourcent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TableauCouts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Couts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
