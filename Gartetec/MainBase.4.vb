Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinDock

Partial Public Class MainBase
    Inherits System.Windows.Forms.Form

#Region "Chargement des composants"

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainBase))
        Dim bgSearch As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim SpinEditorButton23 As Infragistics.Win.UltraWinEditors.SpinEditorButton = New Infragistics.Win.UltraWinEditors.SpinEditorButton
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim SpinEditorButton24 As Infragistics.Win.UltraWinEditors.SpinEditorButton = New Infragistics.Win.UltraWinEditors.SpinEditorButton
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim SpinEditorButton25 As Infragistics.Win.UltraWinEditors.SpinEditorButton = New Infragistics.Win.UltraWinEditors.SpinEditorButton
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim SpinEditorButton26 As Infragistics.Win.UltraWinEditors.SpinEditorButton = New Infragistics.Win.UltraWinEditors.SpinEditorButton
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim GridBagConstraint12 As Infragistics.Win.Layout.GridBagConstraint = New Infragistics.Win.Layout.GridBagConstraint
        Dim Override1 As Infragistics.Win.UltraWinTree.Override = New Infragistics.Win.UltraWinTree.Override
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook6 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand5 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn100 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nom")
        Dim UltraGridColumn101 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Numero")
        Dim UltraGridColumn102 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Icone")
        Dim UltraGridColumn103 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nombre")
        Dim UltraGridColumn104 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Ordre")
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook7 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Nom")
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Numero")
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Icone")
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Nombre")
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Ordre")
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Ajouter des divisions", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[True])
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Modifier une division", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[True])
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Supprimer", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[True])
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Gérer les photos", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[True])
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("État de la division", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[True])
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Notes", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[True])
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo7 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Description des photos", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[True])
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        '
        'UltraTabPageControl10
        '
        Me.UltraTabPageControl10.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl10.Name = "UltraTabPageControl10"
        Me.UltraTabPageControl10.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl11
        '
        Me.UltraTabPageControl11.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl11.Name = "UltraTabPageControl11"
        Me.UltraTabPageControl11.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl12
        '
        Me.UltraTabPageControl12.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl12.Name = "UltraTabPageControl12"
        Me.UltraTabPageControl12.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl13
        '
        Me.UltraTabPageControl13.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl13.Name = "UltraTabPageControl13"
        Me.UltraTabPageControl13.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl14
        '
        Me.UltraTabPageControl14.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl14.Name = "UltraTabPageControl14"
        Me.UltraTabPageControl14.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl15
        '
        Me.UltraTabPageControl15.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl15.Name = "UltraTabPageControl15"
        Me.UltraTabPageControl15.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl16
        '
        Me.UltraTabPageControl16.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl16.Name = "UltraTabPageControl16"
        Me.UltraTabPageControl16.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl17
        '
        Me.UltraTabPageControl17.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl17.Name = "UltraTabPageControl17"
        Me.UltraTabPageControl17.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl18
        '
        Me.UltraTabPageControl18.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl18.Name = "UltraTabPageControl18"
        Me.UltraTabPageControl18.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl19
        '
        Me.UltraTabPageControl19.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl19.Name = "UltraTabPageControl19"
        Me.UltraTabPageControl19.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl20
        '
        Me.UltraTabPageControl20.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl20.Name = "UltraTabPageControl20"
        Me.UltraTabPageControl20.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl21
        '
        Me.UltraTabPageControl21.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl21.Name = "UltraTabPageControl21"
        Me.UltraTabPageControl21.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl22
        '
        Me.UltraTabPageControl22.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl22.Name = "UltraTabPageControl22"
        Me.UltraTabPageControl22.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl23
        '
        Me.UltraTabPageControl23.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl23.Name = "UltraTabPageControl23"
        Me.UltraTabPageControl23.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl24
        '
        Me.UltraTabPageControl24.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl24.Name = "UltraTabPageControl24"
        Me.UltraTabPageControl24.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl25
        '
        Me.UltraTabPageControl25.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl25.Name = "UltraTabPageControl25"
        Me.UltraTabPageControl25.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl26
        '
        Me.UltraTabPageControl26.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl26.Name = "UltraTabPageControl26"
        Me.UltraTabPageControl26.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl27
        '
        Me.UltraTabPageControl27.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl27.Name = "UltraTabPageControl27"
        Me.UltraTabPageControl27.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl28
        '
        Me.UltraTabPageControl28.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl28.Name = "UltraTabPageControl28"
        Me.UltraTabPageControl28.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl29
        '
        Me.UltraTabPageControl29.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl29.Name = "UltraTabPageControl29"
        Me.UltraTabPageControl29.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl30
        '
        Me.UltraTabPageControl30.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl30.Name = "UltraTabPageControl30"
        Me.UltraTabPageControl30.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl31
        '
        Me.UltraTabPageControl31.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl31.Name = "UltraTabPageControl31"
        Me.UltraTabPageControl31.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl32
        '
        Me.UltraTabPageControl32.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl32.Name = "UltraTabPageControl32"
        Me.UltraTabPageControl32.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl40
        '
        Me.UltraTabPageControl40.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl40.Name = "UltraTabPageControl40"
        Me.UltraTabPageControl40.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl33
        '
        Me.UltraTabPageControl33.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl33.Name = "UltraTabPageControl33"
        Me.UltraTabPageControl33.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl34
        '
        Me.UltraTabPageControl34.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl34.Name = "UltraTabPageControl34"
        Me.UltraTabPageControl34.Size = New System.Drawing.Size(286, 579)
        '
        'PanelPourcentFrais
        '
        Me.PanelPourcentFrais.BackColor = System.Drawing.Color.Transparent
        Me.PanelPourcentFrais.Controls.Add(Me.PourcentFraisCombo)
        Me.PanelPourcentFrais.Controls.Add(Me.Label4)
        Me.PanelPourcentFrais.Controls.Add(Me.fraisValeur)
        Me.PanelPourcentFrais.Location = New System.Drawing.Point(315, 3)
        Me.PanelPourcentFrais.Name = "PanelPourcentFrais"
        Me.PanelPourcentFrais.Size = New System.Drawing.Size(176, 19)
        Me.PanelPourcentFrais.TabIndex = 31
        '
        'PourcentFraisCombo
        '
        bgSearch.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.PourcentFraisCombo.Appearance = bgSearch
        Me.PourcentFraisCombo.AutoSize = False
        Appearance16.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance16.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance16.BackGradientStyle = CType(4, Infragistics.Win.GradientStyle)
        SpinEditorButton23.Appearance = Appearance16
        Me.PourcentFraisCombo.ButtonsRight.Add(SpinEditorButton23)
        Me.PourcentFraisCombo.Location = New System.Drawing.Point(31, 0)
        Me.PourcentFraisCombo.Name = "PourcentFraisCombo"
        Me.PourcentFraisCombo.Size = New System.Drawing.Size(51, 19)
        Me.PourcentFraisCombo.TabIndex = 1
        Me.PourcentFraisCombo.Text = "10 %"
        Me.PourcentFraisCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PourcentFraisCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(2, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 19)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Frais:"
        '
        'fraisValeur
        '
        Me.fraisValeur.Location = New System.Drawing.Point(82, 3)
        Me.fraisValeur.Name = "fraisValeur"
        Me.fraisValeur.Size = New System.Drawing.Size(71, 19)
        Me.fraisValeur.TabIndex = 25
        Me.fraisValeur.Text = "0,00 $"
        '
        'PanelPourcentAdmin
        '
        Me.PanelPourcentAdmin.BackColor = System.Drawing.Color.Transparent
        Me.PanelPourcentAdmin.Controls.Add(Me.PourcentAdminCombo)
        Me.PanelPourcentAdmin.Controls.Add(Me.Label3)
        Me.PanelPourcentAdmin.Controls.Add(Me.adminValeur)
        Me.PanelPourcentAdmin.Location = New System.Drawing.Point(495, 3)
        Me.PanelPourcentAdmin.Name = "PanelPourcentAdmin"
        Me.PanelPourcentAdmin.Size = New System.Drawing.Size(186, 19)
        Me.PanelPourcentAdmin.TabIndex = 30
        '
        'PourcentAdminCombo
        '
        Appearance17.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.PourcentAdminCombo.Appearance = Appearance17
        Me.PourcentAdminCombo.AutoSize = False
        Appearance18.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance18.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance18.BackGradientStyle = CType(4, Infragistics.Win.GradientStyle)
        SpinEditorButton24.Appearance = Appearance18
        Me.PourcentAdminCombo.ButtonsRight.Add(SpinEditorButton24)
        Me.PourcentAdminCombo.Location = New System.Drawing.Point(40, 0)
        Me.PourcentAdminCombo.Name = "PourcentAdminCombo"
        Me.PourcentAdminCombo.Size = New System.Drawing.Size(51, 19)
        Me.PourcentAdminCombo.TabIndex = 1
        Me.PourcentAdminCombo.Text = "10 %"
        Me.PourcentAdminCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PourcentAdminCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(2, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 19)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Admin.:"
        '
        'adminValeur
        '
        Me.adminValeur.Location = New System.Drawing.Point(91, 3)
        Me.adminValeur.Name = "adminValeur"
        Me.adminValeur.Size = New System.Drawing.Size(71, 19)
        Me.adminValeur.TabIndex = 25
        Me.adminValeur.Text = "0,00 $"
        '
        'PanelPourcentProfit
        '
        Me.PanelPourcentProfit.BackColor = System.Drawing.Color.Transparent
        Me.PanelPourcentProfit.Controls.Add(Me.PourcentProfitCombo)
        Me.PanelPourcentProfit.Controls.Add(Me.Label1)
        Me.PanelPourcentProfit.Controls.Add(Me.profitValeur)
        Me.PanelPourcentProfit.Location = New System.Drawing.Point(685, 3)
        Me.PanelPourcentProfit.Name = "PanelPourcentProfit"
        Me.PanelPourcentProfit.Size = New System.Drawing.Size(176, 19)
        Me.PanelPourcentProfit.TabIndex = 30
        '
        'PourcentProfitCombo
        '
        Appearance19.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.PourcentProfitCombo.Appearance = Appearance19
        Me.PourcentProfitCombo.AutoSize = False
        Appearance20.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance20.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance20.BackGradientStyle = CType(4, Infragistics.Win.GradientStyle)
        SpinEditorButton25.Appearance = Appearance20
        Me.PourcentProfitCombo.ButtonsRight.Add(SpinEditorButton25)
        Me.PourcentProfitCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PourcentProfitCombo.Location = New System.Drawing.Point(32, 0)
        Me.PourcentProfitCombo.Name = "PourcentProfitCombo"
        Me.PourcentProfitCombo.Size = New System.Drawing.Size(51, 19)
        Me.PourcentProfitCombo.TabIndex = 0
        Me.PourcentProfitCombo.Text = "10 %"
        Me.PourcentProfitCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PourcentProfitCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(2, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 19)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Profit:"
        '
        'profitValeur
        '
        Me.profitValeur.Location = New System.Drawing.Point(83, 3)
        Me.profitValeur.Name = "profitValeur"
        Me.profitValeur.Size = New System.Drawing.Size(73, 19)
        Me.profitValeur.TabIndex = 25
        Me.profitValeur.Text = "0,00 $"
        '
        'PanelPourcentDepr
        '
        Me.PanelPourcentDepr.BackColor = System.Drawing.Color.Transparent
        Me.PanelPourcentDepr.Controls.Add(Me.PourcentDeprCombo)
        Me.PanelPourcentDepr.Controls.Add(Me.Label2)
        Me.PanelPourcentDepr.Location = New System.Drawing.Point(989, 3)
        Me.PanelPourcentDepr.Name = "PanelPourcentDepr"
        Me.PanelPourcentDepr.Size = New System.Drawing.Size(4, 19)
        Me.PanelPourcentDepr.TabIndex = 30
        '
        'PourcentDeprCombo
        '
        Appearance21.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.PourcentDeprCombo.Appearance = Appearance21
        Me.PourcentDeprCombo.AutoSize = False
        Appearance22.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance22.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance22.BackGradientStyle = CType(4, Infragistics.Win.GradientStyle)
        SpinEditorButton26.Appearance = Appearance22
        Me.PourcentDeprCombo.ButtonsRight.Add(SpinEditorButton26)
        Me.PourcentDeprCombo.Location = New System.Drawing.Point(46, 0)
        Me.PourcentDeprCombo.Name = "PourcentDeprCombo"
        Me.PourcentDeprCombo.Size = New System.Drawing.Size(51, 19)
        Me.PourcentDeprCombo.TabIndex = 1
        Me.PourcentDeprCombo.Text = "10 %"
        Me.PourcentDeprCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PourcentDeprCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(2, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 19)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Dépréc.:"
        '
        'PanelArbreSalles
        '
        Me.PanelArbreSalles.Controls.Add(Me.Pieces)
        Me.PanelArbreSalles.Controls.Add(Me.FiltreCombo)
        Me.PanelArbreSalles.Controls.Add(Me.Label6)
        Me.PanelArbreSalles.Controls.Add(Me.AjoutDivision)
        Me.PanelArbreSalles.Controls.Add(Me.ModifieDiv)
        Me.PanelArbreSalles.Controls.Add(Me.Supprimer)
        Me.PanelArbreSalles.Controls.Add(Me.Photos)
        Me.PanelArbreSalles.Controls.Add(Me.EtatBouton)
        Me.PanelArbreSalles.Controls.Add(Me.Notes)
        Me.PanelArbreSalles.Controls.Add(Me.DescriptionPhotos)
        Me.PanelArbreSalles.Location = New System.Drawing.Point(0, 20)
        Me.PanelArbreSalles.Name = "PanelArbreSalles"
        Me.PanelArbreSalles.Size = New System.Drawing.Size(201, 197)
        Me.PanelArbreSalles.TabIndex = 18
        '
        'Pieces
        '
        Me.Pieces.AllowDrop = True
        Appearance23.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.Pieces.Appearance = Appearance23
        Me.Pieces.FullRowSelect = True
        GridBagConstraint12.Anchor = CType(1, Infragistics.Win.Layout.AnchorType)
        GridBagConstraint12.Fill = Infragistics.Win.Layout.FillType.[Both]
        GridBagConstraint12.Insets.Top = 68
        Me.UltraGridBagLayoutManager1.SetGridBagConstraint(Me.Pieces, GridBagConstraint12)
        Me.Pieces.ImageList = Me.RougeJauneVert
        Me.Pieces.ImagePadding = 0
        Me.Pieces.LeftImagesSize = New System.Drawing.Size(4, 4)
        Me.Pieces.Location = New System.Drawing.Point(0, 68)
        Me.Pieces.Name = "Pieces"
        Appearance24.BackColor = System.Drawing.SystemColors.Highlight
        Appearance24.ForeColor = System.Drawing.SystemColors.HighlightText
        Override1.ActiveNodeAppearance = Appearance24
        Override1.LabelEdit = Infragistics.Win.DefaultableBoolean.[True]
        Appearance25.BackColor = System.Drawing.SystemColors.Window
        Appearance25.ForeColor = System.Drawing.SystemColors.ControlText
        Override1.SelectedNodeAppearance = Appearance25
        Override1.SelectionType = Infragistics.Win.UltraWinTree.SelectType.Extended
        Override1.Sort = Infragistics.Win.UltraWinTree.SortType.Descending
        Me.Pieces.Override = Override1
        Me.Pieces.PathSeparator = " / "
        Me.UltraGridBagLayoutManager1.SetPreferredSize(Me.Pieces, New System.Drawing.Size(1000, 1000))
        Me.Pieces.RightImagesSize = New System.Drawing.Size(4, 4)
        Appearance26.BackColor = System.Drawing.SystemColors.Control
        Appearance26.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance26.BackGradientStyle = CType(4, Infragistics.Win.GradientStyle)
        Appearance26.BorderAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        ScrollBarLook6.Appearance = Appearance26
        Appearance27.BackColor = System.Drawing.SystemColors.Control
        Appearance27.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        ScrollBarLook6.TrackAppearance = Appearance27
        Me.Pieces.ScrollBarLook = ScrollBarLook6
        Me.Pieces.Size = New System.Drawing.Size(201, 129)
        Me.Pieces.TabIndex = 7
        Me.Pieces.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'RougeJauneVert
        '
        Me.RougeJauneVert.ImageStream = CType(resources.GetObject("RougeJauneVert.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.RougeJauneVert.TransparentColor = System.Drawing.Color.Transparent
        Me.RougeJauneVert.Images.SetKeyName(0, "")
        Me.RougeJauneVert.Images.SetKeyName(1, "")
        Me.RougeJauneVert.Images.SetKeyName(2, "")
        Me.RougeJauneVert.Images.SetKeyName(3, "")
        '
        'FiltreCombo
        '
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.FiltreCombo.Appearance = Appearance28
        Appearance29.BackColor = System.Drawing.SystemColors.Control
        Appearance29.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance29.BackGradientStyle = CType(4, Infragistics.Win.GradientStyle)
        Appearance29.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.FiltreCombo.ButtonAppearance = Appearance29
        Me.FiltreCombo.DataMember = "Band 0"
        Me.FiltreCombo.DataSource = Me.FiltreData
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BorderColor = System.Drawing.Color.LightGray
        Appearance30.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance30.TextVAlignAsString = "Middle"
        Me.FiltreCombo.DisplayLayout.Appearance = Appearance30
        Me.FiltreCombo.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand5.ColHeadersVisible = False
        UltraGridColumn100.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn100.Header.VisiblePosition = 1
        UltraGridColumn100.Width = 167
        UltraGridColumn101.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn101.Header.VisiblePosition = 2
        UltraGridColumn101.Hidden = True
        UltraGridColumn101.Width = 70
        UltraGridColumn102.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn102.Header.VisiblePosition = 0
        UltraGridColumn102.Width = 29
        UltraGridColumn103.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn103.Header.VisiblePosition = 3
        UltraGridColumn103.Hidden = True
        UltraGridColumn104.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn104.Header.VisiblePosition = 4
        UltraGridColumn104.Hidden = True
        UltraGridBand5.Columns.AddRange(New Object() {UltraGridColumn100, UltraGridColumn101, UltraGridColumn102, UltraGridColumn103, UltraGridColumn104})
        UltraGridBand5.GroupHeadersVisible = False
        Me.FiltreCombo.DisplayLayout.BandsSerializer.Add(UltraGridBand5)
        Me.FiltreCombo.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance31.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance31.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance31.BorderColor = System.Drawing.SystemColors.Window
        Me.FiltreCombo.DisplayLayout.GroupByBox.Appearance = Appearance31
        Appearance32.ForeColor = System.Drawing.SystemColors.GrayText
        Me.FiltreCombo.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance32
        Me.FiltreCombo.DisplayLayout.GroupByBox.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Appearance33.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance33.BackColor2 = System.Drawing.SystemColors.Control
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance33.ForeColor = System.Drawing.SystemColors.GrayText
        Me.FiltreCombo.DisplayLayout.GroupByBox.PromptAppearance = Appearance33
        Me.FiltreCombo.DisplayLayout.MaxColScrollRegions = 1
        Me.FiltreCombo.DisplayLayout.MaxRowScrollRegions = 1
        Appearance34.BackColor = System.Drawing.SystemColors.Window
        Appearance34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FiltreCombo.DisplayLayout.Override.ActiveCellAppearance = Appearance34
        Appearance35.BackColor = System.Drawing.SystemColors.Highlight
        Appearance35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FiltreCombo.DisplayLayout.Override.ActiveRowAppearance = Appearance35
        Me.FiltreCombo.DisplayLayout.Override.BorderStyleCell = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.FiltreCombo.DisplayLayout.Override.BorderStyleRow = CType(1, Infragistics.Win.UIElementBorderStyle)
        Appearance36.BackColor = System.Drawing.SystemColors.Window
        Me.FiltreCombo.DisplayLayout.Override.CardAreaAppearance = Appearance36
        Me.FiltreCombo.DisplayLayout.Override.CellClickAction = CType(4, Infragistics.Win.UltraWinGrid.CellClickAction)
        Me.FiltreCombo.DisplayLayout.Override.CellPadding = 0
        Me.FiltreCombo.DisplayLayout.Override.DefaultRowHeight = 21
        Appearance37.BackColor = System.Drawing.SystemColors.Control
        Appearance37.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance37.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance37.BorderColor = System.Drawing.SystemColors.Window
        Me.FiltreCombo.DisplayLayout.Override.GroupByRowAppearance = Appearance37
        Appearance38.BackColor = System.Drawing.SystemColors.Highlight
        Appearance38.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.FiltreCombo.DisplayLayout.Override.HotTrackCellAppearance = Appearance38
        Me.FiltreCombo.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.FiltreCombo.DisplayLayout.Override.RowSpacingAfter = 0
        Me.FiltreCombo.DisplayLayout.Override.RowSpacingBefore = 0
        Appearance39.BackColor = System.Drawing.Color.White
        Appearance39.ForeColor = System.Drawing.Color.Black
        Me.FiltreCombo.DisplayLayout.Override.SelectedRowAppearance = Appearance39
        Appearance40.BackColor = System.Drawing.SystemColors.ControlLight
        Me.FiltreCombo.DisplayLayout.Override.TemplateAddRowAppearance = Appearance40
        Appearance41.BackColor = System.Drawing.SystemColors.Control
        Appearance41.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance41.BackGradientStyle = CType(4, Infragistics.Win.GradientStyle)
        ScrollBarLook7.Appearance = Appearance41
        Appearance42.BackColor = System.Drawing.SystemColors.Control
        Appearance42.BackColor2 = System.Drawing.Color.White
        Appearance42.BackGradientStyle = CType(4, Infragistics.Win.GradientStyle)
        ScrollBarLook7.TrackAppearance = Appearance42
        Me.FiltreCombo.DisplayLayout.ScrollBarLook = ScrollBarLook7
        Me.FiltreCombo.DisplayLayout.Scrollbars = CType(2, Infragistics.Win.UltraWinGrid.Scrollbars)
        Me.FiltreCombo.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.FiltreCombo.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.FiltreCombo.DisplayMember = "Nom"
        Me.FiltreCombo.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.FiltreCombo.DropDownWidth = 215
        Me.FiltreCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraGridBagLayoutManager1.SetIncludeInLayout(Me.FiltreCombo, False)
        Me.FiltreCombo.Location = New System.Drawing.Point(32, 26)
        Me.FiltreCombo.MaxDropDownItems = 55
        Me.FiltreCombo.Name = "FiltreCombo"
        Me.FiltreCombo.Size = New System.Drawing.Size(165, 20)
        Me.FiltreCombo.TabIndex = 108
        Me.FiltreCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.FiltreCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.FiltreCombo.ValueMember = "Nom"
        '
        'FiltreData
        '
        UltraDataColumn3.DataType = GetType(System.Drawing.Bitmap)
        UltraDataColumn4.DataType = GetType(System.UInt32)
        UltraDataColumn4.DefaultValue = CType(0, UInt32)
        UltraDataColumn5.DataType = GetType(System.Int32)
        UltraDataColumn5.DefaultValue = CType(0, Integer)
        Me.FiltreData.Band.Columns.AddRange(New Object() {UltraDataColumn1, UltraDataColumn2, UltraDataColumn3, UltraDataColumn4, UltraDataColumn5})
        Me.FiltreData.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Nom", "Toutes catégories", "Numero", "-1", "Nombre", CType(1, UInt32)})})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.UltraGridBagLayoutManager1.SetIncludeInLayout(Me.Label6, False)
        Me.Label6.Location = New System.Drawing.Point(0, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 107
        Me.Label6.Text = "Filtre:"
        '
        'AjoutDivision
        '
        Me.AjoutDivision.AcceptsFocus = False
        Appearance43.BackColor = System.Drawing.SystemColors.Control
        Appearance43.BackColor2 = System.Drawing.SystemColors.Control
        Appearance43.Image = 2
        Appearance43.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance43.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.AjoutDivision.Appearance = Appearance43
        Me.AjoutDivision.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        Appearance44.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance44.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.AjoutDivision.HotTrackAppearance = Appearance44
        Me.AjoutDivision.ImageList = Me.Icones
        Me.UltraGridBagLayoutManager1.SetIncludeInLayout(Me.AjoutDivision, False)
        Me.AjoutDivision.Location = New System.Drawing.Point(0, 0)
        Me.AjoutDivision.Name = "AjoutDivision"
        Me.AjoutDivision.Padding = New System.Drawing.Size(1, 0)
        Me.AjoutDivision.Size = New System.Drawing.Size(24, 24)
        Me.AjoutDivision.TabIndex = 0
        UltraToolTipInfo1.Enabled = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolTipInfo1.ToolTipText = "Ajouter des divisions"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.AjoutDivision, UltraToolTipInfo1)
        Me.AjoutDivision.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.AjoutDivision.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Icones
        '
        Me.Icones.ImageStream = CType(resources.GetObject("Icones.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Icones.TransparentColor = System.Drawing.Color.Transparent
        Me.Icones.Images.SetKeyName(0, "")
        Me.Icones.Images.SetKeyName(1, "")
        Me.Icones.Images.SetKeyName(2, "")
        Me.Icones.Images.SetKeyName(3, "")
        Me.Icones.Images.SetKeyName(4, "")
        Me.Icones.Images.SetKeyName(5, "")
        Me.Icones.Images.SetKeyName(6, "")
        Me.Icones.Images.SetKeyName(7, "")
        Me.Icones.Images.SetKeyName(8, "")
        Me.Icones.Images.SetKeyName(9, "")
        Me.Icones.Images.SetKeyName(10, "")
        Me.Icones.Images.SetKeyName(11, "")
        '
        'ModifieDiv
        '
        Me.ModifieDiv.AcceptsFocus = False
        Appearance45.BackColor = System.Drawing.SystemColors.Control
        Appearance45.BackColor2 = System.Drawing.SystemColors.Control
        Appearance45.Image = 3
        Appearance45.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance45.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.ModifieDiv.Appearance = Appearance45
        Me.ModifieDiv.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        Appearance46.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance46.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ModifieDiv.HotTrackAppearance = Appearance46
        Me.ModifieDiv.ImageList = Me.Icones
        Me.UltraGridBagLayoutManager1.SetIncludeInLayout(Me.ModifieDiv, False)
        Me.ModifieDiv.Location = New System.Drawing.Point(24, 0)
        Me.ModifieDiv.Name = "ModifieDiv"
        Me.ModifieDiv.ShowFocusRect = False
        Me.ModifieDiv.Size = New System.Drawing.Size(24, 24)
        Me.ModifieDiv.TabIndex = 1
        UltraToolTipInfo2.Enabled = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolTipInfo2.ToolTipText = "Modifier une division"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ModifieDiv, UltraToolTipInfo2)
        Me.ModifieDiv.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.ModifieDiv.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Supprimer
        '
        Me.Supprimer.AcceptsFocus = False
        Appearance47.BackColor = System.Drawing.SystemColors.Control
        Appearance47.BackColor2 = System.Drawing.SystemColors.Control
        Appearance47.Image = 1
        Appearance47.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance47.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.Supprimer.Appearance = Appearance47
        Me.Supprimer.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        Appearance48.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance48.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Supprimer.HotTrackAppearance = Appearance48
        Me.Supprimer.ImageList = Me.Icones
        Me.UltraGridBagLayoutManager1.SetIncludeInLayout(Me.Supprimer, False)
        Me.Supprimer.Location = New System.Drawing.Point(48, 0)
        Me.Supprimer.Name = "Supprimer"
        Me.Supprimer.Padding = New System.Drawing.Size(2, 0)
        Me.Supprimer.Size = New System.Drawing.Size(24, 24)
        Me.Supprimer.TabIndex = 2
        UltraToolTipInfo3.Enabled = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolTipInfo3.ToolTipText = "Supprimer"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.Supprimer, UltraToolTipInfo3)
        Me.Supprimer.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.Supprimer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Photos
        '
        Me.Photos.AcceptsFocus = False
        Appearance49.BackColor = System.Drawing.SystemColors.Control
        Appearance49.BackColor2 = System.Drawing.SystemColors.Control
        Appearance49.Image = 4
        Appearance49.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance49.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.Photos.Appearance = Appearance49
        Me.Photos.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        Appearance50.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance50.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Photos.HotTrackAppearance = Appearance50
        Me.Photos.ImageList = Me.Icones
        Me.UltraGridBagLayoutManager1.SetIncludeInLayout(Me.Photos, False)
        Me.Photos.Location = New System.Drawing.Point(72, 0)
        Me.Photos.Name = "Photos"
        Me.Photos.Padding = New System.Drawing.Size(2, 0)
        Me.Photos.Size = New System.Drawing.Size(24, 24)
        Me.Photos.TabIndex = 3
        UltraToolTipInfo4.Enabled = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolTipInfo4.ToolTipText = "Gérer les photos"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.Photos, UltraToolTipInfo4)
        Me.Photos.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.Photos.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'EtatBouton
        '
        Me.EtatBouton.AcceptsFocus = False
        Appearance51.BackColor = System.Drawing.Color.Transparent
        Appearance51.BackColor2 = System.Drawing.Color.Transparent
        Appearance51.Image = 7
        Appearance51.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance51.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.EtatBouton.Appearance = Appearance51
        Me.EtatBouton.BackColorInternal = System.Drawing.Color.Transparent
        Me.EtatBouton.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.EtatBouton, "EtatPopup")
        Appearance52.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance52.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.EtatBouton.HotTrackAppearance = Appearance52
        Me.EtatBouton.ImageList = Me.Icones
        Me.UltraGridBagLayoutManager1.SetIncludeInLayout(Me.EtatBouton, False)
        Me.EtatBouton.Location = New System.Drawing.Point(120, 0)
        Me.EtatBouton.Name = "EtatBouton"
        Me.EtatBouton.Padding = New System.Drawing.Size(2, 0)
        Me.EtatBouton.Size = New System.Drawing.Size(24, 24)
        Me.EtatBouton.TabIndex = 4
        UltraToolTipInfo5.Enabled = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolTipInfo5.ToolTipText = "État de la division"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.EtatBouton, UltraToolTipInfo5)
        Me.EtatBouton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.EtatBouton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Notes
        '
        Me.Notes.AcceptsFocus = False
        Appearance53.BackColor = System.Drawing.Color.Transparent
        Appearance53.BackColor2 = System.Drawing.Color.Transparent
        Appearance53.Image = 9
        Appearance53.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance53.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.Notes.Appearance = Appearance53
        Me.Notes.BackColorInternal = System.Drawing.Color.Transparent
        Me.Notes.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        Appearance54.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance54.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Notes.HotTrackAppearance = Appearance54
        Me.Notes.ImageList = Me.Icones
        Me.UltraGridBagLayoutManager1.SetIncludeInLayout(Me.Notes, False)
        Me.Notes.Location = New System.Drawing.Point(96, 0)
        Me.Notes.Name = "Notes"
        Me.Notes.Padding = New System.Drawing.Size(2, 0)
        Me.Notes.Size = New System.Drawing.Size(24, 24)
        Me.Notes.TabIndex = 12
        UltraToolTipInfo6.Enabled = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolTipInfo6.ToolTipText = "Notes"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.Notes, UltraToolTipInfo6)
        Me.Notes.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.Notes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'DescriptionPhotos
        '
        Me.DescriptionPhotos.AcceptsFocus = False
        Appearance55.BackColor = System.Drawing.Color.Transparent
        Appearance55.BackColor2 = System.Drawing.Color.Transparent
        Appearance55.Image = 10
        Appearance55.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance55.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.DescriptionPhotos.Appearance = Appearance55
        Me.DescriptionPhotos.BackColorInternal = System.Drawing.Color.Transparent
        Me.DescriptionPhotos.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        Appearance56.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance56.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.DescriptionPhotos.HotTrackAppearance = Appearance56
        Me.DescriptionPhotos.ImageList = Me.Icones
        Me.UltraGridBagLayoutManager1.SetIncludeInLayout(Me.DescriptionPhotos, False)
        Me.DescriptionPhotos.Location = New System.Drawing.Point(144, 0)
        Me.DescriptionPhotos.Name = "DescriptionPhotos"
        Me.DescriptionPhotos.Padding = New System.Drawing.Size(2, 0)
        Me.DescriptionPhotos.Size = New System.Drawing.Size(24, 24)
        Me.DescriptionPhotos.TabIndex = 6
        UltraToolTipInfo7.Enabled = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolTipInfo7.ToolTipText = "Description des photos"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.DescriptionPhotos, UltraToolTipInfo7)
        Me.DescriptionPhotos.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.DescriptionPhotos.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'GroupBoxProprietes
        '
        Appearance57.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance57.BackColor2 = System.Drawing.SystemColors.Control
        Appearance57.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.GroupBoxProprietes.Appearance = Appearance57
        Me.GroupBoxProprietes.BackColorInternal = System.Drawing.Color.Transparent
        Me.GroupBoxProprietes.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.GroupBoxProprietes.Controls.Add(Me.ModeGraphique)
        Me.GroupBoxProprietes.Controls.Add(Me.UltraTabControl1)
        Me.GroupBoxProprietes.Controls.Add(Me.UltraLabel1)
        Me.GroupBoxProprietes.Controls.Add(Me.ScreenShotShape)
        Me.GroupBoxProprietes.Controls.Add(Me.DataGridDimensionsPiPo)
        Me.GroupBoxProprietes.Location = New System.Drawing.Point(0, 20)
        Me.GroupBoxProprietes.Name = "GroupBoxProprietes"
        Me.GroupBoxProprietes.Size = New System.Drawing.Size(201, 355)
        Me.GroupBoxProprietes.TabIndex = 19
        '
        'ModeGraphique
        '
        Me.ModeGraphique.BackColor = System.Drawing.Color.Transparent
        Me.ModeGraphique.BackColorInternal = System.Drawing.Color.Transparent
        Me.ModeGraphique.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ModeGraphique.Checked = True
        Me.ModeGraphique.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ModeGraphique.Location = New System.Drawing.Point(94, 176)
        Me.ModeGraphique.Name = "ModeGraphique"
        Me.ModeGraphique.Size = New System.Drawing.Size(104, 20)
        Me.ModeGraphique.TabIndex = 1
        Me.ModeGraphique.Text = "Mode graphique"
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
    End Sub

#End Region

End Class
