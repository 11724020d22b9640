<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Depreciation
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

    Friend WithEvents ListeSCateg As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Accept As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Ages As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents FournitQte As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents MontrerTable As Infragistics.Win.Misc.UltraButton
    Friend WithEvents PourcentCombo As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents ListePourcent As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents TableauDepreciation As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents GenererBouton As Infragistics.Win.Misc.UltraButton
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Categ", -1)
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NomCateg")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CoutSansDepr")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CoutAvecDepr")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SousCateg")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand4 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("SousCateg", 0)
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NomSCateg")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CoutEstime")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Pourcentage")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Depreciation")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ValeurActuelle")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataBand1 As Infragistics.Win.UltraWinDataSource.UltraDataBand = New Infragistics.Win.UltraWinDataSource.UltraDataBand("SousCateg")
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NomSCateg")
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("CoutEstime")
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Pourcentage")
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Depreciation")
        Dim UltraDataColumn6 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("ValeurActuelle")
        Dim UltraDataColumn7 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NomCateg")
        Dim UltraDataColumn8 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("CoutSansDepr")
        Dim UltraDataColumn9 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("CoutAvecDepr")
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance388 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.PourcentCombo = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.ListePourcent = New Infragistics.Win.UltraWinDataSource.UltraDataSource
        Me.TableauDepreciation = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.ListeSCateg = New Infragistics.Win.UltraWinDataSource.UltraDataSource
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.Accept = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton2 = New Infragistics.Win.Misc.UltraButton
        Me.Ages = New Infragistics.Win.UltraWinDataSource.UltraDataSource
        Me.FournitQte = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.GenererBouton = New Infragistics.Win.Misc.UltraButton
        Me.MontrerTable = New Infragistics.Win.Misc.UltraButton
        CType(Me.PourcentCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListePourcent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TableauDepreciation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListeSCateg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FournitQte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PourcentCombo
        '
        Appearance2.BackColor = System.Drawing.SystemColors.Control
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.PourcentCombo.ButtonAppearance = Appearance2
        Me.PourcentCombo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.PourcentCombo.DataSource = Me.ListePourcent
        Appearance5.BorderColor = System.Drawing.Color.LightGray
        Me.PourcentCombo.DisplayLayout.Appearance = Appearance5
        Me.PourcentCombo.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand2.ColHeadersVisible = False
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 115
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn1})
        UltraGridBand2.GroupHeadersVisible = False
        Me.PourcentCombo.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.PourcentCombo.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance28.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance28.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance28.BorderColor = System.Drawing.SystemColors.Window
        Me.PourcentCombo.DisplayLayout.GroupByBox.Appearance = Appearance28
        Appearance29.ForeColor = System.Drawing.SystemColors.GrayText
        Me.PourcentCombo.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance29
        Me.PourcentCombo.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance30.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance30.BackColor2 = System.Drawing.SystemColors.Control
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance30.ForeColor = System.Drawing.SystemColors.GrayText
        Me.PourcentCombo.DisplayLayout.GroupByBox.PromptAppearance = Appearance30
        Me.PourcentCombo.DisplayLayout.MaxColScrollRegions = 1
        Me.PourcentCombo.DisplayLayout.MaxRowScrollRegions = 1
        Appearance31.BackColor = System.Drawing.SystemColors.Window
        Appearance31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PourcentCombo.DisplayLayout.Override.ActiveCellAppearance = Appearance31
        Appearance32.BackColor = System.Drawing.SystemColors.Window
        Appearance32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PourcentCombo.DisplayLayout.Override.ActiveRowAppearance = Appearance32
        Me.PourcentCombo.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.PourcentCombo.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance33.BackColor = System.Drawing.SystemColors.Window
        Me.PourcentCombo.DisplayLayout.Override.CardAreaAppearance = Appearance33
        Me.PourcentCombo.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.PourcentCombo.DisplayLayout.Override.CellPadding = 0
        Appearance34.BackColor = System.Drawing.SystemColors.Control
        Appearance34.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance34.BorderColor = System.Drawing.SystemColors.Window
        Me.PourcentCombo.DisplayLayout.Override.GroupByRowAppearance = Appearance34
        Appearance35.BackColor = System.Drawing.SystemColors.Highlight
        Appearance35.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.PourcentCombo.DisplayLayout.Override.HotTrackCellAppearance = Appearance35
        Me.PourcentCombo.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance6.BackColor = System.Drawing.SystemColors.ControlLight
        Me.PourcentCombo.DisplayLayout.Override.TemplateAddRowAppearance = Appearance6
        Me.PourcentCombo.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.PourcentCombo.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.PourcentCombo.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.PourcentCombo.DisplayMember = "Column 0"
        Me.PourcentCombo.DropDownWidth = 134
        Me.PourcentCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PourcentCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PourcentCombo.Location = New System.Drawing.Point(464, 104)
        Me.PourcentCombo.MaxDropDownItems = 13
        Me.PourcentCombo.Name = "PourcentCombo"
        Me.PourcentCombo.Size = New System.Drawing.Size(80, 19)
        Me.PourcentCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.PourcentCombo.TabIndex = 20
        Me.PourcentCombo.Text = "Text"
        Me.PourcentCombo.ValueMember = ""
        Me.PourcentCombo.Visible = False
        '
        'ListePourcent
        '
        Me.ListePourcent.Band.Columns.AddRange(New Object() {UltraDataColumn2})
        Me.ListePourcent.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "0 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "5 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "10 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "15 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "20 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "25 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "30 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "35 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "40 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "45 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "50 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "55 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "60 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "65 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "70 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "75 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "80 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "85 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "90 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "95 %"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "100 %"})})
        '
        'TableauDepreciation
        '
        Me.TableauDepreciation.AllowDrop = True
        Me.TableauDepreciation.DataSource = Me.ListeSCateg
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
        Me.TableauDepreciation.DisplayLayout.Appearance = Appearance1
        Me.TableauDepreciation.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridBand1.ColHeadersVisible = False
        Appearance3.TextHAlign = Infragistics.Win.HAlign.Left
        UltraGridColumn7.CellAppearance = Appearance3
        Appearance4.TextHAlign = Infragistics.Win.HAlign.Left
        UltraGridColumn7.Header.Appearance = Appearance4
        UltraGridColumn7.Header.VisiblePosition = 0
        UltraGridColumn7.Width = 329
        UltraGridColumn8.Header.VisiblePosition = 1
        UltraGridColumn8.Width = 142
        UltraGridColumn2.Header.VisiblePosition = 2
        UltraGridColumn9.Header.VisiblePosition = 3
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn7, UltraGridColumn8, UltraGridColumn2, UltraGridColumn9})
        Appearance7.BorderColor = System.Drawing.Color.Transparent
        UltraGridBand1.Override.CellAppearance = Appearance7
        UltraGridBand1.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Appearance8.BackColor = System.Drawing.SystemColors.ControlDark
        Appearance8.BackColor2 = System.Drawing.SystemColors.ControlDarkDark
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.ForeColor = System.Drawing.Color.White
        UltraGridBand1.Override.RowAppearance = Appearance8
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance9.TextHAlign = Infragistics.Win.HAlign.Left
        UltraGridColumn3.CellAppearance = Appearance9
        Appearance10.TextHAlign = Infragistics.Win.HAlign.Left
        UltraGridColumn3.Header.Appearance = Appearance10
        UltraGridColumn3.Header.Caption = "Nom de la sous-catégorie"
        UltraGridColumn3.Header.VisiblePosition = 0
        UltraGridColumn3.Width = 310
        UltraGridColumn10.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn10.Format = "C2"
        UltraGridColumn10.Header.Caption = "Coût estimé"
        UltraGridColumn10.Header.VisiblePosition = 1
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.White
        UltraGridColumn4.CellAppearance = Appearance11
        UltraGridColumn4.EditorControl = Me.PourcentCombo
        Appearance12.FontData.BoldAsString = "True"
        UltraGridColumn4.Header.Appearance = Appearance12
        UltraGridColumn4.Header.Caption = "% dépréciation"
        UltraGridColumn4.Header.VisiblePosition = 2
        UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn5.Header.Caption = "$ dépréciation"
        UltraGridColumn5.Header.VisiblePosition = 3
        UltraGridColumn5.Hidden = True
        UltraGridColumn5.Width = 86
        UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn6.Format = "C2"
        UltraGridColumn6.Header.Caption = "Coût avec dépréciation"
        UltraGridColumn6.Header.VisiblePosition = 4
        UltraGridColumn6.Width = 72
        UltraGridBand4.Columns.AddRange(New Object() {UltraGridColumn3, UltraGridColumn10, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6})
        Me.TableauDepreciation.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.TableauDepreciation.DisplayLayout.BandsSerializer.Add(UltraGridBand4)
        Me.TableauDepreciation.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TableauDepreciation.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance13.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance13.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauDepreciation.DisplayLayout.GroupByBox.Appearance = Appearance13
        Appearance14.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauDepreciation.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance14
        Me.TableauDepreciation.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance15.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance15.BackColor2 = System.Drawing.SystemColors.Control
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance15.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauDepreciation.DisplayLayout.GroupByBox.PromptAppearance = Appearance15
        Me.TableauDepreciation.DisplayLayout.MaxColScrollRegions = 1
        Me.TableauDepreciation.DisplayLayout.MaxRowScrollRegions = 1
        Me.TableauDepreciation.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.TableauDepreciation.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.TableauDepreciation.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Me.TableauDepreciation.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.TableauDepreciation.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauDepreciation.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauDepreciation.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TableauDepreciation.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance16.BackColor = System.Drawing.Color.Transparent
        Me.TableauDepreciation.DisplayLayout.Override.CardAreaAppearance = Appearance16
        Appearance17.BackColor = System.Drawing.Color.Transparent
        Appearance17.BorderColor = System.Drawing.Color.Silver
        Appearance17.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.TableauDepreciation.DisplayLayout.Override.CellAppearance = Appearance17
        Me.TableauDepreciation.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Me.TableauDepreciation.DisplayLayout.Override.CellPadding = 3
        Me.TableauDepreciation.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Me.TableauDepreciation.DisplayLayout.Override.ColumnSizingArea = Infragistics.Win.UltraWinGrid.ColumnSizingArea.HeadersOnly
        Me.TableauDepreciation.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Equals
        Appearance18.BackColor = System.Drawing.SystemColors.Control
        Appearance18.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance18.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauDepreciation.DisplayLayout.Override.GroupByRowAppearance = Appearance18
        Appearance19.BorderAlpha = Infragistics.Win.Alpha.Opaque
        Appearance19.TextHAlign = Infragistics.Win.HAlign.Right
        Me.TableauDepreciation.DisplayLayout.Override.HeaderAppearance = Appearance19
        Me.TableauDepreciation.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance20.BackColor = System.Drawing.Color.Transparent
        Appearance20.BorderColor = System.Drawing.Color.LightGray
        Appearance20.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.TableauDepreciation.DisplayLayout.Override.RowAppearance = Appearance20
        Me.TableauDepreciation.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.None
        Me.TableauDepreciation.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauDepreciation.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.TableauDepreciation.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.TableauDepreciation.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.TableauDepreciation.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Appearance21.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TableauDepreciation.DisplayLayout.Override.TemplateAddRowAppearance = Appearance21
        Me.TableauDepreciation.DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauDepreciation.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance22.BackColor = System.Drawing.SystemColors.Control
        Appearance22.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        ScrollBarLook1.Appearance = Appearance22
        Appearance23.BackColor = System.Drawing.SystemColors.Control
        Appearance23.BackColor2 = System.Drawing.Color.White
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        ScrollBarLook1.TrackAppearance = Appearance23
        Me.TableauDepreciation.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.TableauDepreciation.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.TableauDepreciation.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.TableauDepreciation.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.TableauDepreciation.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.TableauDepreciation.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauDepreciation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableauDepreciation.Location = New System.Drawing.Point(8, 32)
        Me.TableauDepreciation.Name = "TableauDepreciation"
        Me.TableauDepreciation.Size = New System.Drawing.Size(656, 600)
        Me.TableauDepreciation.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauDepreciation.TabIndex = 2
        Me.TableauDepreciation.Text = "UltraGrid2"
        '
        'ListeSCateg
        '
        UltraDataColumn3.DataType = GetType(Double)
        UltraDataColumn5.DataType = GetType(Double)
        UltraDataColumn6.DataType = GetType(Double)
        UltraDataBand1.Columns.AddRange(New Object() {UltraDataColumn1, UltraDataColumn3, UltraDataColumn4, UltraDataColumn5, UltraDataColumn6})
        Me.ListeSCateg.Band.ChildBands.AddRange(New Object() {UltraDataBand1})
        Me.ListeSCateg.Band.Columns.AddRange(New Object() {UltraDataColumn7, UltraDataColumn8, UltraDataColumn9})
        Me.ListeSCateg.Band.Key = "Categ"
        Me.ListeSCateg.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"NomCateg", "Revêtement murs et plafonds", "CoutSansDepr", "5064 $", "CoutAvecDepr", "310045 $ (avec dépr.)"}, New Object() {"SousCateg", New Infragistics.Win.UltraWinDataSource.UltraDataRowsCollection(New Infragistics.Win.UltraWinDataSource.UltraDataRow() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"NomSCateg", "Placoplâtre", "CoutEstime", New Decimal(New Integer() {5456454, 0, 0, 131072}), "Pourcentage", "35 %", "Depreciation", New Decimal(New Integer() {2435456, 0, 0, 131072}), "ValeurActuelle", New Decimal(New Integer() {3055664, 0, 0, 131072})}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"NomSCateg", "Tuile", "CoutEstime", New Decimal(New Integer() {665466, 0, 0, 131072}), "Pourcentage", "10 %", "Depreciation", New Decimal(New Integer() {66547, 0, 0, 131072}), "ValeurActuelle", New Decimal(New Integer() {60235, 0, 0, 131072})})}, Nothing)}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"NomCateg", "Plomberie", "CoutSansDepr", "5064 $", "CoutAvecDepr", "3045 $ (avec dépr.)"}, New Object() {"SousCateg", New Infragistics.Win.UltraWinDataSource.UltraDataRowsCollection(New Infragistics.Win.UltraWinDataSource.UltraDataRow() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"NomSCateg", "Frais généraux", "CoutEstime", New Decimal(New Integer() {150000, 0, 0, 131072}), "Pourcentage", "0 %", "Depreciation", New Decimal(New Integer() {0, 0, 0, 0}), "ValeurActuelle", New Decimal(New Integer() {150000, 0, 0, 131072})})}, Nothing)})})
        '
        'UltraLabel1
        '
        Appearance36.TextVAlign = Infragistics.Win.VAlign.Bottom
        Me.UltraLabel1.Appearance = Appearance36
        Me.UltraLabel1.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(96, 16)
        Me.UltraLabel1.TabIndex = 11
        Me.UltraLabel1.Text = "Âge du bâtiment:"
        '
        'Accept
        '
        Me.Accept.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance37.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance37.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance37.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.Accept.Appearance = Appearance37
        Me.Accept.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance24.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance24.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.Accept.HotTrackAppearance = Appearance24
        Me.Accept.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.Accept.Location = New System.Drawing.Point(368, 640)
        Me.Accept.Name = "Accept"
        Me.Accept.Size = New System.Drawing.Size(128, 24)
        Me.Accept.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.Accept.TabIndex = 14
        Me.Accept.Text = "Générer le rapport"
        Me.Accept.WrapText = False
        '
        'UltraButton1
        '
        Me.UltraButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance26.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance26.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance26.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.UltraButton1.Appearance = Appearance26
        Me.UltraButton1.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance27.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance27.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.UltraButton1.HotTrackAppearance = Appearance27
        Me.UltraButton1.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraButton1.Location = New System.Drawing.Point(504, 640)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(72, 24)
        Me.UltraButton1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraButton1.TabIndex = 14
        Me.UltraButton1.Text = "OK"
        Me.UltraButton1.WrapText = False
        '
        'UltraButton2
        '
        Me.UltraButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance388.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance388.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance388.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance388.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.UltraButton2.Appearance = Appearance388
        Me.UltraButton2.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance38.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance38.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.UltraButton2.HotTrackAppearance = Appearance38
        Me.UltraButton2.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraButton2.Location = New System.Drawing.Point(584, 640)
        Me.UltraButton2.Name = "UltraButton2"
        Me.UltraButton2.Size = New System.Drawing.Size(80, 24)
        Me.UltraButton2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraButton2.TabIndex = 14
        Me.UltraButton2.Text = "Annuler"
        Me.UltraButton2.WrapText = False
        '
        'FournitQte
        '
        Appearance39.BackColor = System.Drawing.Color.White
        Appearance39.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance39.BorderColor3DBase = System.Drawing.SystemColors.ControlDark
        Me.FournitQte.Appearance = Appearance39
        Me.FournitQte.AutoSize = False
        Me.FournitQte.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.FournitQte.Location = New System.Drawing.Point(112, 8)
        Me.FournitQte.Name = "FournitQte"
        Me.FournitQte.Size = New System.Drawing.Size(32, 20)
        Me.FournitQte.TabIndex = 19
        Me.FournitQte.Tag = 0
        Me.FournitQte.Text = "10"
        Me.FournitQte.WordWrap = False
        '
        'UltraLabel2
        '
        Appearance40.TextVAlign = Infragistics.Win.VAlign.Bottom
        Me.UltraLabel2.Appearance = Appearance40
        Me.UltraLabel2.Location = New System.Drawing.Point(152, 8)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(48, 16)
        Me.UltraLabel2.TabIndex = 11
        Me.UltraLabel2.Text = "années"
        '
        'GenererBouton
        '
        Me.GenererBouton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance41.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance41.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance41.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.GenererBouton.Appearance = Appearance41
        Me.GenererBouton.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance42.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance42.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.GenererBouton.HotTrackAppearance = Appearance42
        Me.GenererBouton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.GenererBouton.Location = New System.Drawing.Point(208, 8)
        Me.GenererBouton.Name = "GenererBouton"
        Me.GenererBouton.Size = New System.Drawing.Size(240, 20)
        Me.GenererBouton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.GenererBouton.TabIndex = 14
        Me.GenererBouton.Text = "Générer les pourcentages de dépréciation"
        Me.GenererBouton.WrapText = False
        '
        'MontrerTable
        '
        Me.MontrerTable.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance43.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance43.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance43.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.MontrerTable.Appearance = Appearance43
        Me.MontrerTable.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance44.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance44.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.MontrerTable.HotTrackAppearance = Appearance44
        Me.MontrerTable.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.MontrerTable.Location = New System.Drawing.Point(456, 8)
        Me.MontrerTable.Name = "MontrerTable"
        Me.MontrerTable.Size = New System.Drawing.Size(208, 20)
        Me.MontrerTable.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.MontrerTable.TabIndex = 14
        Me.MontrerTable.Text = "Modifier les tables de dépréciation"
        Me.MontrerTable.WrapText = False
        '
        'Depreciation
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(672, 672)
        Me.Controls.Add(Me.PourcentCombo)
        Me.Controls.Add(Me.FournitQte)
        Me.Controls.Add(Me.Accept)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.TableauDepreciation)
        Me.Controls.Add(Me.UltraButton1)
        Me.Controls.Add(Me.UltraButton2)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.GenererBouton)
        Me.Controls.Add(Me.MontrerTable)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Depreciation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Depreciation"
        CType(Me.PourcentCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListePourcent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TableauDepreciation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListeSCateg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FournitQte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
