<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CombinerRapports
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Ordre")
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("KeyRapport")
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NomRapport")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Ordre")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("KeyRapport")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NomRapport")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Ordre")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("KeyRapport")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NomRapport")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RTFFilename")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook2 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Ordre")
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("KeyRapport")
        Dim UltraDataColumn6 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NomRapport")
        Dim UltraDataColumn7 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("RTFFilename")
        Me.Generer = New System.Windows.Forms.Button()
        Me.AvailableRapports = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.AvailableRapportsList = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.ChosenRapportsList = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.ChosenRapports = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.ChooseRapport = New System.Windows.Forms.Button()
        Me.UnchooseRapport = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.AvailableRapports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AvailableRapportsList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChosenRapportsList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChosenRapports, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Generer
        '
        Me.Generer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Generer.Location = New System.Drawing.Point(506, 412)
        Me.Generer.Name = "Generer"
        Me.Generer.Size = New System.Drawing.Size(149, 23)
        Me.Generer.TabIndex = 0
        Me.Generer.Text = "Générer le rapport"
        Me.Generer.UseVisualStyleBackColor = True
        '
        'AvailableRapports
        '
        UltraDataColumn1.DataType = GetType(Integer)
        UltraDataColumn1.DefaultValue = 0
        Me.AvailableRapports.Band.Columns.AddRange(New Object() {UltraDataColumn1, UltraDataColumn2, UltraDataColumn3})
        '
        'AvailableRapportsList
        '
        Me.AvailableRapportsList.AllowDrop = True
        Me.AvailableRapportsList.DataMember = "Band 0"
        Me.AvailableRapportsList.DataSource = Me.AvailableRapports
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.AvailableRapportsList.DisplayLayout.Appearance = Appearance1
        Me.AvailableRapportsList.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridBand1.ColHeadersVisible = False
        UltraGridColumn1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn1.Header.VisiblePosition = 2
        UltraGridColumn1.Hidden = True
        UltraGridColumn2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn2.Header.VisiblePosition = 0
        UltraGridColumn2.Hidden = True
        UltraGridColumn3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn3.Header.VisiblePosition = 1
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3})
        Me.AvailableRapportsList.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.AvailableRapportsList.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.AvailableRapportsList.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.BorderColor = System.Drawing.SystemColors.Window
        Me.AvailableRapportsList.DisplayLayout.GroupByBox.Appearance = Appearance2
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.AvailableRapportsList.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance3
        Me.AvailableRapportsList.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.AvailableRapportsList.DisplayLayout.GroupByBox.PromptAppearance = Appearance4
        Me.AvailableRapportsList.DisplayLayout.MaxColScrollRegions = 1
        Me.AvailableRapportsList.DisplayLayout.MaxRowScrollRegions = 1
        Me.AvailableRapportsList.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.AvailableRapportsList.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.AvailableRapportsList.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.AvailableRapportsList.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.AvailableRapportsList.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.AvailableRapportsList.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.AvailableRapportsList.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.AvailableRapportsList.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.AvailableRapportsList.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance5.BackColor = System.Drawing.SystemColors.Window
        Me.AvailableRapportsList.DisplayLayout.Override.CardAreaAppearance = Appearance5
        Appearance6.TextTrimming = Infragistics.Win.TextTrimming.Word
        Me.AvailableRapportsList.DisplayLayout.Override.CellAppearance = Appearance6
        Me.AvailableRapportsList.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.AvailableRapportsList.DisplayLayout.Override.CellPadding = 0
        Me.AvailableRapportsList.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance7.BackColor = System.Drawing.SystemColors.Control
        Appearance7.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.[Element]
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance7.BorderColor = System.Drawing.SystemColors.Window
        Me.AvailableRapportsList.DisplayLayout.Override.GroupByRowAppearance = Appearance7
        Appearance8.TextHAlignAsString = "Left"
        Me.AvailableRapportsList.DisplayLayout.Override.HeaderAppearance = Appearance8
        Appearance9.BackColor = System.Drawing.SystemColors.Window
        Me.AvailableRapportsList.DisplayLayout.Override.RowAppearance = Appearance9
        Me.AvailableRapportsList.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.AvailableRapportsList.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.AvailableRapportsList.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.AvailableRapportsList.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.AvailableRapportsList.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.ExtendedAutoDrag
        Appearance10.BackColor = System.Drawing.SystemColors.ControlLight
        Me.AvailableRapportsList.DisplayLayout.Override.TemplateAddRowAppearance = Appearance10
        Appearance11.BackColor = System.Drawing.SystemColors.Control
        Appearance11.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        ScrollBarLook1.Appearance = Appearance11
        Appearance12.BackColor = System.Drawing.SystemColors.Control
        Appearance12.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        ScrollBarLook1.TrackAppearance = Appearance12
        Me.AvailableRapportsList.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.AvailableRapportsList.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Horizontal
        Me.AvailableRapportsList.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.AvailableRapportsList.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.AvailableRapportsList.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.AvailableRapportsList.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.AvailableRapportsList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AvailableRapportsList.Location = New System.Drawing.Point(13, 47)
        Me.AvailableRapportsList.Name = "AvailableRapportsList"
        Me.AvailableRapportsList.Size = New System.Drawing.Size(261, 328)
        Me.AvailableRapportsList.TabIndex = 18
        Me.AvailableRapportsList.Text = "CategoriesList"
        Me.AvailableRapportsList.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.AvailableRapportsList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ChosenRapportsList
        '
        Me.ChosenRapportsList.AllowDrop = True
        Me.ChosenRapportsList.DataMember = "Band 0"
        Me.ChosenRapportsList.DataSource = Me.ChosenRapports
        Appearance13.BackColor = System.Drawing.SystemColors.Window
        Appearance13.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.ChosenRapportsList.DisplayLayout.Appearance = Appearance13
        Me.ChosenRapportsList.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridBand2.ColHeadersVisible = False
        UltraGridColumn4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn4.Header.VisiblePosition = 2
        UltraGridColumn4.Hidden = True
        UltraGridColumn5.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn5.Header.VisiblePosition = 0
        UltraGridColumn5.Hidden = True
        UltraGridColumn6.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn6.Header.VisiblePosition = 1
        UltraGridColumn6.Width = 230
        UltraGridColumn7.Header.VisiblePosition = 3
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7})
        Me.ChosenRapportsList.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.ChosenRapportsList.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.ChosenRapportsList.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance14.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance14.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance14.BorderColor = System.Drawing.SystemColors.Window
        Me.ChosenRapportsList.DisplayLayout.GroupByBox.Appearance = Appearance14
        Appearance15.ForeColor = System.Drawing.SystemColors.GrayText
        Me.ChosenRapportsList.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance15
        Me.ChosenRapportsList.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance16.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance16.BackColor2 = System.Drawing.SystemColors.Control
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance16.ForeColor = System.Drawing.SystemColors.GrayText
        Me.ChosenRapportsList.DisplayLayout.GroupByBox.PromptAppearance = Appearance16
        Me.ChosenRapportsList.DisplayLayout.MaxColScrollRegions = 1
        Me.ChosenRapportsList.DisplayLayout.MaxRowScrollRegions = 1
        Me.ChosenRapportsList.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.ChosenRapportsList.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.ChosenRapportsList.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.ChosenRapportsList.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.ChosenRapportsList.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.ChosenRapportsList.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.ChosenRapportsList.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.ChosenRapportsList.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.ChosenRapportsList.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance17.BackColor = System.Drawing.SystemColors.Window
        Me.ChosenRapportsList.DisplayLayout.Override.CardAreaAppearance = Appearance17
        Appearance18.TextTrimming = Infragistics.Win.TextTrimming.Word
        Me.ChosenRapportsList.DisplayLayout.Override.CellAppearance = Appearance18
        Me.ChosenRapportsList.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.ChosenRapportsList.DisplayLayout.Override.CellPadding = 0
        Me.ChosenRapportsList.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance19.BackColor = System.Drawing.SystemColors.Control
        Appearance19.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.[Element]
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance19.BorderColor = System.Drawing.SystemColors.Window
        Me.ChosenRapportsList.DisplayLayout.Override.GroupByRowAppearance = Appearance19
        Appearance20.TextHAlignAsString = "Left"
        Me.ChosenRapportsList.DisplayLayout.Override.HeaderAppearance = Appearance20
        Appearance21.BackColor = System.Drawing.SystemColors.Window
        Me.ChosenRapportsList.DisplayLayout.Override.RowAppearance = Appearance21
        Me.ChosenRapportsList.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.ChosenRapportsList.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.ChosenRapportsList.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.ChosenRapportsList.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.ChosenRapportsList.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.ExtendedAutoDrag
        Appearance22.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ChosenRapportsList.DisplayLayout.Override.TemplateAddRowAppearance = Appearance22
        Appearance23.BackColor = System.Drawing.SystemColors.Control
        Appearance23.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        ScrollBarLook2.Appearance = Appearance23
        Appearance24.BackColor = System.Drawing.SystemColors.Control
        Appearance24.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        ScrollBarLook2.TrackAppearance = Appearance24
        Me.ChosenRapportsList.DisplayLayout.ScrollBarLook = ScrollBarLook2
        Me.ChosenRapportsList.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Horizontal
        Me.ChosenRapportsList.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.ChosenRapportsList.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ChosenRapportsList.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.ChosenRapportsList.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.ChosenRapportsList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChosenRapportsList.Location = New System.Drawing.Point(450, 47)
        Me.ChosenRapportsList.Name = "ChosenRapportsList"
        Me.ChosenRapportsList.Size = New System.Drawing.Size(205, 328)
        Me.ChosenRapportsList.TabIndex = 19
        Me.ChosenRapportsList.Text = "CategoriesList"
        Me.ChosenRapportsList.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.ChosenRapportsList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ChosenRapports
        '
        UltraDataColumn4.DataType = GetType(Integer)
        UltraDataColumn4.DefaultValue = 0
        Me.ChosenRapports.Band.Columns.AddRange(New Object() {UltraDataColumn4, UltraDataColumn5, UltraDataColumn6, UltraDataColumn7})
        '
        'ChooseRapport
        '
        Me.ChooseRapport.Location = New System.Drawing.Point(326, 143)
        Me.ChooseRapport.Name = "ChooseRapport"
        Me.ChooseRapport.Size = New System.Drawing.Size(75, 23)
        Me.ChooseRapport.TabIndex = 20
        Me.ChooseRapport.Text = ">>"
        Me.ChooseRapport.UseVisualStyleBackColor = True
        '
        'UnchooseRapport
        '
        Me.UnchooseRapport.Location = New System.Drawing.Point(326, 234)
        Me.UnchooseRapport.Name = "UnchooseRapport"
        Me.UnchooseRapport.Size = New System.Drawing.Size(75, 23)
        Me.UnchooseRapport.TabIndex = 21
        Me.UnchooseRapport.Text = "<<"
        Me.UnchooseRapport.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(391, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 33)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Première page:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(391, 342)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 33)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Dernière page:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(133, 13)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Rapports disponibles :"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(447, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(113, 21)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Rapports choisis :"
        '
        'CombinerRapports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(667, 447)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.UnchooseRapport)
        Me.Controls.Add(Me.ChooseRapport)
        Me.Controls.Add(Me.ChosenRapportsList)
        Me.Controls.Add(Me.AvailableRapportsList)
        Me.Controls.Add(Me.Generer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CombinerRapports"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Combiner plusieurs rapports"
        CType(Me.AvailableRapports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AvailableRapportsList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChosenRapportsList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChosenRapports, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Generer As System.Windows.Forms.Button
    Friend WithEvents AvailableRapports As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Public WithEvents AvailableRapportsList As Infragistics.Win.UltraWinGrid.UltraGrid
    Public WithEvents ChosenRapportsList As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents ChooseRapport As System.Windows.Forms.Button
    Friend WithEvents UnchooseRapport As System.Windows.Forms.Button
    Friend WithEvents ChosenRapports As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label

End Class
