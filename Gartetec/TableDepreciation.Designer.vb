<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TableDepreciation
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

    Friend WithEvents CategoriesList As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents CategoriesData As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents SousCategList As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents SousCategData As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents PourcentCombo As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents ListePourcent As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents GenererTable As Infragistics.Win.Misc.UltraButton
    Friend WithEvents NbPoints As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents DepreciationGroup As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents TableauDepreciation As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents DataDepreciation As Infragistics.Win.UltraWinDataSource.UltraDataSource

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Numero")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nom")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Ordre", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Icone")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Numero")
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Nom")
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Ordre")
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Icone")
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NumeroSansPrefixe")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Numero")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nom")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Ordre", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook2 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataColumn6 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NumeroSansPrefixe")
        Dim UltraDataColumn7 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Numero")
        Dim UltraDataColumn8 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Nom")
        Dim UltraDataColumn9 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Ordre")
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand4 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Age")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Pourcentage")
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook3 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataColumn10 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Age")
        Dim UltraDataColumn11 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Pourcentage")
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(TableDepreciation))
        Me.PourcentCombo = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.ListePourcent = New Infragistics.Win.UltraWinDataSource.UltraDataSource
        Me.CategoriesList = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.CategoriesData = New Infragistics.Win.UltraWinDataSource.UltraDataSource
        Me.SousCategList = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.SousCategData = New Infragistics.Win.UltraWinDataSource.UltraDataSource
        Me.TableauDepreciation = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.DataDepreciation = New Infragistics.Win.UltraWinDataSource.UltraDataSource
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.DepreciationGroup = New Infragistics.Win.Misc.UltraGroupBox
        Me.GenererTable = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.NbPoints = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.PourcentCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListePourcent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoriesList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoriesData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SousCategList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SousCategData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TableauDepreciation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataDepreciation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.DepreciationGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DepreciationGroup.SuspendLayout()
        CType(Me.NbPoints, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PourcentCombo
        '
        Appearance1.BackColor = System.Drawing.SystemColors.Control
        Appearance1.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.PourcentCombo.ButtonAppearance = Appearance1
        Me.PourcentCombo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.PourcentCombo.DataSource = Me.ListePourcent
        Appearance2.BorderColor = System.Drawing.Color.LightGray
        Me.PourcentCombo.DisplayLayout.Appearance = Appearance2
        Me.PourcentCombo.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.ColHeadersVisible = False
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 132
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1})
        UltraGridBand1.GroupHeadersVisible = False
        Me.PourcentCombo.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.PourcentCombo.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance3.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance3.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.BorderColor = System.Drawing.SystemColors.Window
        Me.PourcentCombo.DisplayLayout.GroupByBox.Appearance = Appearance3
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.PourcentCombo.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance4
        Me.PourcentCombo.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance5.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance5.BackColor2 = System.Drawing.SystemColors.Control
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance5.ForeColor = System.Drawing.SystemColors.GrayText
        Me.PourcentCombo.DisplayLayout.GroupByBox.PromptAppearance = Appearance5
        Me.PourcentCombo.DisplayLayout.MaxColScrollRegions = 1
        Me.PourcentCombo.DisplayLayout.MaxRowScrollRegions = 1
        Appearance6.BackColor = System.Drawing.SystemColors.Window
        Appearance6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PourcentCombo.DisplayLayout.Override.ActiveCellAppearance = Appearance6
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Appearance7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PourcentCombo.DisplayLayout.Override.ActiveRowAppearance = Appearance7
        Me.PourcentCombo.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.PourcentCombo.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance8.BackColor = System.Drawing.SystemColors.Window
        Me.PourcentCombo.DisplayLayout.Override.CardAreaAppearance = Appearance8
        Me.PourcentCombo.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        Me.PourcentCombo.DisplayLayout.Override.CellPadding = 0
        Appearance9.BackColor = System.Drawing.SystemColors.Control
        Appearance9.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance9.BorderColor = System.Drawing.SystemColors.Window
        Me.PourcentCombo.DisplayLayout.Override.GroupByRowAppearance = Appearance9
        Appearance10.BackColor = System.Drawing.SystemColors.Highlight
        Appearance10.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.PourcentCombo.DisplayLayout.Override.HotTrackCellAppearance = Appearance10
        Me.PourcentCombo.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance11.BackColor = System.Drawing.SystemColors.ControlLight
        Me.PourcentCombo.DisplayLayout.Override.TemplateAddRowAppearance = Appearance11
        Me.PourcentCombo.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.PourcentCombo.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.PourcentCombo.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.PourcentCombo.DisplayMember = "Column 0"
        Me.PourcentCombo.DropDownWidth = 134
        Me.PourcentCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PourcentCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PourcentCombo.Location = New System.Drawing.Point(112, 144)
        Me.PourcentCombo.MaxDropDownItems = 13
        Me.PourcentCombo.Name = "PourcentCombo"
        Me.PourcentCombo.Size = New System.Drawing.Size(80, 19)
        Me.PourcentCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.PourcentCombo.TabIndex = 25
        Me.PourcentCombo.Text = "Text"
        Me.PourcentCombo.ValueMember = ""
        Me.PourcentCombo.Visible = False
        '
        'ListePourcent
        '
        Me.ListePourcent.Band.Columns.AddRange(New Object() {UltraDataColumn1})
        Me.ListePourcent.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "0 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "25 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "50 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "75 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "100 %"})})
        '
        'CategoriesList
        '
        Me.CategoriesList.AllowDrop = True
        Me.CategoriesList.DataMember = "Band 0"
        Me.CategoriesList.DataSource = Me.CategoriesData
        Appearance12.BackColor = System.Drawing.SystemColors.Window
        Appearance12.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance12.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.CategoriesList.DisplayLayout.Appearance = Appearance12
        UltraGridBand2.ColHeadersVisible = False
        UltraGridColumn2.Header.VisiblePosition = 0
        UltraGridColumn2.Hidden = True
        UltraGridColumn2.Width = 25
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.Width = 145
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.Hidden = True
        Appearance13.BackColor = System.Drawing.SystemColors.ControlDarkDark
        UltraGridColumn5.CellAppearance = Appearance13
        UltraGridColumn5.Header.VisiblePosition = 1
        UltraGridColumn5.Width = 35
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5})
        Me.CategoriesList.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.CategoriesList.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CategoriesList.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance14.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance14.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance14.BorderColor = System.Drawing.SystemColors.Window
        Me.CategoriesList.DisplayLayout.GroupByBox.Appearance = Appearance14
        Appearance15.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CategoriesList.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance15
        Me.CategoriesList.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance16.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance16.BackColor2 = System.Drawing.SystemColors.Control
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance16.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CategoriesList.DisplayLayout.GroupByBox.PromptAppearance = Appearance16
        Me.CategoriesList.DisplayLayout.MaxColScrollRegions = 1
        Me.CategoriesList.DisplayLayout.MaxRowScrollRegions = 1
        Me.CategoriesList.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.CategoriesList.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.CategoriesList.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.CategoriesList.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.CategoriesList.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.CategoriesList.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.CategoriesList.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.CategoriesList.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.CategoriesList.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance17.BackColor = System.Drawing.SystemColors.Window
        Me.CategoriesList.DisplayLayout.Override.CardAreaAppearance = Appearance17
        Appearance18.TextTrimming = Infragistics.Win.TextTrimming.Word
        Me.CategoriesList.DisplayLayout.Override.CellAppearance = Appearance18
        Me.CategoriesList.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.CategoriesList.DisplayLayout.Override.CellPadding = 0
        Me.CategoriesList.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Me.CategoriesList.DisplayLayout.Override.DefaultRowHeight = 25
        Appearance19.BackColor = System.Drawing.SystemColors.Control
        Appearance19.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance19.BorderColor = System.Drawing.SystemColors.Window
        Me.CategoriesList.DisplayLayout.Override.GroupByRowAppearance = Appearance19
        Appearance20.TextHAlign = Infragistics.Win.HAlign.Left
        Me.CategoriesList.DisplayLayout.Override.HeaderAppearance = Appearance20
        Appearance21.BackColor = System.Drawing.SystemColors.Window
        Me.CategoriesList.DisplayLayout.Override.RowAppearance = Appearance21
        Me.CategoriesList.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.CategoriesList.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.CategoriesList.DisplayLayout.Override.RowSpacingAfter = 0
        Me.CategoriesList.DisplayLayout.Override.RowSpacingBefore = 0
        Me.CategoriesList.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.CategoriesList.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.CategoriesList.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.ExtendedAutoDrag
        Appearance22.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CategoriesList.DisplayLayout.Override.TemplateAddRowAppearance = Appearance22
        Appearance23.BackColor = System.Drawing.SystemColors.Control
        Appearance23.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        ScrollBarLook1.Appearance = Appearance23
        Appearance24.BackColor = System.Drawing.SystemColors.Control
        Appearance24.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        ScrollBarLook1.TrackAppearance = Appearance24
        Me.CategoriesList.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.CategoriesList.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.CategoriesList.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CategoriesList.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CategoriesList.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.CategoriesList.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.CategoriesList.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.CategoriesList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoriesList.Location = New System.Drawing.Point(8, 24)
        Me.CategoriesList.Name = "CategoriesList"
        Me.CategoriesList.Size = New System.Drawing.Size(216, 352)
        Me.CategoriesList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.CategoriesList.TabIndex = 19
        Me.CategoriesList.Text = "CategoriesList"
        Me.CategoriesList.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnUpdate
        '
        'CategoriesData
        '
        UltraDataColumn4.DataType = GetType(Integer)
        UltraDataColumn5.DataType = GetType(System.Drawing.Bitmap)
        Me.CategoriesData.Band.Columns.AddRange(New Object() {UltraDataColumn2, UltraDataColumn3, UltraDataColumn4, UltraDataColumn5})
        Me.CategoriesData.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Numero", "10", "Nom", "Catégorieff 1"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Numero", "11", "Nom", "Catégorieff 2"})})
        '
        'SousCategList
        '
        Me.SousCategList.AllowDrop = True
        Me.SousCategList.DataMember = "Band 0"
        Me.SousCategList.DataSource = Me.SousCategData
        Appearance25.BackColor = System.Drawing.SystemColors.Window
        Appearance25.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.SousCategList.DisplayLayout.Appearance = Appearance25
        UltraGridBand3.ColHeadersVisible = False
        UltraGridColumn6.Header.VisiblePosition = 2
        UltraGridColumn6.Hidden = True
        UltraGridColumn7.Header.VisiblePosition = 0
        UltraGridColumn7.Hidden = True
        UltraGridColumn7.Width = 42
        UltraGridColumn8.Header.VisiblePosition = 1
        UltraGridColumn8.Width = 145
        UltraGridColumn9.Header.VisiblePosition = 3
        UltraGridColumn9.Hidden = True
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9})
        Me.SousCategList.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.SousCategList.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.SousCategList.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance26.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance26.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance26.BorderColor = System.Drawing.SystemColors.Window
        Me.SousCategList.DisplayLayout.GroupByBox.Appearance = Appearance26
        Appearance27.ForeColor = System.Drawing.SystemColors.GrayText
        Me.SousCategList.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance27
        Me.SousCategList.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance28.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance28.BackColor2 = System.Drawing.SystemColors.Control
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance28.ForeColor = System.Drawing.SystemColors.GrayText
        Me.SousCategList.DisplayLayout.GroupByBox.PromptAppearance = Appearance28
        Me.SousCategList.DisplayLayout.MaxColScrollRegions = 1
        Me.SousCategList.DisplayLayout.MaxRowScrollRegions = 1
        Me.SousCategList.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.SousCategList.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.SousCategList.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.SousCategList.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.SousCategList.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.SousCategList.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.SousCategList.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.SousCategList.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.SousCategList.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance29.BackColor = System.Drawing.SystemColors.Window
        Me.SousCategList.DisplayLayout.Override.CardAreaAppearance = Appearance29
        Appearance30.TextTrimming = Infragistics.Win.TextTrimming.Word
        Me.SousCategList.DisplayLayout.Override.CellAppearance = Appearance30
        Me.SousCategList.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.SousCategList.DisplayLayout.Override.CellPadding = 0
        Me.SousCategList.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance31.BackColor = System.Drawing.SystemColors.Control
        Appearance31.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance31.BorderColor = System.Drawing.SystemColors.Window
        Me.SousCategList.DisplayLayout.Override.GroupByRowAppearance = Appearance31
        Appearance32.TextHAlign = Infragistics.Win.HAlign.Left
        Me.SousCategList.DisplayLayout.Override.HeaderAppearance = Appearance32
        Appearance33.BackColor = System.Drawing.SystemColors.Window
        Me.SousCategList.DisplayLayout.Override.RowAppearance = Appearance33
        Me.SousCategList.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.SousCategList.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.SousCategList.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.SousCategList.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.SousCategList.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.ExtendedAutoDrag
        Appearance34.BackColor = System.Drawing.SystemColors.ControlLight
        Me.SousCategList.DisplayLayout.Override.TemplateAddRowAppearance = Appearance34
        Appearance35.BackColor = System.Drawing.SystemColors.Control
        Appearance35.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        ScrollBarLook2.Appearance = Appearance35
        Appearance36.BackColor = System.Drawing.SystemColors.Control
        Appearance36.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        ScrollBarLook2.TrackAppearance = Appearance36
        Me.SousCategList.DisplayLayout.ScrollBarLook = ScrollBarLook2
        Me.SousCategList.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.SousCategList.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.SousCategList.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.SousCategList.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.SousCategList.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.SousCategList.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.SousCategList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SousCategList.Location = New System.Drawing.Point(8, 24)
        Me.SousCategList.Name = "SousCategList"
        Me.SousCategList.Size = New System.Drawing.Size(147, 336)
        Me.SousCategList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.SousCategList.TabIndex = 18
        Me.SousCategList.Text = "CategoriesList"
        '
        'SousCategData
        '
        UltraDataColumn9.DataType = GetType(Integer)
        Me.SousCategData.Band.Columns.AddRange(New Object() {UltraDataColumn6, UltraDataColumn7, UltraDataColumn8, UltraDataColumn9})
        Me.SousCategData.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"NumeroSansPrefixe", "100", "Numero", "10.100", "Nom", "Sous-catégorieff 1"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"NumeroSansPrefixe", "101", "Numero", "10.101", "Nom", "Sous-catégorieff 2"})})
        '
        'TableauDepreciation
        '
        Me.TableauDepreciation.AllowDrop = True
        Me.TableauDepreciation.DataSource = Me.DataDepreciation
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance37.TextHAlign = Infragistics.Win.HAlign.Right
        Me.TableauDepreciation.DisplayLayout.Appearance = Appearance37
        Me.TableauDepreciation.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn10.Header.Caption = "Âge"
        UltraGridColumn10.Header.VisiblePosition = 0
        UltraGridColumn10.Width = 81
        UltraGridColumn11.EditorControl = Me.PourcentCombo
        UltraGridColumn11.Format = ""
        UltraGridColumn11.Header.Caption = "% dépréciation"
        UltraGridColumn11.Header.VisiblePosition = 1
        UltraGridColumn11.Width = 89
        UltraGridBand4.Columns.AddRange(New Object() {UltraGridColumn10, UltraGridColumn11})
        Me.TableauDepreciation.DisplayLayout.BandsSerializer.Add(UltraGridBand4)
        Me.TableauDepreciation.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TableauDepreciation.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance38.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance38.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance38.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauDepreciation.DisplayLayout.GroupByBox.Appearance = Appearance38
        Appearance39.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauDepreciation.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance39
        Me.TableauDepreciation.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance40.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance40.BackColor2 = System.Drawing.SystemColors.Control
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance40.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauDepreciation.DisplayLayout.GroupByBox.PromptAppearance = Appearance40
        Me.TableauDepreciation.DisplayLayout.MaxColScrollRegions = 1
        Me.TableauDepreciation.DisplayLayout.MaxRowScrollRegions = 1
        Me.TableauDepreciation.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.TableauDepreciation.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.TableauDepreciation.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Me.TableauDepreciation.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.TableauDepreciation.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauDepreciation.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauDepreciation.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TableauDepreciation.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance41.BackColor = System.Drawing.Color.Transparent
        Me.TableauDepreciation.DisplayLayout.Override.CardAreaAppearance = Appearance41
        Appearance42.BackColor = System.Drawing.Color.Transparent
        Appearance42.BorderColor = System.Drawing.Color.Silver
        Appearance42.TextTrimming = Infragistics.Win.TextTrimming.Word
        Me.TableauDepreciation.DisplayLayout.Override.CellAppearance = Appearance42
        Me.TableauDepreciation.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        Me.TableauDepreciation.DisplayLayout.Override.CellPadding = 3
        Me.TableauDepreciation.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Me.TableauDepreciation.DisplayLayout.Override.ColumnSizingArea = Infragistics.Win.UltraWinGrid.ColumnSizingArea.HeadersOnly
        Me.TableauDepreciation.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Equals
        Appearance43.BackColor = System.Drawing.SystemColors.Control
        Appearance43.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance43.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance43.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauDepreciation.DisplayLayout.Override.GroupByRowAppearance = Appearance43
        Appearance44.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Appearance44.TextHAlign = Infragistics.Win.HAlign.Right
        Me.TableauDepreciation.DisplayLayout.Override.HeaderAppearance = Appearance44
        Me.TableauDepreciation.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.XPThemed
        Appearance45.BackColor = System.Drawing.Color.Transparent
        Appearance45.BorderColor = System.Drawing.Color.LightGray
        Appearance45.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.TableauDepreciation.DisplayLayout.Override.RowAppearance = Appearance45
        Me.TableauDepreciation.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.None
        Me.TableauDepreciation.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauDepreciation.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.TableauDepreciation.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.TableauDepreciation.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.TableauDepreciation.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Appearance46.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TableauDepreciation.DisplayLayout.Override.TemplateAddRowAppearance = Appearance46
        Me.TableauDepreciation.DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauDepreciation.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance47.BackColor = System.Drawing.SystemColors.Control
        Appearance47.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        ScrollBarLook3.Appearance = Appearance47
        Appearance48.BackColor = System.Drawing.SystemColors.Control
        Appearance48.BackColor2 = System.Drawing.Color.White
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        ScrollBarLook3.TrackAppearance = Appearance48
        Me.TableauDepreciation.DisplayLayout.ScrollBarLook = ScrollBarLook3
        Me.TableauDepreciation.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.TableauDepreciation.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.TableauDepreciation.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.TableauDepreciation.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.TableauDepreciation.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.TableauDepreciation.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauDepreciation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableauDepreciation.Location = New System.Drawing.Point(8, 72)
        Me.TableauDepreciation.Name = "TableauDepreciation"
        Me.TableauDepreciation.Size = New System.Drawing.Size(224, 272)
        Me.TableauDepreciation.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauDepreciation.TabIndex = 20
        Me.TableauDepreciation.Text = "UltraGrid2"
        '
        'DataDepreciation
        '
        UltraDataColumn10.DataType = GetType(Integer)
        Me.DataDepreciation.Band.Columns.AddRange(New Object() {UltraDataColumn10, UltraDataColumn11})
        Me.DataDepreciation.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Age", 0, "Pourcentage", "0 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Age", 5, "Pourcentage", "10 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Age", 10, "Pourcentage", "30 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Age", 15, "Pourcentage", "60 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Age", 20, "Pourcentage", "80 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Age", 25, "Pourcentage", "100 %"})})
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Controls.Add(Me.UltraGroupBox2)
        Me.UltraGroupBox1.Controls.Add(Me.CategoriesList)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(632, 408)
        Me.UltraGroupBox1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGroupBox1.TabIndex = 21
        Me.UltraGroupBox1.Text = "Catégorie"
        Me.UltraGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.Controls.Add(Me.DepreciationGroup)
        Me.UltraGroupBox2.Controls.Add(Me.SousCategList)
        Me.UltraGroupBox2.Location = New System.Drawing.Point(232, 16)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(400, 392)
        Me.UltraGroupBox2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGroupBox2.TabIndex = 21
        Me.UltraGroupBox2.Text = "Sous-Catégorie"
        Me.UltraGroupBox2.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'DepreciationGroup
        '
        Me.DepreciationGroup.Controls.Add(Me.PourcentCombo)
        Me.DepreciationGroup.Controls.Add(Me.GenererTable)
        Me.DepreciationGroup.Controls.Add(Me.UltraLabel8)
        Me.DepreciationGroup.Controls.Add(Me.NbPoints)
        Me.DepreciationGroup.Controls.Add(Me.TableauDepreciation)
        Me.DepreciationGroup.Controls.Add(Me.UltraButton1)
        Me.DepreciationGroup.Location = New System.Drawing.Point(160, 16)
        Me.DepreciationGroup.Name = "DepreciationGroup"
        Me.DepreciationGroup.Size = New System.Drawing.Size(240, 376)
        Me.DepreciationGroup.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.DepreciationGroup.TabIndex = 21
        Me.DepreciationGroup.Text = "Dépréciation de la sous-catégorie selon l'âge"
        Me.DepreciationGroup.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'GenererTable
        '
        Appearance49.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance49.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance49.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.GenererTable.Appearance = Appearance49
        Me.GenererTable.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance50.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance50.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.GenererTable.HotTrackAppearance = Appearance50
        Me.GenererTable.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.GenererTable.Location = New System.Drawing.Point(8, 48)
        Me.GenererTable.Name = "GenererTable"
        Me.GenererTable.Size = New System.Drawing.Size(136, 20)
        Me.GenererTable.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.GenererTable.TabIndex = 23
        Me.GenererTable.Text = "Regénérer la table"
        Me.GenererTable.WrapText = False
        '
        'UltraLabel8
        '
        Me.UltraLabel8.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel8.Location = New System.Drawing.Point(8, 24)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(72, 24)
        Me.UltraLabel8.TabIndex = 21
        Me.UltraLabel8.Text = "Nb de points:"
        '
        'NbPoints
        '
        Appearance51.BackColor = System.Drawing.Color.White
        Appearance51.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance51.BorderColor3DBase = System.Drawing.SystemColors.ControlDark
        Me.NbPoints.Appearance = Appearance51
        Me.NbPoints.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.NbPoints.Location = New System.Drawing.Point(96, 24)
        Me.NbPoints.Name = "NbPoints"
        Me.NbPoints.Size = New System.Drawing.Size(48, 19)
        Me.NbPoints.TabIndex = 22
        Me.NbPoints.Tag = 0
        Me.NbPoints.Text = "5"
        Me.NbPoints.WordWrap = False
        '
        'UltraButton1
        '
        Appearance52.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance52.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance52.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance52.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.UltraButton1.Appearance = Appearance52
        Me.UltraButton1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.UltraButton1.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance53.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance53.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.UltraButton1.HotTrackAppearance = Appearance53
        Me.UltraButton1.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraButton1.Location = New System.Drawing.Point(144, 352)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(88, 20)
        Me.UltraButton1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraButton1.TabIndex = 23
        Me.UltraButton1.Text = "Fermer"
        Me.UltraButton1.WrapText = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'TableDepreciation
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(634, 408)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TableDepreciation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tables de dépréciation"
        CType(Me.PourcentCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListePourcent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoriesList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoriesData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SousCategList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SousCategData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TableauDepreciation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataDepreciation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        CType(Me.DepreciationGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DepreciationGroup.ResumeLayout(False)
        CType(Me.NbPoints, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
