<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChangeCoutUni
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

	Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
	Friend WithEvents ItemsData As Infragistics.Win.UltraWinDataSource.UltraDataSource
	Friend WithEvents ItemsTreeGrid As Infragistics.Win.UltraWinGrid.UltraGrid
	Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
	Friend WithEvents NouveauTaux As Infragistics.Win.UltraWinEditors.UltraTextEditor
	Friend WithEvents AppliquerBD As Infragistics.Win.UltraWinEditors.UltraCheckEditor
	Friend WithEvents AppliquerProjet As Infragistics.Win.UltraWinEditors.UltraCheckEditor
	Friend WithEvents CheckAll As Infragistics.Win.UltraWinEditors.UltraCheckEditor
	Friend WithEvents ItemsDataCategOnly As Infragistics.Win.UltraWinDataSource.UltraDataSource

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Categories", -1)
		Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Numero")
		Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nom")
		Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Ordre")
		Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Icone")
		Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("searchData")
		Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Checked")
		Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraDataColumn17 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Numero")
		Dim UltraDataColumn18 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Nom")
		Dim UltraDataColumn19 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Ordre")
		Dim UltraDataColumn20 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Icone")
		Dim UltraDataColumn21 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("searchData")
		Dim UltraDataColumn22 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Checked")
		Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraDataBand1 As Infragistics.Win.UltraWinDataSource.UltraDataBand = New Infragistics.Win.UltraWinDataSource.UltraDataBand("SousCategories")
		Dim UltraDataBand2 As Infragistics.Win.UltraWinDataSource.UltraDataBand = New Infragistics.Win.UltraWinDataSource.UltraDataBand("ItemsSimplifies")
		Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NumeroSansPrefixe")
		Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Numero")
		Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Nom")
		Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Ordre")
		Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Checked")
		Dim UltraDataColumn6 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NumeroSansPrefixe")
		Dim UltraDataColumn7 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Numero")
		Dim UltraDataColumn8 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Nom")
		Dim UltraDataColumn9 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Ordre")
		Dim UltraDataColumn10 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Checked")
		Dim UltraDataColumn11 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Numero")
		Dim UltraDataColumn12 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Nom")
		Dim UltraDataColumn13 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Ordre")
		Dim UltraDataColumn14 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Icone")
		Dim UltraDataColumn15 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Checked")
		Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
		Me.AppliquerBD = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
		Me.CheckAll = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
		Me.AppliquerProjet = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
		Me.ItemsTreeGrid = New Infragistics.Win.UltraWinGrid.UltraGrid
		Me.ItemsDataCategOnly = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
		Me.MAJNouveauTaux = New Infragistics.Win.Misc.UltraButton
		Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
		Me.NouveauTaux = New Infragistics.Win.UltraWinEditors.UltraTextEditor
		Me.ItemsData = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
		CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.UltraGroupBox1.SuspendLayout()
		CType(Me.AppliquerBD, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CheckAll, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.AppliquerProjet, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ItemsTreeGrid, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ItemsDataCategOnly, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.NouveauTaux, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ItemsData, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'UltraGroupBox1
		'
		Me.UltraGroupBox1.Controls.Add(Me.AppliquerBD)
		Me.UltraGroupBox1.Controls.Add(Me.CheckAll)
		Me.UltraGroupBox1.Controls.Add(Me.AppliquerProjet)
		Me.UltraGroupBox1.Controls.Add(Me.ItemsTreeGrid)
		Me.UltraGroupBox1.Controls.Add(Me.MAJNouveauTaux)
		Me.UltraGroupBox1.Controls.Add(Me.UltraLabel2)
		Me.UltraGroupBox1.Controls.Add(Me.NouveauTaux)
		Me.UltraGroupBox1.Location = New System.Drawing.Point(0, 0)
		Me.UltraGroupBox1.Name = "UltraGroupBox1"
		Me.UltraGroupBox1.Size = New System.Drawing.Size(864, 655)
		Me.UltraGroupBox1.TabIndex = 20
		Me.UltraGroupBox1.Text = "Items à mettre à jour"
		Me.UltraGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
		'
		'AppliquerBD
		'
		Me.AppliquerBD.BackColor = System.Drawing.Color.Transparent
		Me.AppliquerBD.BackColorInternal = System.Drawing.Color.Transparent
		Me.AppliquerBD.Location = New System.Drawing.Point(535, 67)
		Me.AppliquerBD.Name = "AppliquerBD"
		Me.AppliquerBD.Size = New System.Drawing.Size(307, 23)
		Me.AppliquerBD.TabIndex = 23
		Me.AppliquerBD.Text = "Appliquer à la base de données d'items"
		'
		'CheckAll
		'
		Me.CheckAll.BackColor = System.Drawing.Color.Transparent
		Me.CheckAll.BackColorInternal = System.Drawing.Color.Transparent
		Me.CheckAll.Location = New System.Drawing.Point(18, 37)
		Me.CheckAll.Name = "CheckAll"
		Me.CheckAll.Size = New System.Drawing.Size(317, 23)
		Me.CheckAll.TabIndex = 23
		Me.CheckAll.Text = "Tout sélectionner"
		'
		'AppliquerProjet
		'
		Me.AppliquerProjet.BackColor = System.Drawing.Color.Transparent
		Me.AppliquerProjet.BackColorInternal = System.Drawing.Color.Transparent
		Me.AppliquerProjet.Checked = True
		Me.AppliquerProjet.CheckState = System.Windows.Forms.CheckState.Checked
		Me.AppliquerProjet.Location = New System.Drawing.Point(535, 37)
		Me.AppliquerProjet.Name = "AppliquerProjet"
		Me.AppliquerProjet.Size = New System.Drawing.Size(317, 23)
		Me.AppliquerProjet.TabIndex = 23
		Me.AppliquerProjet.Text = "Appliquer au projet"
		'
		'ItemsTreeGrid
		'
		Me.ItemsTreeGrid.DataMember = "Categories"
		Me.ItemsTreeGrid.DataSource = Me.ItemsDataCategOnly
		Appearance2.BackColor = System.Drawing.SystemColors.Window
		Appearance2.BorderColor = System.Drawing.SystemColors.ControlDark
		Appearance2.TextVAlignAsString = "Middle"
		Me.ItemsTreeGrid.DisplayLayout.Appearance = Appearance2
		Me.ItemsTreeGrid.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
		UltraGridBand1.ColHeadersVisible = False
		UltraGridColumn5.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
		UltraGridColumn5.Header.VisiblePosition = 2
		UltraGridColumn5.Hidden = True
		UltraGridColumn6.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
		UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
		Appearance7.ForeColorDisabled = System.Drawing.SystemColors.WindowText
		UltraGridColumn6.CellAppearance = Appearance7
		UltraGridColumn6.Header.VisiblePosition = 3
		UltraGridColumn13.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
		UltraGridColumn13.Header.VisiblePosition = 4
		UltraGridColumn13.Hidden = True
		UltraGridColumn14.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
		Appearance1.BackColor = System.Drawing.SystemColors.ControlDarkDark
		Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
		UltraGridColumn14.CellAppearance = Appearance1
		UltraGridColumn14.Header.VisiblePosition = 1
		UltraGridColumn14.Width = 36
		UltraGridColumn7.Header.VisiblePosition = 5
		UltraGridColumn7.Hidden = True
		UltraGridColumn8.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
		UltraGridColumn8.Header.VisiblePosition = 0
		UltraGridColumn8.Width = 25
		UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn5, UltraGridColumn6, UltraGridColumn13, UltraGridColumn14, UltraGridColumn7, UltraGridColumn8})
		UltraGridBand1.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
		UltraGridBand1.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
		UltraGridBand1.Override.DefaultRowHeight = 25
		Me.ItemsTreeGrid.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
		Me.ItemsTreeGrid.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
		Me.ItemsTreeGrid.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.False
		Appearance3.BackColor = System.Drawing.SystemColors.ActiveBorder
		Appearance3.BackColor2 = System.Drawing.SystemColors.ControlDark
		Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
		Appearance3.BorderColor = System.Drawing.SystemColors.Window
		Me.ItemsTreeGrid.DisplayLayout.GroupByBox.Appearance = Appearance3
		Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
		Me.ItemsTreeGrid.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance4
		Me.ItemsTreeGrid.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
		Appearance5.BackColor = System.Drawing.SystemColors.ControlLightLight
		Appearance5.BackColor2 = System.Drawing.SystemColors.Control
		Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
		Appearance5.ForeColor = System.Drawing.SystemColors.GrayText
		Me.ItemsTreeGrid.DisplayLayout.GroupByBox.PromptAppearance = Appearance5
		Me.ItemsTreeGrid.DisplayLayout.MaxColScrollRegions = 1
		Me.ItemsTreeGrid.DisplayLayout.MaxRowScrollRegions = 1
		Appearance6.BackColor = System.Drawing.SystemColors.Window
		Appearance6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ItemsTreeGrid.DisplayLayout.Override.ActiveCellAppearance = Appearance6
		Appearance8.BackColor = System.Drawing.Color.Transparent
		Me.ItemsTreeGrid.DisplayLayout.Override.ActiveRowAppearance = Appearance8
		Me.ItemsTreeGrid.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
		Me.ItemsTreeGrid.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
		Me.ItemsTreeGrid.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
		Me.ItemsTreeGrid.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
		Me.ItemsTreeGrid.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
		Appearance9.BackColor = System.Drawing.SystemColors.Window
		Me.ItemsTreeGrid.DisplayLayout.Override.CardAreaAppearance = Appearance9
		Appearance10.BorderColor = System.Drawing.Color.Silver
		Appearance10.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
		Me.ItemsTreeGrid.DisplayLayout.Override.CellAppearance = Appearance10
		Me.ItemsTreeGrid.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
		Me.ItemsTreeGrid.DisplayLayout.Override.CellPadding = 0
		Appearance11.BackColor = System.Drawing.SystemColors.Control
		Appearance11.BackColor2 = System.Drawing.SystemColors.ControlDark
		Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
		Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
		Appearance11.BorderColor = System.Drawing.SystemColors.Window
		Me.ItemsTreeGrid.DisplayLayout.Override.GroupByRowAppearance = Appearance11
		Appearance12.TextHAlignAsString = "Left"
		Me.ItemsTreeGrid.DisplayLayout.Override.HeaderAppearance = Appearance12
		Appearance13.BackColor = System.Drawing.SystemColors.Window
		Appearance13.BorderAlpha = Infragistics.Win.Alpha.UseAlphaLevel
		Me.ItemsTreeGrid.DisplayLayout.Override.RowAppearance = Appearance13
		Me.ItemsTreeGrid.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
		Me.ItemsTreeGrid.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.Single
		Me.ItemsTreeGrid.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
		Appearance14.BackColor = System.Drawing.SystemColors.ControlLight
		Me.ItemsTreeGrid.DisplayLayout.Override.TemplateAddRowAppearance = Appearance14
		Me.ItemsTreeGrid.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
		Me.ItemsTreeGrid.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
		Me.ItemsTreeGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ItemsTreeGrid.Location = New System.Drawing.Point(10, 67)
		Me.ItemsTreeGrid.Name = "ItemsTreeGrid"
		Me.ItemsTreeGrid.Size = New System.Drawing.Size(499, 579)
		Me.ItemsTreeGrid.TabIndex = 20
		Me.ItemsTreeGrid.Text = "UltraGrid1"
		Me.ItemsTreeGrid.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
		'
		'ItemsDataCategOnly
		'
		UltraDataColumn19.DataType = GetType(Integer)
		UltraDataColumn20.DataType = GetType(System.Drawing.Bitmap)
		UltraDataColumn22.DataType = GetType(Boolean)
		UltraDataColumn22.DefaultValue = False
		Me.ItemsDataCategOnly.Band.Columns.AddRange(New Object() {UltraDataColumn17, UltraDataColumn18, UltraDataColumn19, UltraDataColumn20, UltraDataColumn21, UltraDataColumn22})
		Me.ItemsDataCategOnly.Band.Key = "Categories"
		'
		'MAJNouveauTaux
		'
		Me.MAJNouveauTaux.Anchor = System.Windows.Forms.AnchorStyles.Top
		Appearance15.BackColor = System.Drawing.SystemColors.ControlLight
		Appearance15.BackColor2 = System.Drawing.SystemColors.ControlLightLight
		Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
		Appearance15.BorderColor = System.Drawing.SystemColors.ControlDark
		Me.MAJNouveauTaux.Appearance = Appearance15
		Appearance16.BackColor = System.Drawing.SystemColors.ControlLightLight
		Appearance16.BackColor2 = System.Drawing.SystemColors.ControlLightLight
		Me.MAJNouveauTaux.HotTrackAppearance = Appearance16
		Me.MAJNouveauTaux.Location = New System.Drawing.Point(650, 142)
		Me.MAJNouveauTaux.Name = "MAJNouveauTaux"
		Me.MAJNouveauTaux.Size = New System.Drawing.Size(116, 24)
		Me.MAJNouveauTaux.TabIndex = 15
		Me.MAJNouveauTaux.Text = "Mettre à jour"
		Me.MAJNouveauTaux.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
		Me.MAJNouveauTaux.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
		Me.MAJNouveauTaux.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		Me.MAJNouveauTaux.WrapText = False
		'
		'UltraLabel2
		'
		Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
		Me.UltraLabel2.Location = New System.Drawing.Point(535, 114)
		Me.UltraLabel2.Name = "UltraLabel2"
		Me.UltraLabel2.Size = New System.Drawing.Size(307, 27)
		Me.UltraLabel2.TabIndex = 22
		Me.UltraLabel2.Text = "Nouveau taux horaire pour la sélection"
		'
		'NouveauTaux
		'
		Me.NouveauTaux.Location = New System.Drawing.Point(535, 142)
		Me.NouveauTaux.Name = "NouveauTaux"
		Me.NouveauTaux.Size = New System.Drawing.Size(106, 24)
		Me.NouveauTaux.TabIndex = 21
		'
		'ItemsData
		'
		UltraDataColumn4.DataType = GetType(Integer)
		UltraDataColumn5.DataType = GetType(Boolean)
		UltraDataColumn5.DefaultValue = False
		UltraDataBand2.Columns.AddRange(New Infragistics.Win.UltraWinDataSource.UltraDataColumn() {UltraDataColumn1, UltraDataColumn2, UltraDataColumn3, UltraDataColumn4, UltraDataColumn5})
		UltraDataBand1.ChildBands.AddRange(New Infragistics.Win.UltraWinDataSource.UltraDataBand() {UltraDataBand2})
		UltraDataColumn9.DataType = GetType(Integer)
		UltraDataColumn10.DataType = GetType(Boolean)
		UltraDataColumn10.DefaultValue = False
		UltraDataBand1.Columns.AddRange(New Infragistics.Win.UltraWinDataSource.UltraDataColumn() {UltraDataColumn6, UltraDataColumn7, UltraDataColumn8, UltraDataColumn9, UltraDataColumn10})
		Me.ItemsData.Band.ChildBands.AddRange(New Infragistics.Win.UltraWinDataSource.UltraDataBand() {UltraDataBand1})
		UltraDataColumn13.DataType = GetType(Integer)
		UltraDataColumn14.DataType = GetType(System.Drawing.Bitmap)
		UltraDataColumn15.DataType = GetType(Boolean)
		UltraDataColumn15.DefaultValue = False
		Me.ItemsData.Band.Columns.AddRange(New Infragistics.Win.UltraWinDataSource.UltraDataColumn() {UltraDataColumn11, UltraDataColumn12, UltraDataColumn13, UltraDataColumn14, UltraDataColumn15})
		Me.ItemsData.Band.Key = "Categories"
		'
		'ChangeCoutUni
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
		Me.ClientSize = New System.Drawing.Size(791, 653)
		Me.Controls.Add(Me.UltraGroupBox1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "ChangeCoutUni"
		Me.Text = "Mettre à jour les coûts de main d'oeuvre"
		CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.UltraGroupBox1.ResumeLayout(False)
		Me.UltraGroupBox1.PerformLayout()
		CType(Me.AppliquerBD, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.CheckAll, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.AppliquerProjet, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ItemsTreeGrid, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ItemsDataCategOnly, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.NouveauTaux, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ItemsData, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents MAJNouveauTaux As Infragistics.Win.Misc.UltraButton
End Class
