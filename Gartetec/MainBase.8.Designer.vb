Partial Class MainBase
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée en utilisant le Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainBase))
        Dim UltraStatusPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraStatusPanel2 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel3 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel4 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel5 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel6 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel7 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel8 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim BoxPane1 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedLeft, New System.Guid("fcc829d5-9335-4ca5-be0a-0d97e97dd3bf"))
        Dim DockableControlPane1 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("967e91dd-8d5c-4f02-ac69-d9809971580c"), New System.Guid("59e7f480-1637-42d1-b243-f640434830df"), -1, New System.Guid("fcc829d5-9335-4ca5-be0a-0d97e97dd3bf"), 0)
        Dim DockableControlPane2 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("2beecb92-b166-424f-b2a4-aa7f5e039266"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("fcc829d5-9335-4ca5-be0a-0d97e97dd3bf"), -1)
        Dim DockAreaPane1 As New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.Floating, New System.Guid("59e7f480-1637-42d1-b243-f640434830df"))
        Dim BoxPane2 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedRight, New System.Guid("9969d1c1-7826-44f6-82bf-c9bbb7b3338a"))
        Dim DockableControlPane3 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("a3da3fd9-ec8f-45a8-b978-931db28f4823"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("9969d1c1-7826-44f6-82bf-c9bbb7b3338a"), -1)
        Dim DockAreaPane2 As New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedBottom, New System.Guid("2a5ca2e4-aa77-4a5c-a841-91cdf70b396b"))
        Dim DockableControlPane4 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("1afbbd3c-d26c-4191-9340-9e6c0ad97bae"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("2a5ca2e4-aa77-4a5c-a841-91cdf70b396b"), -1)
        Dim DockAreaPane3 As New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.Floating, New System.Guid("4325e522-df65-40af-95eb-0715fdbfbd78"))
        Dim DockAreaPane4 As New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedTop, New System.Guid("e8e19792-ba9f-4043-9ac1-7f24cf6ed81d"))
        Dim DockableControlPane5 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("5fb6cb92-8df1-4460-9eb8-39d6acc29834"), New System.Guid("4325e522-df65-40af-95eb-0715fdbfbd78"), -1, New System.Guid("e8e19792-ba9f-4043-9ac1-7f24cf6ed81d"), 0)
        Dim DockAreaPane5 As New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedRight, New System.Guid("e297be26-02d8-4a10-b9b7-e45d3a3c6dbb"))
        Dim DockableControlPane6 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("1505d6ce-fe70-4c25-9d62-d806d7de84b7"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("e297be26-02d8-4a10-b9b7-e45d3a3c6dbb"), -1)
        Dim DockAreaPane6 As New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedBottom, New System.Guid("f4360ea6-9d32-4263-8f13-dc171f9ba2cb"))
        Dim DockableControlPane7 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("64a438c4-c863-4e6d-a497-6947d52844f2"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("f4360ea6-9d32-4263-8f13-dc171f9ba2cb"), -1)
        Dim DockAreaPane7 As New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedBottom, New System.Guid("76b5ac92-fad1-4afd-853d-a15acd6dc4fb"))
        Dim DockAreaPane8 As New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.Floating, New System.Guid("aeca4b3c-c990-4478-a002-d917291ebe4c"))
        Dim DockableControlPane8 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("a4f84c8f-1535-44d9-b793-215b77c34e32"), New System.Guid("aeca4b3c-c990-4478-a002-d917291ebe4c"), -1, New System.Guid("76b5ac92-fad1-4afd-853d-a15acd6dc4fb"), 0)
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim UltraDataColumn6 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NoPiece")
        Dim UltraDataColumn7 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Nom")
        Dim UltraDataColumn8 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("CoutNoeud")
        Dim UltraDataColumn9 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("CoutEnfant")
        Dim UltraDataColumn10 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Type")
        Dim UltraDataColumn11 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Couleur")
        Dim UltraDataColumn12 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("ScreenShotForme")
        Dim UltraDataColumn13 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("ModeGraphique")
        Dim UltraDataColumn14 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("HauteurGraphique")
        Dim UltraDataColumn15 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("MursIntGraphique")
        Dim UltraDataColumn16 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Dimensions")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CalculatorButton1 As Infragistics.Win.UltraWinEditors.UltraWinCalc.CalculatorButton = New Infragistics.Win.UltraWinEditors.UltraWinCalc.CalculatorButton(15)
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 1")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataColumn17 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim UltraDataColumn18 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 1")
        '
        'UltraStatusBar1
        '
        Appearance1.TextHAlignAsString = "Left"
        UltraStatusPanel1.Appearance = Appearance1
        UltraStatusPanel1.Key = "CoutDivision"
        UltraStatusPanel1.Text = "Coût division: 5 000 000,00 $"
        UltraStatusPanel1.Width = 155
        UltraStatusPanel2.Key = "CoutProjet"
        UltraStatusPanel2.Text = "Coût projet : 5 000 000,00 $"
        UltraStatusPanel2.Width = 155
        UltraStatusPanel3.Control = Me.PanelPourcentFrais
        UltraStatusPanel3.Key = "PourcentFrais"
        UltraStatusPanel3.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.Control
        UltraStatusPanel3.Width = 178
        UltraStatusPanel4.Control = Me.PanelPourcentAdmin
        UltraStatusPanel4.Key = "PourcentAdmin"
        UltraStatusPanel4.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.Control
        UltraStatusPanel4.Width = 188
        UltraStatusPanel5.Control = Me.PanelPourcentProfit
        UltraStatusPanel5.Key = "PourcentProfit"
        UltraStatusPanel5.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.Control
        UltraStatusPanel5.Width = 178
        UltraStatusPanel6.Key = "Total"
        UltraStatusPanel6.Text = "Total: 0,00 $"
        UltraStatusPanel6.Width = 132
        UltraStatusPanel7.Control = Me.PanelPourcentDepr
        UltraStatusPanel7.Key = "PourcentDepr"
        UltraStatusPanel7.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.Control
        UltraStatusPanel7.Width = 128
        UltraStatusPanel8.Key = "TotalTTC"
        UltraStatusPanel8.Text = "Total TTC: 0,00 $"
        UltraStatusPanel8.Width = 147
        Me.UltraStatusBar1.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {UltraStatusPanel1, UltraStatusPanel2, UltraStatusPanel3, UltraStatusPanel4, UltraStatusPanel5, UltraStatusPanel6, UltraStatusPanel7, UltraStatusPanel8})
        Me.UltraStatusBar1.Size = New System.Drawing.Size(1008, 23)
        Me.UltraStatusBar1.TabIndex = 5
        Me.UltraStatusBar1.Text = "Gartetec v1.0 - Ajouter une division pour commencer"
        Me.UltraStatusBar1.WrapText = False
        '
        'UltraDockManager1
        '
        Me.UltraDockManager1.AnimationSpeed = CType(6, Infragistics.Win.UltraWinDock.AnimationSpeed)
        Me.UltraDockManager1.CompressUnpinnedTabs = False
        Appearance2.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.UltraDockManager1.DefaultPaneSettings.ActiveCaptionAppearance = Appearance2
        Appearance3.BackColor = System.Drawing.SystemColors.Control
        Me.UltraDockManager1.DefaultPaneSettings.Appearance = Appearance3
        Appearance4.BackColor = System.Drawing.SystemColors.ControlDark
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance4.ForeColor = System.Drawing.Color.Black
        Me.UltraDockManager1.DefaultPaneSettings.CaptionAppearance = Appearance4
        BoxPane1.DockedBefore = New System.Guid("59e7f480-1637-42d1-b243-f640434830df")
        DockableControlPane1.Control = Me.PanelArbreSalles
        DockableControlPane1.FlyoutSize = New System.Drawing.Size(213, -1)
        DockableControlPane1.Key = "Arbre"
        DockableControlPane1.OriginalControlBounds = New System.Drawing.Rectangle(320, 104, 328, 256)
        DockableControlPane1.Settings.AllowClose = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane1.Settings.AllowDockAsTab = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane1.Settings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane1.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane1.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane1.Settings.AllowDockTop = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane1.Settings.AllowDragging = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane1.Settings.AllowMaximize = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane1.Settings.AllowMinimize = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane1.Settings.AllowPin = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane1.Size = New System.Drawing.Size(100, 73)
        DockableControlPane1.Text = "Emplacement des pièces"
        DockableControlPane2.Control = Me.GroupBoxProprietes
        DockableControlPane2.Key = "ProprietesEtResultats"
        DockableControlPane2.OriginalControlBounds = New System.Drawing.Rectangle(280, 88, 280, 216)
        DockableControlPane2.Settings.AllowClose = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane2.Settings.AllowDockAsTab = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane2.Settings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane2.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane2.Settings.AllowDockTop = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane2.Settings.AllowDragging = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane2.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane2.Settings.AllowMaximize = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane2.Settings.AllowMinimize = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane2.Settings.AllowPin = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane2.Size = New System.Drawing.Size(100, 127)
        DockableControlPane2.Text = "Propriétés"
        BoxPane1.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane1, DockableControlPane2})
        BoxPane1.Settings.AllowClose = Infragistics.Win.DefaultableBoolean.[False]
        BoxPane1.Settings.AllowDockAsTab = Infragistics.Win.DefaultableBoolean.[False]
        BoxPane1.Settings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[False]
        BoxPane1.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        BoxPane1.Settings.AllowDockTop = Infragistics.Win.DefaultableBoolean.[False]
        BoxPane1.Settings.AllowDragging = Infragistics.Win.DefaultableBoolean.[False]
        BoxPane1.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        BoxPane1.Settings.AllowMaximize = Infragistics.Win.DefaultableBoolean.[False]
        BoxPane1.Settings.AllowMinimize = Infragistics.Win.DefaultableBoolean.[False]
        BoxPane1.Size = New System.Drawing.Size(201, 594)
        DockAreaPane1.DockedBefore = New System.Guid("9969d1c1-7826-44f6-82bf-c9bbb7b3338a")
        DockAreaPane1.FloatingLocation = New System.Drawing.Point(491, 322)
        DockAreaPane1.Size = New System.Drawing.Size(213, 227)
        BoxPane2.DockedBefore = New System.Guid("2a5ca2e4-aa77-4a5c-a841-91cdf70b396b")
        BoxPane2.Key = "ListeItems"
        DockableControlPane3.Control = Me.ItemsBar
        DockableControlPane3.FlyoutSize = New System.Drawing.Size(420, -1)
        DockableControlPane3.Key = "ListeItems"
        DockableControlPane3.OriginalControlBounds = New System.Drawing.Rectangle(400, 72, 448, 400)
        DockableControlPane3.Pinned = False
        DockableControlPane3.Settings.AllowClose = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane3.Settings.AllowDragging = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane3.Size = New System.Drawing.Size(100, 100)
        DockableControlPane3.Text = "Items"
        BoxPane2.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane3})
        BoxPane2.Size = New System.Drawing.Size(420, 623)
        DockAreaPane2.DockedBefore = New System.Guid("4325e522-df65-40af-95eb-0715fdbfbd78")
        DockAreaPane2.Key = "Verification"
        DockableControlPane4.Closed = True
        DockableControlPane4.Control = Me.Verification
        DockableControlPane4.Key = "Verification"
        DockableControlPane4.OriginalControlBounds = New System.Drawing.Rectangle(216, 72, 784, 256)
        DockableControlPane4.Settings.AllowClose = Infragistics.Win.DefaultableBoolean.[True]
        DockableControlPane4.Settings.AllowPin = Infragistics.Win.DefaultableBoolean.[True]
        DockableControlPane4.Size = New System.Drawing.Size(100, 100)
        DockableControlPane4.Text = "Vérification du projet"
        DockAreaPane2.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane4})
        DockAreaPane2.Size = New System.Drawing.Size(784, 229)
        DockAreaPane3.DockedBefore = New System.Guid("e8e19792-ba9f-4043-9ac1-7f24cf6ed81d")
        DockAreaPane3.FloatingLocation = New System.Drawing.Point(250, 254)
        DockAreaPane3.Size = New System.Drawing.Size(487, 178)
        DockAreaPane3.Text = "Rechercher/remplacer"
        DockAreaPane4.DockedBefore = New System.Guid("e297be26-02d8-4a10-b9b7-e45d3a3c6dbb")
        DockAreaPane4.FloatingLocation = New System.Drawing.Point(250, 254)
        DockableControlPane5.Closed = True
        DockableControlPane5.Control = Me.UltraGroupBox1
        DockableControlPane5.Key = "Rechercher"
        DockableControlPane5.OriginalControlBounds = New System.Drawing.Rectangle(200, 120, 804, 232)
        DockableControlPane5.Size = New System.Drawing.Size(100, 100)
        DockableControlPane5.Text = "Rechercher/remplacer (texte)"
        DockAreaPane4.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane5})
        DockAreaPane4.Size = New System.Drawing.Size(784, 162)
        DockAreaPane4.Text = "Rechercher/remplacer"
        DockAreaPane5.DockedBefore = New System.Guid("f4360ea6-9d32-4263-8f13-dc171f9ba2cb")
        DockAreaPane5.Key = "PortesFenetres"
        DockableControlPane6.Control = Me.PanelPortesFenetres
        DockableControlPane6.FlyoutSize = New System.Drawing.Size(362, -1)
        DockableControlPane6.Key = "BarreCalcul"
        DockableControlPane6.OriginalControlBounds = New System.Drawing.Rectangle(424, 72, 320, 464)
        DockableControlPane6.Pinned = False
        DockableControlPane6.Settings.AllowClose = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane6.Settings.AllowDragging = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane6.Size = New System.Drawing.Size(100, 100)
        DockableControlPane6.Text = "Feuilles de calcul (macros)"
        DockAreaPane5.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane6})
        DockAreaPane5.Size = New System.Drawing.Size(272, 623)
        DockAreaPane6.DockedBefore = New System.Guid("76b5ac92-fad1-4afd-853d-a15acd6dc4fb")
        DockableControlPane7.Closed = True
        DockableControlPane7.Control = Me.UltraGroupBox4
        DockableControlPane7.Key = "RechercherQteCout"
        DockableControlPane7.OriginalControlBounds = New System.Drawing.Rectangle(160, 80, 488, 232)
        DockableControlPane7.Size = New System.Drawing.Size(100, 100)
        DockableControlPane7.Text = "Rechercher/remplacer (quantité et coût unitaire)"
        DockAreaPane6.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane7})
        DockAreaPane6.Size = New System.Drawing.Size(784, 249)
        DockAreaPane7.DockedBefore = New System.Guid("aeca4b3c-c990-4478-a002-d917291ebe4c")
        DockAreaPane7.FloatingLocation = New System.Drawing.Point(370, 163)
        DockAreaPane7.Size = New System.Drawing.Size(804, 142)
        DockAreaPane8.FloatingLocation = New System.Drawing.Point(252, 99)
        DockAreaPane8.Key = "FloatingAjoutDivision"
        DockableControlPane8.Closed = True
        DockableControlPane8.Control = Me.FloatingAjoutDivision
        DockableControlPane8.Key = "FloatingAjoutDivision"
        DockableControlPane8.OriginalControlBounds = New System.Drawing.Rectangle(252, 104, 344, 184)
        DockableControlPane8.Size = New System.Drawing.Size(100, 100)
        DockableControlPane8.Text = "Ajout d'une division"
        DockAreaPane8.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane8})
        DockAreaPane8.Size = New System.Drawing.Size(496, 142)
        Me.UltraDockManager1.DockAreas.AddRange(New Infragistics.Win.UltraWinDock.DockAreaPane() {BoxPane1, DockAreaPane1, BoxPane2, DockAreaPane2, DockAreaPane3, DockAreaPane4, DockAreaPane5, DockAreaPane6, DockAreaPane7, DockAreaPane8})
        Me.UltraDockManager1.HostControl = Me
        Me.UltraDockManager1.ShowDisabledButtons = False
        Me.UltraDockManager1.ShowMenuButton = Infragistics.Win.DefaultableBoolean.[False]
        Appearance8.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance8.BorderColor = System.Drawing.SystemColors.Control
        Me.UltraDockManager1.SplitterBarAppearance = Appearance8
        Me.UltraDockManager1.SplitterBarWidth = 2
        Me.UltraDockManager1.UnpinnedTabStyle = CType(10, Infragistics.Win.UltraWinTabs.TabStyle)
        Me.UltraDockManager1.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraDockManager1.WindowStyle = CType(4, Infragistics.Win.UltraWinDock.WindowStyle)
        '
        '_frmPrinUnpinnedTabAreaLeft
        '
        Me._frmPrinUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._frmPrinUnpinnedTabAreaLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmPrinUnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 77)
        Me._frmPrinUnpinnedTabAreaLeft.Name = "_frmPrinUnpinnedTabAreaLeft"
        Me._frmPrinUnpinnedTabAreaLeft.Owner = Me.UltraDockManager1
        Me._frmPrinUnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 594)
        Me._frmPrinUnpinnedTabAreaLeft.TabIndex = 6
        '
        '_frmPrinUnpinnedTabAreaRight
        '
        Me._frmPrinUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._frmPrinUnpinnedTabAreaRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmPrinUnpinnedTabAreaRight.Location = New System.Drawing.Point(987, 77)
        Me._frmPrinUnpinnedTabAreaRight.Name = "_frmPrinUnpinnedTabAreaRight"
        Me._frmPrinUnpinnedTabAreaRight.Owner = Me.UltraDockManager1
        Me._frmPrinUnpinnedTabAreaRight.Size = New System.Drawing.Size(21, 594)
        Me._frmPrinUnpinnedTabAreaRight.TabIndex = 7
        '
        '_frmPrinUnpinnedTabAreaTop
        '
        Me._frmPrinUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._frmPrinUnpinnedTabAreaTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmPrinUnpinnedTabAreaTop.Location = New System.Drawing.Point(0, 77)
        Me._frmPrinUnpinnedTabAreaTop.Name = "_frmPrinUnpinnedTabAreaTop"
        Me._frmPrinUnpinnedTabAreaTop.Owner = Me.UltraDockManager1
        Me._frmPrinUnpinnedTabAreaTop.Size = New System.Drawing.Size(987, 0)
        Me._frmPrinUnpinnedTabAreaTop.TabIndex = 8
        '
        '_frmPrinUnpinnedTabAreaBottom
        '
        Me._frmPrinUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._frmPrinUnpinnedTabAreaBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmPrinUnpinnedTabAreaBottom.Location = New System.Drawing.Point(0, 671)
        Me._frmPrinUnpinnedTabAreaBottom.Name = "_frmPrinUnpinnedTabAreaBottom"
        Me._frmPrinUnpinnedTabAreaBottom.Owner = Me.UltraDockManager1
        Me._frmPrinUnpinnedTabAreaBottom.Size = New System.Drawing.Size(987, 0)
        Me._frmPrinUnpinnedTabAreaBottom.TabIndex = 9
        '
        '_frmPrinAutoHideControl
        '
        Me._frmPrinAutoHideControl.Controls.Add(Me.DockableWindow7)
        Me._frmPrinAutoHideControl.Controls.Add(Me.DockableWindow6)
        Me._frmPrinAutoHideControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmPrinAutoHideControl.Location = New System.Drawing.Point(973, 48)
        Me._frmPrinAutoHideControl.Name = "_frmPrinAutoHideControl"
        Me._frmPrinAutoHideControl.Owner = Me.UltraDockManager1
        Me._frmPrinAutoHideControl.Size = New System.Drawing.Size(14, 623)
        Me._frmPrinAutoHideControl.TabIndex = 10
        '
        'DockableWindow5
        '
        Me.DockableWindow5.Controls.Add(Me.PanelArbreSalles)
        Me.DockableWindow5.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow5.Name = "DockableWindow5"
        Me.DockableWindow5.Owner = Me.UltraDockManager1
        Me.DockableWindow5.Size = New System.Drawing.Size(201, 217)
        Me.DockableWindow5.TabIndex = 115
        '
        'DockableWindow1
        '
        Me.DockableWindow1.Controls.Add(Me.GroupBoxProprietes)
        Me.DockableWindow1.Location = New System.Drawing.Point(0, 219)
        Me.DockableWindow1.Name = "DockableWindow1"
        Me.DockableWindow1.Owner = Me.UltraDockManager1
        Me.DockableWindow1.Size = New System.Drawing.Size(201, 375)
        Me.DockableWindow1.TabIndex = 116
        '
        'DockableWindow7
        '
        Me.DockableWindow7.Controls.Add(Me.ItemsBar)
        Me.DockableWindow7.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow7.Name = "DockableWindow7"
        Me.DockableWindow7.Owner = Me.UltraDockManager1
        Me.DockableWindow7.Size = New System.Drawing.Size(201, 217)
        Me.DockableWindow7.TabIndex = 117
        '
        'DockableWindow3
        '
        Me.DockableWindow3.Controls.Add(Me.Verification)
        Me.DockableWindow3.Location = New System.Drawing.Point(0, 219)
        Me.DockableWindow3.Name = "DockableWindow3"
        Me.DockableWindow3.Owner = Me.UltraDockManager1
        Me.DockableWindow3.Size = New System.Drawing.Size(201, 375)
        Me.DockableWindow3.TabIndex = 118
        '
        'DockableWindow2
        '
        Me.DockableWindow2.Controls.Add(Me.UltraGroupBox1)
        Me.DockableWindow2.Location = New System.Drawing.Point(0, 219)
        Me.DockableWindow2.Name = "DockableWindow2"
        Me.DockableWindow2.Owner = Me.UltraDockManager1
        Me.DockableWindow2.Size = New System.Drawing.Size(201, 375)
        Me.DockableWindow2.TabIndex = 119
        '
        'DockableWindow6
        '
        Me.DockableWindow6.Controls.Add(Me.PanelPortesFenetres)
        Me.DockableWindow6.Location = New System.Drawing.Point(0, 229)
        Me.DockableWindow6.Name = "DockableWindow6"
        Me.DockableWindow6.Owner = Me.UltraDockManager1
        Me.DockableWindow6.Size = New System.Drawing.Size(201, 394)
        Me.DockableWindow6.TabIndex = 120
        '
        'DockableWindow8
        '
        Me.DockableWindow8.Controls.Add(Me.UltraGroupBox4)
        Me.DockableWindow8.Location = New System.Drawing.Point(-10000, 0)
        Me.DockableWindow8.Name = "DockableWindow8"
        Me.DockableWindow8.Owner = Me.UltraDockManager1
        Me.DockableWindow8.Size = New System.Drawing.Size(784, 249)
        Me.DockableWindow8.TabIndex = 121
        '
        'DockableWindow4
        '
        Me.DockableWindow4.Controls.Add(Me.FloatingAjoutDivision)
        Me.DockableWindow4.Location = New System.Drawing.Point(-10000, 0)
        Me.DockableWindow4.Name = "DockableWindow4"
        Me.DockableWindow4.Owner = Me.UltraDockManager1
        Me.DockableWindow4.Size = New System.Drawing.Size(496, 142)
        Me.DockableWindow4.TabIndex = 122
        '
        'UltraTabbedMdiManager1
        '
        Me.UltraTabbedMdiManager1.MdiParent = Me
        Me.UltraTabbedMdiManager1.TabGroupSettings.CloseButtonLocation = CType(1, Infragistics.Win.UltraWinTabs.TabCloseButtonLocation)
        Me.UltraTabbedMdiManager1.TabGroupSettings.ShowTabListButton = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraTabbedMdiManager1.TabGroupSettings.TabHeight = 16
        Me.UltraTabbedMdiManager1.TabSettings.AllowClose = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraTabbedMdiManager1.TabSettings.AllowDrag = CType(1, Infragistics.Win.UltraWinTabbedMdi.MdiTabDragStyle)
        Appearance9.FontData.SizeInPoints = 8.5!
        Me.UltraTabbedMdiManager1.TabSettings.TabAppearance = Appearance9
        Me.UltraTabbedMdiManager1.ViewStyle = Infragistics.Win.UltraWinTabbedMdi.ViewStyle.Office2003
        '
        'UltraGridBagLayoutManager1
        '
        Me.UltraGridBagLayoutManager1.ContainerControl = Me.PanelArbreSalles
        '
        'WindowDockingArea3
        '
        Me.WindowDockingArea3.Controls.Add(Me.DockableWindow5)
        Me.WindowDockingArea3.Controls.Add(Me.DockableWindow1)
        Me.WindowDockingArea3.Dock = System.Windows.Forms.DockStyle.Left
        Me.WindowDockingArea3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea3.Location = New System.Drawing.Point(0, 77)
        Me.WindowDockingArea3.Name = "WindowDockingArea3"
        Me.WindowDockingArea3.Owner = Me.UltraDockManager1
        Me.WindowDockingArea3.Size = New System.Drawing.Size(203, 594)
        Me.WindowDockingArea3.TabIndex = 0
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        Me.UltraToolTipManager1.DisplayStyle = CType(0, Infragistics.Win.ToolTipDisplayStyle)
        '
        'AjoutDiv_Pieces
        '
        Me.AjoutDiv_Pieces.Band.Columns.AddRange(New Object() {UltraDataColumn1})
        Me.AjoutDiv_Pieces.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Corridor"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Cuisine"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Cuisinette"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Entrée"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Passage"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Salle de bain"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Salle de dîner"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Salle d'eau"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Salle familiale"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Salle de lavage"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Salle de maquillage"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Salle de séjour"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Salon"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Solarium"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Laveuse-sécheuse"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Toilette"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Bain tourbillon"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Bibliothèque"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Chambre des maîtres"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Chambre Garçon"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Chambre Fille"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Chambre Bébé"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Chambre Avant"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Chambre Avant gauche"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Chambre Avant droit"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Chambre Arrière"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Chambre Arrière gauche"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Chambre Arrière droit"})})
        '
        'WindowDockingArea5
        '
        Me.WindowDockingArea5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WindowDockingArea5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea5.Location = New System.Drawing.Point(4, 4)
        Me.WindowDockingArea5.Name = "WindowDockingArea5"
        Me.WindowDockingArea5.Owner = Me.UltraDockManager1
        Me.WindowDockingArea5.Size = New System.Drawing.Size(213, 227)
        Me.WindowDockingArea5.TabIndex = 0
        '
        'AjoutDiv_Batiments
        '
        Me.AjoutDiv_Batiments.Band.Columns.AddRange(New Object() {UltraDataColumn2})
        Me.AjoutDiv_Batiments.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Bâtiment principal"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Annexe"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Garage"})})
        '
        'AjoutDiv_Appart
        '
        Me.AjoutDiv_Appart.Band.Columns.AddRange(New Object() {UltraDataColumn3})
        Me.AjoutDiv_Appart.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Appart. # 1"})})
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "bfx"
        Me.OpenFileDialog1.Filter = "Projets Bâtisoft (*.bfx)|*.bfx|Tous les fichiers (*.*)|*.*"
        Me.OpenFileDialog1.Title = "Ouvrir un projet..."
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "bfx"
        Me.SaveFileDialog1.Filter = "Projets Bâtisoft (*.bfx)|*.bfx"
        Me.SaveFileDialog1.Title = "Enregistrer sous..."
        '
        'AjoutDiv_Copy
        '
        Me.AjoutDiv_Copy.Band.Columns.AddRange(New Object() {UltraDataColumn4})
        Me.AjoutDiv_Copy.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Bâtiment principal"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Annexe"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Garage"})})
        '
        'Carreaute
        '
        Me.Carreaute.ImageStream = CType(resources.GetObject("Carreaute.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Carreaute.TransparentColor = System.Drawing.Color.Transparent
        Me.Carreaute.Images.SetKeyName(0, "")
        '
        'UltraGridBagLayoutManagerPortesFen
        '
        Me.UltraGridBagLayoutManagerPortesFen.ContainerControl = Me.PanelPortesFenetres
        '
        'rideau
        '
        Me.rideau.Location = New System.Drawing.Point(441, 164)
        Me.rideau.Name = "rideau"
        Me.rideau.Size = New System.Drawing.Size(200, 100)
        Me.rideau.TabIndex = 76
        '
        'AjoutDiv_StDiv
        '
        Me.AjoutDiv_StDiv.Band.Columns.AddRange(New Object() {UltraDataColumn5})
        Me.AjoutDiv_StDiv.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Aménagement extérieur"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Plomberie"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Électricité"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Démolition"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Toiture"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Fondations"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Revêtement extérieur"})})
        '
        'DataPieces
        '
        UltraDataColumn6.DataType = GetType(Integer)
        UltraDataColumn8.DataType = GetType(Double)
        UltraDataColumn9.DataType = GetType(Double)
        UltraDataColumn12.DataType = GetType(System.Drawing.Bitmap)
        UltraDataColumn13.DataType = GetType(Boolean)
        UltraDataColumn14.DataType = GetType(Double)
        UltraDataColumn15.DataType = GetType(Double)
        UltraDataColumn16.DataType = GetType(Object)
        Me.DataPieces.Band.Columns.AddRange(New Object() {UltraDataColumn6, UltraDataColumn7, UltraDataColumn8, UltraDataColumn9, UltraDataColumn10, UltraDataColumn11, UltraDataColumn12, UltraDataColumn13, UltraDataColumn14, UltraDataColumn15, UltraDataColumn16})
        '
        'CalcuBoutonW
        '
        Me.CalcuBoutonW.AcceptsFocus = False
        Me.CalcuBoutonW.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Appearance10.BackColor2 = System.Drawing.Color.Transparent
        Appearance10.BorderColor = System.Drawing.Color.Transparent
        Appearance10.Image = 10
        Me.CalcuBoutonW.Appearance = Appearance10
        Me.CalcuBoutonW.BackColorInternal = System.Drawing.SystemColors.Control
        Me.CalcuBoutonW.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.CalcuBoutonW.HotTrackAppearance = Appearance11
        Me.CalcuBoutonW.ImageList = Me.IconesOutils
        Me.CalcuBoutonW.ImageSize = New System.Drawing.Size(14, 14)
        Me.CalcuBoutonW.Location = New System.Drawing.Point(1067, 1)
        Me.CalcuBoutonW.Name = "CalcuBoutonW"
        Me.CalcuBoutonW.Size = New System.Drawing.Size(17, 18)
        Me.CalcuBoutonW.TabIndex = 94
        Me.CalcuBoutonW.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.CalcuBoutonW.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.CalcuBoutonW.Visible = False
        '
        'UltraCalculatorDropDown2
        '
        Appearance21.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.UltraCalculatorDropDown2.Appearance = Appearance21
        Me.UltraCalculatorDropDown2.AutoSize = False
        CalculatorButton1.Key = "."
        CalculatorButton1.KeyCodeAlternateValue = 190
        CalculatorButton1.KeyCodeValue = 110
        CalculatorButton1.Text = ","
        Me.UltraCalculatorDropDown2.Buttons.AddRange(New Infragistics.Win.UltraWinEditors.UltraWinCalc.CalculatorButton() {CalculatorButton1})
        Me.UltraCalculatorDropDown2.DropDownButtonAlignment = CType(1, Infragistics.Win.ButtonAlignment)
        Me.UltraCalculatorDropDown2.Location = New System.Drawing.Point(1008, 2)
        Me.UltraCalculatorDropDown2.Name = "UltraCalculatorDropDown2"
        Me.UltraCalculatorDropDown2.Size = New System.Drawing.Size(10, 10)
        Me.UltraCalculatorDropDown2.TabIndex = 100
        Me.UltraCalculatorDropDown2.Text = "UltraCalculatorDropDown2"
        Me.UltraCalculatorDropDown2.Visible = False
        '
        'ModeCombo
        '
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.ModeCombo.Appearance = Appearance5
        Me.ModeCombo.AutoSize = False
        Appearance6.BackColor = System.Drawing.SystemColors.Control
        Appearance6.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance6.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.ModeCombo.ButtonAppearance = Appearance6
        Me.ModeCombo.DataMember = "Band 0"
        Me.ModeCombo.DataSource = Me.ModeData
        Appearance7.BorderColor = System.Drawing.Color.LightGray
        Me.ModeCombo.DisplayLayout.Appearance = Appearance7
        Me.ModeCombo.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.ColHeadersVisible = False
        UltraGridColumn5.AutoCompleteMode = CType(2, Infragistics.Win.AutoCompleteMode)
        UltraGridColumn5.Header.VisiblePosition = 0
        UltraGridColumn5.Hidden = True
        UltraGridColumn5.Width = 131
        UltraGridColumn6.AutoCompleteMode = CType(2, Infragistics.Win.AutoCompleteMode)
        UltraGridColumn6.Header.VisiblePosition = 1
        UltraGridColumn6.Width = 131
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn5, UltraGridColumn6})
        UltraGridBand1.GroupHeadersVisible = False
        Me.ModeCombo.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.ModeCombo.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance12.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance12.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.BorderColor = System.Drawing.SystemColors.Window
        Me.ModeCombo.DisplayLayout.GroupByBox.Appearance = Appearance12
        Appearance13.ForeColor = System.Drawing.SystemColors.GrayText
        Me.ModeCombo.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance13
        Me.ModeCombo.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance14.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance14.BackColor2 = System.Drawing.SystemColors.Control
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance14.ForeColor = System.Drawing.SystemColors.GrayText
        Me.ModeCombo.DisplayLayout.GroupByBox.PromptAppearance = Appearance14
        Me.ModeCombo.DisplayLayout.MaxColScrollRegions = 1
        Me.ModeCombo.DisplayLayout.MaxRowScrollRegions = 1
        Appearance15.BackColor = System.Drawing.SystemColors.Window
        Appearance15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ModeCombo.DisplayLayout.Override.ActiveCellAppearance = Appearance15
        Appearance16.BackColor = System.Drawing.SystemColors.Window
        Appearance16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ModeCombo.DisplayLayout.Override.ActiveRowAppearance = Appearance16
        Me.ModeCombo.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.ModeCombo.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance17.BackColor = System.Drawing.SystemColors.Window
        Me.ModeCombo.DisplayLayout.Override.CardAreaAppearance = Appearance17
        Me.ModeCombo.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.ModeCombo.DisplayLayout.Override.CellPadding = 0
        Appearance18.BackColor = System.Drawing.SystemColors.Control
        Appearance18.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance18.BorderColor = System.Drawing.SystemColors.Window
        Me.ModeCombo.DisplayLayout.Override.GroupByRowAppearance = Appearance18
        Appearance19.BackColor = System.Drawing.SystemColors.Highlight
        Appearance19.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.ModeCombo.DisplayLayout.Override.HotTrackCellAppearance = Appearance19
        Me.ModeCombo.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance20.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ModeCombo.DisplayLayout.Override.TemplateAddRowAppearance = Appearance20
        Me.ModeCombo.DisplayLayout.Scrollbars = CType(0, Infragistics.Win.UltraWinGrid.Scrollbars)
        Me.ModeCombo.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ModeCombo.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ModeCombo.DisplayMember = "Column 1"
        Me.ModeCombo.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ModeCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModeCombo.Location = New System.Drawing.Point(44, 2)
        Me.ModeCombo.MaxDropDownItems = 55
        Me.ModeCombo.Name = "ModeCombo"
        Me.ModeCombo.Size = New System.Drawing.Size(133, 20)
        Me.ModeCombo.TabIndex = 107
        Me.ModeCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.ModeCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.ModeCombo.ValueMember = "Column 0"
        '
        'ModeData
        '
        Me.ModeData.Band.Columns.AddRange(New Object() {UltraDataColumn17, UltraDataColumn18})
        Me.ModeData.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "FILTER_OFF", "Column 1", "Rénovations"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "FILTER_ON", "Column 1", "Construction neuve"})})
        '
        'PanelMode
        '
        Me.PanelMode.Controls.Add(Me.ModeCombo)
        Me.PanelMode.Controls.Add(Me.Label5)
        Me.PanelMode.Location = New System.Drawing.Point(320, 297)
        Me.PanelMode.Name = "PanelMode"
        Me.PanelMode.Size = New System.Drawing.Size(179, 23)
        Me.PanelMode.TabIndex = 108
        Me.PanelMode.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 13)
        Me.Label5.TabIndex = 108
        Me.Label5.Text = "Mode:"
        '
        'WindowDockingArea2
        '
        Me.WindowDockingArea2.Dock = System.Windows.Forms.DockStyle.Right
        Me.WindowDockingArea2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea2.Location = New System.Drawing.Point(585, 48)
        Me.WindowDockingArea2.Name = "WindowDockingArea2"
        Me.WindowDockingArea2.Owner = Me.UltraDockManager1
        Me.WindowDockingArea2.Size = New System.Drawing.Size(422, 623)
        Me.WindowDockingArea2.TabIndex = 30
    End Sub
End Class
