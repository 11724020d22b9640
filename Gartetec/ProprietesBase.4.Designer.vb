Partial Public Class ProprietesBase
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem9 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem10 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem11 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem12 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem13 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem14 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem15 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem16 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem17 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem18 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem19 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem20 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProprietesBase))
        '
        'FormuleUnites
        '
        Me.FormuleUnites.DataSource = Me.Unites
        Appearance1.BorderColor = System.Drawing.Color.LightGray
        Me.FormuleUnites.DisplayLayout.Appearance = Appearance1
        Me.FormuleUnites.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.ColHeadersVisible = False
        UltraGridColumn1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn1.Header.Enabled = False
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 97
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1})
        Me.FormuleUnites.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.FormuleUnites.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.BorderColor = System.Drawing.SystemColors.Window
        Me.FormuleUnites.DisplayLayout.GroupByBox.Appearance = Appearance2
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.FormuleUnites.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance3
        Me.FormuleUnites.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.FormuleUnites.DisplayLayout.GroupByBox.PromptAppearance = Appearance4
        Me.FormuleUnites.DisplayLayout.MaxColScrollRegions = 1
        Me.FormuleUnites.DisplayLayout.MaxRowScrollRegions = 1
        Appearance5.BackColor = System.Drawing.SystemColors.Window
        Appearance5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormuleUnites.DisplayLayout.Override.ActiveCellAppearance = Appearance5
        Appearance6.BackColor = System.Drawing.SystemColors.Window
        Appearance6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormuleUnites.DisplayLayout.Override.ActiveRowAppearance = Appearance6
        Me.FormuleUnites.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.FormuleUnites.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Me.FormuleUnites.DisplayLayout.Override.CardAreaAppearance = Appearance7
        Me.FormuleUnites.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        Me.FormuleUnites.DisplayLayout.Override.CellPadding = 0
        Appearance8.BackColor = System.Drawing.SystemColors.Control
        Appearance8.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance8.BorderColor = System.Drawing.SystemColors.Window
        Me.FormuleUnites.DisplayLayout.Override.GroupByRowAppearance = Appearance8
        Appearance9.BackColor = System.Drawing.SystemColors.Highlight
        Appearance9.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.FormuleUnites.DisplayLayout.Override.HotTrackCellAppearance = Appearance9
        Me.FormuleUnites.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance10.BackColor = System.Drawing.SystemColors.ControlLight
        Me.FormuleUnites.DisplayLayout.Override.TemplateAddRowAppearance = Appearance10
        Me.FormuleUnites.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.FormuleUnites.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.FormuleUnites.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.FormuleUnites.DisplayMember = "Column 0"
        Me.FormuleUnites.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormuleUnites.Location = New System.Drawing.Point(525, 14)
        Me.FormuleUnites.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.FormuleUnites.MaxDropDownItems = 55
        Me.FormuleUnites.Name = "FormuleUnites"
        Me.FormuleUnites.Size = New System.Drawing.Size(99, 25)
        Me.FormuleUnites.TabIndex = 16
        Me.FormuleUnites.Text = "Text"
        Me.FormuleUnites.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.FormuleUnites.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.FormuleUnites.ValueMember = "Column 0"
        '
        'UltraLabel12
        '
        Me.UltraLabel12.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel12.Location = New System.Drawing.Point(371, 16)
        Me.UltraLabel12.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(23, 22)
        Me.UltraLabel12.TabIndex = 0
        Me.UltraLabel12.Text = "="
        '
        'UltraLabel13
        '
        Me.UltraLabel13.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel13.Location = New System.Drawing.Point(629, 15)
        Me.UltraLabel13.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(139, 18)
        Me.UltraLabel13.TabIndex = 0
        Me.UltraLabel13.Text = "Nom du lieu:"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.PourcentMursText)
        Me.Panel2.Controls.Add(Me.PourcentPlafondText)
        Me.Panel2.Controls.Add(Me.PourcentPlancherText)
        Me.Panel2.Controls.Add(Me.PourcentPerimetreText)
        Me.Panel2.Controls.Add(Me.CheckPlafond)
        Me.Panel2.Controls.Add(Me.CheckPlancher)
        Me.Panel2.Controls.Add(Me.CheckAutre)
        Me.Panel2.Controls.Add(Me.CheckMurs)
        Me.Panel2.Controls.Add(Me.ComboAutreLieu)
        Me.Panel2.Controls.Add(Me.CheckPerimetre)
        Me.Panel2.Controls.Add(Me.BoutonNormalExpert)
        Me.Panel2.Controls.Add(Me.LieuGraphique)
        Me.Panel2.Location = New System.Drawing.Point(111, 37)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(977, 50)
        Me.Panel2.TabIndex = 23
        '
        'PourcentMursText
        '
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(182, Byte), Integer))
        Appearance11.BackColorDisabled = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(182, Byte), Integer))
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.PourcentMursText.Appearance = Appearance11
        Me.PourcentMursText.AutoSize = False
        Me.PourcentMursText.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(182, Byte), Integer))
        Appearance12.BackColor = System.Drawing.SystemColors.Control
        Appearance12.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance12.BorderColor = System.Drawing.SystemColors.Control
        Me.PourcentMursText.ButtonAppearance = Appearance12
        Me.PourcentMursText.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnFocus
        Me.PourcentMursText.Enabled = False
        ValueListItem1.DataValue = New Decimal(New Integer() {25, 0, 0, 131072})
        ValueListItem1.DisplayText = "25 %"
        ValueListItem2.DataValue = New Decimal(New Integer() {50, 0, 0, 131072})
        ValueListItem2.DisplayText = "50 %"
        ValueListItem3.DataValue = New Decimal(New Integer() {75, 0, 0, 131072})
        ValueListItem3.DisplayText = "75 %"
        ValueListItem4.DataValue = New Decimal(New Integer() {1, 0, 0, 0})
        ValueListItem4.DisplayText = "100 %"
        ValueListItem5.DataValue = New Decimal(New Integer() {2, 0, 0, 0})
        ValueListItem5.DisplayText = "200 %"
        Me.PourcentMursText.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3, ValueListItem4, ValueListItem5})
        Me.PourcentMursText.Location = New System.Drawing.Point(488, 17)
        Me.PourcentMursText.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PourcentMursText.Name = "PourcentMursText"
        Me.PourcentMursText.Size = New System.Drawing.Size(61, 18)
        Me.PourcentMursText.TabIndex = 22
        Me.PourcentMursText.Tag = "1"
        Me.PourcentMursText.Text = "100 %"
        Me.PourcentMursText.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PourcentMursText.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PourcentPlafondText
        '
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(191, Byte), Integer))
        Appearance13.BackColorDisabled = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(191, Byte), Integer))
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.PourcentPlafondText.Appearance = Appearance13
        Me.PourcentPlafondText.AutoSize = False
        Me.PourcentPlafondText.BackColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(191, Byte), Integer))
        Appearance14.BackColor = System.Drawing.SystemColors.Control
        Appearance14.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance14.BorderColor = System.Drawing.SystemColors.Control
        Me.PourcentPlafondText.ButtonAppearance = Appearance14
        Me.PourcentPlafondText.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnFocus
        Me.PourcentPlafondText.Enabled = False
        ValueListItem6.DataValue = New Decimal(New Integer() {25, 0, 0, 131072})
        ValueListItem6.DisplayText = "25 %"
        ValueListItem7.DataValue = New Decimal(New Integer() {50, 0, 0, 131072})
        ValueListItem7.DisplayText = "50 %"
        ValueListItem8.DataValue = New Decimal(New Integer() {75, 0, 0, 131072})
        ValueListItem8.DisplayText = "75 %"
        ValueListItem9.DataValue = New Decimal(New Integer() {1, 0, 0, 0})
        ValueListItem9.DisplayText = "100 %"
        ValueListItem10.DataValue = New Decimal(New Integer() {2, 0, 0, 0})
        ValueListItem10.DisplayText = "200 %"
        Me.PourcentPlafondText.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem6, ValueListItem7, ValueListItem8, ValueListItem9, ValueListItem10})
        Me.PourcentPlafondText.Location = New System.Drawing.Point(352, 17)
        Me.PourcentPlafondText.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PourcentPlafondText.Name = "PourcentPlafondText"
        Me.PourcentPlafondText.Size = New System.Drawing.Size(61, 18)
        Me.PourcentPlafondText.TabIndex = 22
        Me.PourcentPlafondText.Tag = "1"
        Me.PourcentPlafondText.Text = "100 %"
        Me.PourcentPlafondText.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PourcentPlafondText.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PourcentPlancherText
        '
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(197, Byte), Integer))
        Appearance15.BackColorDisabled = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(197, Byte), Integer))
        Appearance15.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.PourcentPlancherText.Appearance = Appearance15
        Me.PourcentPlancherText.AutoSize = False
        Me.PourcentPlancherText.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(197, Byte), Integer))
        Appearance16.BackColor = System.Drawing.SystemColors.Control
        Appearance16.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance16.BorderColor = System.Drawing.SystemColors.Control
        Me.PourcentPlancherText.ButtonAppearance = Appearance16
        Me.PourcentPlancherText.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnFocus
        Me.PourcentPlancherText.Enabled = False
        ValueListItem11.DataValue = New Decimal(New Integer() {25, 0, 0, 131072})
        ValueListItem11.DisplayText = "25 %"
        ValueListItem12.DataValue = New Decimal(New Integer() {50, 0, 0, 131072})
        ValueListItem12.DisplayText = "50 %"
        ValueListItem13.DataValue = New Decimal(New Integer() {75, 0, 0, 131072})
        ValueListItem13.DisplayText = "75 %"
        ValueListItem14.DataValue = New Decimal(New Integer() {1, 0, 0, 0})
        ValueListItem14.DisplayText = "100 %"
        ValueListItem15.DataValue = New Decimal(New Integer() {2, 0, 0, 0})
        ValueListItem15.DisplayText = "200 %"
        Me.PourcentPlancherText.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem11, ValueListItem12, ValueListItem13, ValueListItem14, ValueListItem15})
        Me.PourcentPlancherText.Location = New System.Drawing.Point(195, 17)
        Me.PourcentPlancherText.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PourcentPlancherText.Name = "PourcentPlancherText"
        Me.PourcentPlancherText.Size = New System.Drawing.Size(61, 18)
        Me.PourcentPlancherText.TabIndex = 22
        Me.PourcentPlancherText.Tag = "1"
        Me.PourcentPlancherText.Text = "100 %"
        Me.PourcentPlancherText.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PourcentPlancherText.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PourcentPerimetreText
        '
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(175, Byte), Integer))
        Appearance17.BackColorDisabled = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(175, Byte), Integer))
        Appearance17.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.PourcentPerimetreText.Appearance = Appearance17
        Me.PourcentPerimetreText.AutoSize = False
        Me.PourcentPerimetreText.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(175, Byte), Integer))
        Appearance18.BackColor = System.Drawing.SystemColors.Control
        Appearance18.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance18.BorderColor = System.Drawing.SystemColors.Control
        Me.PourcentPerimetreText.ButtonAppearance = Appearance18
        Me.PourcentPerimetreText.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnFocus
        Me.PourcentPerimetreText.Enabled = False
        ValueListItem16.DataValue = New Decimal(New Integer() {25, 0, 0, 131072})
        ValueListItem16.DisplayText = "25 %"
        ValueListItem17.DataValue = New Decimal(New Integer() {50, 0, 0, 131072})
        ValueListItem17.DisplayText = "50 %"
        ValueListItem18.DataValue = New Decimal(New Integer() {75, 0, 0, 131072})
        ValueListItem18.DisplayText = "75 %"
        ValueListItem19.DataValue = New Decimal(New Integer() {1, 0, 0, 0})
        ValueListItem19.DisplayText = "100 %"
        ValueListItem20.DataValue = New Decimal(New Integer() {2, 0, 0, 0})
        ValueListItem20.DisplayText = "200 %"
        Me.PourcentPerimetreText.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem16, ValueListItem17, ValueListItem18, ValueListItem19, ValueListItem20})
        Me.PourcentPerimetreText.Location = New System.Drawing.Point(659, 17)
        Me.PourcentPerimetreText.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PourcentPerimetreText.Name = "PourcentPerimetreText"
        Me.PourcentPerimetreText.Size = New System.Drawing.Size(61, 18)
        Me.PourcentPerimetreText.TabIndex = 22
        Me.PourcentPerimetreText.Tag = "1"
        Me.PourcentPerimetreText.Text = "100 %"
        Me.PourcentPerimetreText.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PourcentPerimetreText.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CheckPlafond
        '
        Me.CheckPlafond.BackColor = System.Drawing.Color.Transparent
        Me.CheckPlafond.BackColorInternal = System.Drawing.Color.Transparent
        Me.CheckPlafond.Location = New System.Drawing.Point(272, 14)
        Me.CheckPlafond.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CheckPlafond.Name = "CheckPlafond"
        Me.CheckPlafond.Size = New System.Drawing.Size(87, 26)
        Me.CheckPlafond.TabIndex = 6
        Me.CheckPlafond.Text = "Plafond"
        '
        'CheckPlancher
        '
        Me.CheckPlancher.BackColor = System.Drawing.Color.Transparent
        Me.CheckPlancher.BackColorInternal = System.Drawing.Color.Transparent
        Me.CheckPlancher.Location = New System.Drawing.Point(107, 14)
        Me.CheckPlancher.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CheckPlancher.Name = "CheckPlancher"
        Me.CheckPlancher.Size = New System.Drawing.Size(99, 26)
        Me.CheckPlancher.TabIndex = 4
        Me.CheckPlancher.Text = "Plancher"
        '
        'CheckAutre
        '
        Me.CheckAutre.BackColor = System.Drawing.Color.Transparent
        Me.CheckAutre.BackColorInternal = System.Drawing.Color.Transparent
        Me.CheckAutre.Location = New System.Drawing.Point(755, 14)
        Me.CheckAutre.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CheckAutre.Name = "CheckAutre"
        Me.CheckAutre.Size = New System.Drawing.Size(77, 26)
        Me.CheckAutre.TabIndex = 10
        Me.CheckAutre.Text = "Autre:"
        '
        'CheckMurs
        '
        Me.CheckMurs.BackColor = System.Drawing.Color.Transparent
        Me.CheckMurs.BackColorInternal = System.Drawing.Color.Transparent
        Me.CheckMurs.Location = New System.Drawing.Point(425, 14)
        Me.CheckMurs.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CheckMurs.Name = "CheckMurs"
        Me.CheckMurs.Size = New System.Drawing.Size(77, 26)
        Me.CheckMurs.TabIndex = 8
        Me.CheckMurs.Text = "Murs"
        '
        'ComboAutreLieu
        '
        Appearance19.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.ComboAutreLieu.Appearance = Appearance19
        Me.ComboAutreLieu.AutoSize = False
        Appearance20.BackColor = System.Drawing.SystemColors.Control
        Appearance20.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance20.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.ComboAutreLieu.ButtonAppearance = Appearance20
        Me.ComboAutreLieu.CalcManager = Me.UltraCalcManager1
        Me.ComboAutreLieu.DataSource = Me.DataAutresLieux
        Appearance21.BorderColor = System.Drawing.Color.LightGray
        Me.ComboAutreLieu.DisplayLayout.Appearance = Appearance21
        Me.ComboAutreLieu.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand2.ColHeadersVisible = False
        UltraGridColumn2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn2.Header.VisiblePosition = 0
        UltraGridColumn2.Width = 129
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn2})
        UltraGridBand2.GroupHeadersVisible = False
        Me.ComboAutreLieu.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.ComboAutreLieu.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance22.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance22.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance22.BorderColor = System.Drawing.SystemColors.Window
        Me.ComboAutreLieu.DisplayLayout.GroupByBox.Appearance = Appearance22
        Appearance23.ForeColor = System.Drawing.SystemColors.GrayText
        Me.ComboAutreLieu.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance23
        Me.ComboAutreLieu.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance24.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance24.BackColor2 = System.Drawing.SystemColors.Control
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance24.ForeColor = System.Drawing.SystemColors.GrayText
        Me.ComboAutreLieu.DisplayLayout.GroupByBox.PromptAppearance = Appearance24
        Me.ComboAutreLieu.DisplayLayout.MaxColScrollRegions = 1
        Me.ComboAutreLieu.DisplayLayout.MaxRowScrollRegions = 1
        Appearance25.BackColor = System.Drawing.SystemColors.Window
        Appearance25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ComboAutreLieu.DisplayLayout.Override.ActiveCellAppearance = Appearance25
        Appearance26.BackColor = System.Drawing.SystemColors.Window
        Appearance26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboAutreLieu.DisplayLayout.Override.ActiveRowAppearance = Appearance26
        Me.ComboAutreLieu.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.ComboAutreLieu.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance27.BackColor = System.Drawing.SystemColors.Window
        Me.ComboAutreLieu.DisplayLayout.Override.CardAreaAppearance = Appearance27
        Me.ComboAutreLieu.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        Me.ComboAutreLieu.DisplayLayout.Override.CellPadding = 0
        Appearance28.BackColor = System.Drawing.SystemColors.Control
        Appearance28.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance28.BorderColor = System.Drawing.SystemColors.Window
        Me.ComboAutreLieu.DisplayLayout.Override.GroupByRowAppearance = Appearance28
        Appearance29.BackColor = System.Drawing.SystemColors.Highlight
        Appearance29.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.ComboAutreLieu.DisplayLayout.Override.HotTrackCellAppearance = Appearance29
        Me.ComboAutreLieu.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance30.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ComboAutreLieu.DisplayLayout.Override.TemplateAddRowAppearance = Appearance30
        Me.ComboAutreLieu.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.ComboAutreLieu.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ComboAutreLieu.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ComboAutreLieu.Enabled = False
        Me.ComboAutreLieu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboAutreLieu.Location = New System.Drawing.Point(831, 11)
        Me.ComboAutreLieu.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ComboAutreLieu.MaxDropDownItems = 55
        Me.ComboAutreLieu.Name = "ComboAutreLieu"
        Me.ComboAutreLieu.Size = New System.Drawing.Size(131, 25)
        Me.ComboAutreLieu.TabIndex = 12
        Me.ComboAutreLieu.Text = "Text"
        Me.ComboAutreLieu.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.ComboAutreLieu.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.ComboAutreLieu.ValueMember = "Column 0"
        '
        'DataAutresLieux
        '
        Me.DataAutresLieux.Band.Columns.AddRange(New Object() {UltraDataColumn1})
        Me.DataAutresLieux.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Balcon"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Façade"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Toit"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Côté gauche"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Côté droit"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Côté arrière"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Côté avant"})})
        '
        'CheckPerimetre
        '
        Me.CheckPerimetre.BackColor = System.Drawing.Color.Transparent
        Me.CheckPerimetre.BackColorInternal = System.Drawing.Color.Transparent
        Me.CheckPerimetre.Location = New System.Drawing.Point(568, 14)
        Me.CheckPerimetre.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CheckPerimetre.Name = "CheckPerimetre"
        Me.CheckPerimetre.Size = New System.Drawing.Size(99, 26)
        Me.CheckPerimetre.TabIndex = 10
        Me.CheckPerimetre.Text = "Périmètre"
        '
        'BoutonNormalExpert
        '
        Me.BoutonNormalExpert.AcceptsFocus = False
        Appearance31.BackColor = System.Drawing.Color.Transparent
        Appearance31.BackColor2 = System.Drawing.Color.Transparent
        Appearance31.Image = 6
        Appearance31.TextVAlignAsString = "Middle"
        Me.BoutonNormalExpert.Appearance = Appearance31
        Me.BoutonNormalExpert.BackColorInternal = System.Drawing.Color.Transparent
        Me.BoutonNormalExpert.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
        Me.BoutonNormalExpert.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.BoutonNormalExpert.HotTrackAppearance = Appearance32
        Me.BoutonNormalExpert.Location = New System.Drawing.Point(8, 0)
        Me.BoutonNormalExpert.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BoutonNormalExpert.Name = "BoutonNormalExpert"
        Me.BoutonNormalExpert.Padding = New System.Drawing.Size(1, 0)
        Me.BoutonNormalExpert.Size = New System.Drawing.Size(88, 42)
        Me.BoutonNormalExpert.TabIndex = 3
        Me.BoutonNormalExpert.Text = ">> Normal"
        Me.BoutonNormalExpert.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.BoutonNormalExpert.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.BoutonNormalExpert.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.BoutonNormalExpert.Visible = False
        '
        'LieuGraphique
        '
        Me.LieuGraphique.AcceptsFocus = False
        Appearance33.BackColor = System.Drawing.Color.Transparent
        Appearance33.BackColor2 = System.Drawing.Color.Transparent
        Appearance33.Image = 6
        Appearance33.TextVAlignAsString = "Middle"
        Me.LieuGraphique.Appearance = Appearance33
        Me.LieuGraphique.BackColorInternal = System.Drawing.Color.Transparent
        Me.LieuGraphique.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
        Appearance34.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.LieuGraphique.HotTrackAppearance = Appearance34
        Me.LieuGraphique.ImageList = Me.ImageList1
        Me.LieuGraphique.Location = New System.Drawing.Point(8, 10)
        Me.LieuGraphique.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LieuGraphique.Name = "LieuGraphique"
        Me.LieuGraphique.Padding = New System.Drawing.Size(1, 0)
        Me.LieuGraphique.Size = New System.Drawing.Size(88, 32)
        Me.LieuGraphique.TabIndex = 3
        Me.LieuGraphique.Text = "Graph."
        Me.LieuGraphique.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.LieuGraphique.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.LieuGraphique.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.ImageList1.Images.SetKeyName(7, "")
        Me.ImageList1.Images.SetKeyName(8, "")
        Me.ImageList1.Images.SetKeyName(9, "")
        '
        'TempsUnites
        '
        Appearance35.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.TempsUnites.Appearance = Appearance35
        Me.TempsUnites.AutoSize = False
        Appearance36.BackColor = System.Drawing.SystemColors.Control
        Appearance36.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance36.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.TempsUnites.ButtonAppearance = Appearance36
        Me.TempsUnites.CalcManager = Me.UltraCalcManager1
        Me.TempsUnites.DataSource = Me.Unites
        Appearance37.BorderColor = System.Drawing.Color.LightGray
        Me.TempsUnites.DisplayLayout.Appearance = Appearance37
        Me.TempsUnites.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand3.ColHeadersVisible = False
        UltraGridColumn3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn3.Header.VisiblePosition = 0
        UltraGridColumn3.Width = 86
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn3})
        Me.TempsUnites.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.TempsUnites.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance38.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance38.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance38.BorderColor = System.Drawing.SystemColors.Window
        Me.TempsUnites.DisplayLayout.GroupByBox.Appearance = Appearance38
        Appearance39.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TempsUnites.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance39
        Me.TempsUnites.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance40.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance40.BackColor2 = System.Drawing.SystemColors.Control
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance40.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TempsUnites.DisplayLayout.GroupByBox.PromptAppearance = Appearance40
        Me.TempsUnites.DisplayLayout.MaxColScrollRegions = 1
        Me.TempsUnites.DisplayLayout.MaxRowScrollRegions = 1
        Appearance41.BackColor = System.Drawing.SystemColors.Window
        Appearance41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TempsUnites.DisplayLayout.Override.ActiveCellAppearance = Appearance41
        Appearance42.BackColor = System.Drawing.SystemColors.Window
        Appearance42.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TempsUnites.DisplayLayout.Override.ActiveRowAppearance = Appearance42
        Me.TempsUnites.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.TempsUnites.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance43.BackColor = System.Drawing.SystemColors.Window
        Me.TempsUnites.DisplayLayout.Override.CardAreaAppearance = Appearance43
        Me.TempsUnites.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        Me.TempsUnites.DisplayLayout.Override.CellPadding = 0
        Appearance44.BackColor = System.Drawing.SystemColors.Control
        Appearance44.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance44.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance44.BorderColor = System.Drawing.SystemColors.Window
        Me.TempsUnites.DisplayLayout.Override.GroupByRowAppearance = Appearance44
        Appearance45.BackColor = System.Drawing.SystemColors.Highlight
        Appearance45.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TempsUnites.DisplayLayout.Override.HotTrackCellAppearance = Appearance45
        Me.TempsUnites.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance46.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TempsUnites.DisplayLayout.Override.TemplateAddRowAppearance = Appearance46
        Me.TempsUnites.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.TempsUnites.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.TempsUnites.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.TempsUnites.DisplayMember = "Column 0"
        Me.TempsUnites.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TempsUnites.Location = New System.Drawing.Point(213, 127)
        Me.TempsUnites.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TempsUnites.MaxDropDownItems = 55
        Me.TempsUnites.Name = "TempsUnites"
        Me.TempsUnites.Size = New System.Drawing.Size(88, 25)
        Me.TempsUnites.TabIndex = 16
        Me.TempsUnites.Text = "Text"
        Me.TempsUnites.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TempsUnites.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.TempsUnites.ValueMember = "Column 0"
        '
        'nomItemText
        '
        Appearance47.BackColor = System.Drawing.Color.White
        Appearance47.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance47.BorderColor3DBase = System.Drawing.SystemColors.ControlDark
        Me.nomItemText.Appearance = Appearance47
        Me.nomItemText.AutoSize = False
        Me.nomItemText.BackColor = System.Drawing.Color.White
        Me.nomItemText.Location = New System.Drawing.Point(427, 10)
        Me.nomItemText.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.nomItemText.Name = "nomItemText"
        Me.nomItemText.Size = New System.Drawing.Size(267, 25)
        Me.nomItemText.TabIndex = 1
        Me.nomItemText.Text = "Placoplâtre 1½"" rég."
        Me.nomItemText.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.nomItemText.WordWrap = False
        '
        'UltraLabel1
        '
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(11, 14)
        Me.UltraLabel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(109, 30)
        Me.UltraLabel1.TabIndex = 15
        Me.UltraLabel1.Text = "Type d'activité:"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Location = New System.Drawing.Point(329, 14)
        Me.UltraLabel2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(121, 21)
        Me.UltraLabel2.TabIndex = 0
        Me.UltraLabel2.Text = "Nom de l'item:"
        '
        'UltraLabel3
        '
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Location = New System.Drawing.Point(11, 53)
        Me.UltraLabel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(55, 31)
        Me.UltraLabel3.TabIndex = 0
        Me.UltraLabel3.Text = "Lieu:"
        '
        'TableauCouts
        '
        Me.TableauCouts.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TableauCouts.CalcManager = Me.UltraCalcManager1
        Me.TableauCouts.DataMember = "Band 0"
        Me.TableauCouts.DataSource = Me.DataCouts
        Appearance48.BackColor = System.Drawing.Color.White
        Appearance48.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.TableauCouts.DisplayLayout.Appearance = Appearance48
        Me.TableauCouts.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
    End Sub

End Class
