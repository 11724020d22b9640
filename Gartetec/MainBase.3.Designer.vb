Partial Class MainBase
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l’aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l’aide de l’éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainBase))
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim EditorButton2 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim EditorButton3 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim EditorButton4 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarItem1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarGroup2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarItem2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance1_ As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2_ As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3_ As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.surfacePlancher = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.surfacePlafond = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.surfaceMurs = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.perimetre = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.PlusAjuPlafond = New Infragistics.Win.Misc.UltraButton()
        Me.PlusAjuPlancher = New Infragistics.Win.Misc.UltraButton()
        Me.PlusAjuMurs = New Infragistics.Win.Misc.UltraButton()
        Me.MoinsAjuMurs = New Infragistics.Win.Misc.UltraButton()
        Me.PlusAjuPerimetre = New Infragistics.Win.Misc.UltraButton()
        Me.aju_surfacePlancher = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.CalcuImages = New System.Windows.Forms.ImageList(Me.components)
        Me.MoinsAjuPlancher = New Infragistics.Win.Misc.UltraButton()
        Me.MoinsAjuPlafond = New Infragistics.Win.Misc.UltraButton()
        Me.aju_surfacePlafond = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.aju_surfaceMurs = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.aju_perimetre = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.MoinsAjuPerimetre = New Infragistics.Win.Misc.UltraButton()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.ListeItems = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        Me.IconesActions = New System.Windows.Forms.ImageList(Me.components)
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl11 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl12 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl13 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl14 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl15 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl16 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl17 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl18 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl19 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl20 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl21 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl22 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl23 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl24 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl25 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl26 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl27 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl28 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl29 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl30 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl31 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl32 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl40 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl33 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl34 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.PanelPourcentFrais = New System.Windows.Forms.Panel()
        Me.PourcentFraisCombo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.fraisValeur = New System.Windows.Forms.Label()
        Me.PanelPourcentAdmin = New System.Windows.Forms.Panel()
        Me.PourcentAdminCombo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.adminValeur = New System.Windows.Forms.Label()
        Me.PanelPourcentProfit = New System.Windows.Forms.Panel()
        Me.PourcentProfitCombo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.profitValeur = New System.Windows.Forms.Label()
        Me.PanelPourcentDepr = New System.Windows.Forms.Panel()
        Me.PourcentDeprCombo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PanelArbreSalles = New System.Windows.Forms.Panel()
        Me.Pieces = New Infragistics.Win.UltraWinTree.UltraTree()
        Me.RougeJauneVert = New System.Windows.Forms.ImageList(Me.components)
        Me.FiltreCombo = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.FiltreData = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.AjoutDivision = New Infragistics.Win.Misc.UltraButton()
        Me.Icones = New System.Windows.Forms.ImageList(Me.components)
        Me.ModifieDiv = New Infragistics.Win.Misc.UltraButton()
        Me.Supprimer = New Infragistics.Win.Misc.UltraButton()
        Me.Photos = New Infragistics.Win.Misc.UltraButton()
        Me.EtatBouton = New Infragistics.Win.Misc.UltraButton()
        Me.Notes = New Infragistics.Win.Misc.UltraButton()
        Me.DescriptionPhotos = New Infragistics.Win.Misc.UltraButton()
        Me.GroupBoxProprietes = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ModeGraphique = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.ScreenShotShape = New System.Windows.Forms.PictureBox()
        Me.DataGridDimensionsPiPo = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.DimensionsPiPo = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.ItemsBar = New System.Windows.Forms.Panel()
        Me.SupprimerItem = New Infragistics.Win.Misc.UltraButton()
        Me.AjoutItemBarreBouton = New Infragistics.Win.Misc.UltraButton()
        Me.ListeItemsTabs = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.IconesBarreItem = New System.Windows.Forms.ImageList(Me.components)
        Me.ModeSuppression = New System.Windows.Forms.Label()
        Me.Verification = New Infragistics.Win.Misc.UltraGroupBox()
        Me.VerificationBouton = New Infragistics.Win.Misc.UltraButton()
        Me.TableauVerification = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.VerificationErreurs = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChampRechercheCombo = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.ChampRecherche = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.ValeurRecherchee = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel()
        Me.BoutonSuivant = New Infragistics.Win.Misc.UltraButton()
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.ValeurRemplacement = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.BoutonRemplacer = New Infragistics.Win.Misc.UltraButton()
        Me.BoutonRemplacerTout = New Infragistics.Win.Misc.UltraButton()
        Me.PanelPortesFenetres = New System.Windows.Forms.Panel()
        Me.SupprimerPorte = New Infragistics.Win.Misc.UltraButton()
        Me.AjoutPorteBarreBouton = New Infragistics.Win.Misc.UltraButton()
        Me.BarreCalcul = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        Me.ModeSuppressionPorte = New System.Windows.Forms.Label()
        Me.UltraGroupBox4 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraGroupBox5 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.QteRecherchee = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel()
        Me.DescriptionActivite = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel16 = New Infragistics.Win.Misc.UltraLabel()
        Me.CoutRecherche = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ComboTypeCout = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.TypeCouts = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.BoutonSuivantQte = New Infragistics.Win.Misc.UltraButton()
        Me.UltraGroupBox6 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.QteRemplacee = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel17 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel18 = New Infragistics.Win.Misc.UltraLabel()
        Me.CoutRemplace = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.BoutonRemplacerQte = New Infragistics.Win.Misc.UltraButton()
        Me.BoutonRemplacerToutQte = New Infragistics.Win.Misc.UltraButton()
        Me.FloatingAjoutDivision = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Aide = New Infragistics.Win.Misc.UltraButton()
        Me.ComboNom = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.AjoutDiv_Niveaux = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.ComboParent = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.AjoutDiv_Parents = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.OK = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.ComboType = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.AjoutDiv_Divisions = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.ComboGardeRobe = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.AjoutDiv_GardeRobes = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.CalcuPanel = New System.Windows.Forms.Panel()
        Me.CalcuBouton = New Infragistics.Win.Misc.UltraButton()
        Me.IconesOutils = New System.Windows.Forms.ImageList(Me.components)
        Me.UltraCalculatorDropDown1 = New Infragistics.Win.UltraWinEditors.UltraWinCalc.UltraCalculatorDropDown()
        Me.Dimensions = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me._frmPrin_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._frmPrin_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmPrin_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmPrin_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraStatusBar1 = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar()
        Me.UltraDockManager1 = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._frmPrinUnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea()
        Me._frmPrinUnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea()
        Me._frmPrinUnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea()
        Me._frmPrinUnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea()
        Me._frmPrinAutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl()
        Me.DockableWindow5 = New Infragistics.Win.UltraWinDock.DockableWindow()
        Me.DockableWindow1 = New Infragistics.Win.UltraWinDock.DockableWindow()
        Me.DockableWindow7 = New Infragistics.Win.UltraWinDock.DockableWindow()
        Me.DockableWindow3 = New Infragistics.Win.UltraWinDock.DockableWindow()
        Me.DockableWindow2 = New Infragistics.Win.UltraWinDock.DockableWindow()
        Me.DockableWindow6 = New Infragistics.Win.UltraWinDock.DockableWindow()
        Me.DockableWindow8 = New Infragistics.Win.UltraWinDock.DockableWindow()
        Me.DockableWindow4 = New Infragistics.Win.UltraWinDock.DockableWindow()
        Me.UltraTabbedMdiManager1 = New Infragistics.Win.UltraWinTabbedMdi.UltraTabbedMdiManager(Me.components)
        Me.UltraGridBagLayoutManager1 = New Infragistics.Win.Misc.UltraGridBagLayoutManager(Me.components)
        Me.WindowDockingArea3 = New Infragistics.Win.UltraWinDock.WindowDockingArea()
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.AjoutDiv_Pieces = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.WindowDockingArea5 = New Infragistics.Win.UltraWinDock.WindowDockingArea()
        Me.AjoutDiv_Batiments = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.AjoutDiv_Appart = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UltraGridBagLayoutManager2 = New Infragistics.Win.Misc.UltraGridBagLayoutManager(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.AjoutDiv_Copy = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.Carreaute = New System.Windows.Forms.ImageList(Me.components)
        Me.UltraGridBagLayoutManager3 = New Infragistics.Win.Misc.UltraGridBagLayoutManager(Me.components)
        Me.UltraGridBagLayoutManagerPortesFen = New Infragistics.Win.Misc.UltraGridBagLayoutManager(Me.components)
        Me.rideau = New System.Windows.Forms.Panel()
        Me.AjoutDiv_StDiv = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.DataPieces = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.CalcuBoutonW = New Infragistics.Win.Misc.UltraButton()
        Me.UltraCalculatorDropDown2 = New Infragistics.Win.UltraWinEditors.UltraWinCalc.UltraCalculatorDropDown()
        Me.ModeCombo = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.ModeData = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.PanelMode = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.WindowDockingArea2 = New Infragistics.Win.UltraWinDock.WindowDockingArea()
        Me.WindowDockingArea7 = New Infragistics.Win.UltraWinDock.WindowDockingArea()
        Me.WindowDockingArea8 = New Infragistics.Win.UltraWinDock.WindowDockingArea()
        Me.PanelTaxes = New System.Windows.Forms.Panel()
        Me.TaxesMDCombo = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.TaxesData = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.Label7 = New System.Windows.Forms.Label()
        Me.WindowDockingArea9 = New Infragistics.Win.UltraWinDock.WindowDockingArea()
        Me.WindowDockingArea10 = New Infragistics.Win.UltraWinDock.WindowDockingArea()
        Me.WindowDockingArea6 = New Infragistics.Win.UltraWinDock.WindowDockingArea()
        Me.WindowDockingArea11 = New Infragistics.Win.UltraWinDock.WindowDockingArea()
        Me.WindowDockingArea1 = New Infragistics.Win.UltraWinDock.WindowDockingArea()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.surfacePlancher, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.surfacePlafond, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.surfaceMurs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.perimetre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.aju_surfacePlancher, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.aju_surfacePlafond, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.aju_surfaceMurs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.aju_perimetre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.ListeItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPourcentFrais.SuspendLayout()
        CType(Me.PourcentFraisCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPourcentAdmin.SuspendLayout()
        CType(Me.PourcentAdminCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPourcentProfit.SuspendLayout()
        CType(Me.PourcentProfitCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPourcentDepr.SuspendLayout()
        CType(Me.PourcentDeprCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelArbreSalles.SuspendLayout()
        CType(Me.Pieces, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FiltreCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FiltreData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxProprietes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxProprietes.SuspendLayout()
        CType(Me.ModeGraphique, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.UltraTabSharedControlsPage1.SuspendLayout()
        CType(Me.ScreenShotShape, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDimensionsPiPo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DimensionsPiPo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ItemsBar.SuspendLayout()
        CType(Me.ListeItemsTabs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ListeItemsTabs.SuspendLayout()
        Me.UltraTabSharedControlsPage2.SuspendLayout()
        CType(Me.Verification, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Verification.SuspendLayout()
        CType(Me.TableauVerification, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VerificationErreurs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.ChampRechercheCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChampRecherche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ValeurRecherchee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox3.SuspendLayout()
        CType(Me.ValeurRemplacement, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPortesFenetres.SuspendLayout()
        CType(Me.BarreCalcul, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox4.SuspendLayout()
        CType(Me.UltraGroupBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox5.SuspendLayout()
        CType(Me.QteRecherchee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DescriptionActivite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoutRecherche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboTypeCout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeCouts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox6.SuspendLayout()
        CType(Me.QteRemplacee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoutRemplace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FloatingAjoutDivision, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FloatingAjoutDivision.SuspendLayout()
        CType(Me.ComboNom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AjoutDiv_Niveaux, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboParent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AjoutDiv_Parents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AjoutDiv_Divisions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboGardeRobe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AjoutDiv_GardeRobes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CalcuPanel.SuspendLayout()
        CType(Me.UltraCalculatorDropDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dimensions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraStatusBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraStatusBar1.SuspendLayout()
        CType(Me.UltraDockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._frmPrinAutoHideControl.SuspendLayout()
        Me.DockableWindow5.SuspendLayout()
        Me.DockableWindow1.SuspendLayout()
        Me.DockableWindow7.SuspendLayout()
        Me.DockableWindow3.SuspendLayout()
        Me.DockableWindow2.SuspendLayout()
        Me.DockableWindow6.SuspendLayout()
        Me.DockableWindow8.SuspendLayout()
        Me.DockableWindow4.SuspendLayout()
        CType(Me.UltraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGridBagLayoutManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WindowDockingArea3.SuspendLayout()
        CType(Me.AjoutDiv_Pieces, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AjoutDiv_Batiments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AjoutDiv_Appart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGridBagLayoutManager2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AjoutDiv_Copy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGridBagLayoutManager3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGridBagLayoutManagerPortesFen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AjoutDiv_StDiv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataPieces, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraCalculatorDropDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ModeCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ModeData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelMode.SuspendLayout()
        Me.WindowDockingArea7.SuspendLayout()
        Me.PanelTaxes.SuspendLayout()
        CType(Me.TaxesMDCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TaxesData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WindowDockingArea9.SuspendLayout()
        Me.WindowDockingArea6.SuspendLayout()
        Me.WindowDockingArea1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.surfacePlancher)
        Me.UltraTabPageControl1.Controls.Add(Me.surfacePlafond)
        Me.UltraTabPageControl1.Controls.Add(Me.surfaceMurs)
        Me.UltraTabPageControl1.Controls.Add(Me.perimetre)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel4)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel5)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(192, 134)
        '
        'surfacePlancher
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Me.surfacePlancher.Appearance = Appearance1
        Me.surfacePlancher.AutoSize = False
        Me.surfacePlancher.BackColor = System.Drawing.Color.White
        Me.surfacePlancher.Location = New System.Drawing.Point(60, 8)
        Me.surfacePlancher.Name = "surfacePlancher"
        Me.surfacePlancher.ReadOnly = True
        Me.surfacePlancher.Size = New System.Drawing.Size(120, 24)
        Me.surfacePlancher.TabIndex = 0
        Me.surfacePlancher.WordWrap = False
        '
        'surfacePlafond
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Me.surfacePlafond.Appearance = Appearance2
        Me.surfacePlafond.AutoSize = False
        Me.surfacePlafond.BackColor = System.Drawing.Color.White
        Me.surfacePlafond.Location = New System.Drawing.Point(60, 40)
        Me.surfacePlafond.Name = "surfacePlafond"
        Me.surfacePlafond.ReadOnly = True
        Me.surfacePlafond.Size = New System.Drawing.Size(120, 24)
        Me.surfacePlafond.TabIndex = 1
        Me.surfacePlafond.WordWrap = False
        '
        'surfaceMurs
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Me.surfaceMurs.Appearance = Appearance3
        Me.surfaceMurs.AutoSize = False
        Me.surfaceMurs.BackColor = System.Drawing.Color.White
        Me.surfaceMurs.Location = New System.Drawing.Point(60, 72)
        Me.surfaceMurs.Name = "surfaceMurs"
        Me.surfaceMurs.ReadOnly = True
        Me.surfaceMurs.Size = New System.Drawing.Size(120, 24)
        Me.surfaceMurs.TabIndex = 2
        Me.surfaceMurs.WordWrap = False
        '
        'perimetre
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Me.perimetre.Appearance = Appearance5
        Me.perimetre.AutoSize = False
        Me.perimetre.BackColor = System.Drawing.Color.White
        Me.perimetre.Location = New System.Drawing.Point(60, 104)
        Me.perimetre.Name = "perimetre"
        Me.perimetre.ReadOnly = True
        Me.perimetre.Size = New System.Drawing.Size(120, 24)
        Me.perimetre.TabIndex = 3
        Me.perimetre.WordWrap = False
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Location = New System.Drawing.Point(4, 40)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(80, 32)
        Me.UltraLabel3.TabIndex = 2
        Me.UltraLabel3.Text = "Surface " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(plafond):"
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Location = New System.Drawing.Point(4, 72)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(80, 32)
        Me.UltraLabel4.TabIndex = 2
        Me.UltraLabel4.Text = "Surface " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(murs):"
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Location = New System.Drawing.Point(4, 104)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(80, 32)
        Me.UltraLabel5.TabIndex = 2
        Me.UltraLabel5.Text = "Périmètre:"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Location = New System.Drawing.Point(4, 8)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(80, 32)
        Me.UltraLabel2.TabIndex = 2
        Me.UltraLabel2.Text = "Surface " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(plancher):"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.PlusAjuPlafond)
        Me.UltraTabPageControl2.Controls.Add(Me.PlusAjuPlancher)
        Me.UltraTabPageControl2.Controls.Add(Me.PlusAjuMurs)
        Me.UltraTabPageControl2.Controls.Add(Me.MoinsAjuMurs)
        Me.UltraTabPageControl2.Controls.Add(Me.PlusAjuPerimetre)
        Me.UltraTabPageControl2.Controls.Add(Me.aju_surfacePlancher)
        Me.UltraTabPageControl2.Controls.Add(Me.MoinsAjuPlancher)
        Me.UltraTabPageControl2.Controls.Add(Me.MoinsAjuPlafond)
        Me.UltraTabPageControl2.Controls.Add(Me.aju_surfacePlafond)
        Me.UltraTabPageControl2.Controls.Add(Me.aju_surfaceMurs)
        Me.UltraTabPageControl2.Controls.Add(Me.aju_perimetre)
        Me.UltraTabPageControl2.Controls.Add(Me.MoinsAjuPerimetre)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(192, 134)
        '
        'PlusAjuPlafond
        '
        Me.PlusAjuPlafond.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.PlusAjuPlafond.Location = New System.Drawing.Point(60, 40)
        Me.PlusAjuPlafond.Name = "PlusAjuPlafond"
        Me.PlusAjuPlafond.Size = New System.Drawing.Size(24, 24)
        Me.PlusAjuPlafond.TabIndex = 12
        Me.PlusAjuPlafond.Text = "+"
        Me.PlusAjuPlafond.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PlusAjuPlafond.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PlusAjuPlancher
        '
        Me.PlusAjuPlancher.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.PlusAjuPlancher.Location = New System.Drawing.Point(60, 8)
        Me.PlusAjuPlancher.Name = "PlusAjuPlancher"
        Me.PlusAjuPlancher.Size = New System.Drawing.Size(24, 24)
        Me.PlusAjuPlancher.TabIndex = 12
        Me.PlusAjuPlancher.Text = "+"
        Me.PlusAjuPlancher.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PlusAjuPlancher.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PlusAjuMurs
        '
        Me.PlusAjuMurs.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.PlusAjuMurs.Location = New System.Drawing.Point(60, 72)
        Me.PlusAjuMurs.Name = "PlusAjuMurs"
        Me.PlusAjuMurs.Size = New System.Drawing.Size(24, 24)
        Me.PlusAjuMurs.TabIndex = 12
        Me.PlusAjuMurs.Text = "+"
        Me.PlusAjuMurs.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PlusAjuMurs.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'MoinsAjuMurs
        '
        Me.MoinsAjuMurs.AcceptsFocus = False
        Me.MoinsAjuMurs.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.MoinsAjuMurs.Location = New System.Drawing.Point(84, 72)
        Me.MoinsAjuMurs.Name = "MoinsAjuMurs"
        Me.MoinsAjuMurs.Size = New System.Drawing.Size(24, 24)
        Me.MoinsAjuMurs.TabIndex = 12
        Me.MoinsAjuMurs.Text = "-"
        Me.MoinsAjuMurs.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.MoinsAjuMurs.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PlusAjuPerimetre
        '
        Me.PlusAjuPerimetre.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.PlusAjuPerimetre.Location = New System.Drawing.Point(60, 104)
        Me.PlusAjuPerimetre.Name = "PlusAjuPerimetre"
        Me.PlusAjuPerimetre.Size = New System.Drawing.Size(24, 24)
        Me.PlusAjuPerimetre.TabIndex = 12
        Me.PlusAjuPerimetre.Text = "+"
        Me.PlusAjuPerimetre.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PlusAjuPerimetre.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'aju_surfacePlancher
        '
        Me.aju_surfacePlancher.AccessibleName = "aju_surfacePlancher"
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.aju_surfacePlancher.Appearance = Appearance7
        Me.aju_surfacePlancher.AutoSize = False
        Appearance13.Image = 0
        EditorButton1.Appearance = Appearance13
        EditorButton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        EditorButton1.Visible = False
        Me.aju_surfacePlancher.ButtonsRight.Add(EditorButton1)
        Me.aju_surfacePlancher.ImageList = Me.CalcuImages
        Me.aju_surfacePlancher.Location = New System.Drawing.Point(108, 8)
        Me.aju_surfacePlancher.Name = "aju_surfacePlancher"
        Me.aju_surfacePlancher.Size = New System.Drawing.Size(80, 24)
        Me.aju_surfacePlancher.TabIndex = 0
        Me.aju_surfacePlancher.Text = "5,5444 pi ²"
        Me.aju_surfacePlancher.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.aju_surfacePlancher.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.aju_surfacePlancher.WordWrap = False
        '
        'CalcuImages
        '
        Me.CalcuImages.ImageStream = CType(resources.GetObject("CalcuImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.CalcuImages.TransparentColor = System.Drawing.Color.Transparent
        Me.CalcuImages.Images.SetKeyName(0, "")
        Me.CalcuImages.Images.SetKeyName(1, "")
        '
        'MoinsAjuPlancher
        '
        Me.MoinsAjuPlancher.AcceptsFocus = False
        Me.MoinsAjuPlancher.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.MoinsAjuPlancher.Location = New System.Drawing.Point(84, 8)
        Me.MoinsAjuPlancher.Name = "MoinsAjuPlancher"
        Me.MoinsAjuPlancher.Size = New System.Drawing.Size(24, 24)
        Me.MoinsAjuPlancher.TabIndex = 12
        Me.MoinsAjuPlancher.Text = "-"
        Me.MoinsAjuPlancher.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.MoinsAjuPlancher.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'MoinsAjuPlafond
        '
        Me.MoinsAjuPlafond.AcceptsFocus = False
        Me.MoinsAjuPlafond.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.MoinsAjuPlafond.Location = New System.Drawing.Point(84, 40)
        Me.MoinsAjuPlafond.Name = "MoinsAjuPlafond"
        Me.MoinsAjuPlafond.Size = New System.Drawing.Size(24, 24)
        Me.MoinsAjuPlafond.TabIndex = 12
        Me.MoinsAjuPlafond.Text = "-"
        Me.MoinsAjuPlafond.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.MoinsAjuPlafond.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'aju_surfacePlafond
        '
        Me.aju_surfacePlafond.AccessibleName = "aju_surfacePlafond"
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.aju_surfacePlafond.Appearance = Appearance9
        Me.aju_surfacePlafond.AutoSize = False
        Appearance8.Image = 0
        EditorButton2.Appearance = Appearance8
        EditorButton2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        EditorButton2.Visible = False
        Me.aju_surfacePlafond.ButtonsRight.Add(EditorButton2)
        Me.aju_surfacePlafond.ImageList = Me.CalcuImages
        Me.aju_surfacePlafond.Location = New System.Drawing.Point(108, 40)
        Me.aju_surfacePlafond.Name = "aju_surfacePlafond"
        Me.aju_surfacePlafond.Size = New System.Drawing.Size(80, 24)
        Me.aju_surfacePlafond.TabIndex = 1
        Me.aju_surfacePlafond.Text = "0 pi ²"
        Me.aju_surfacePlafond.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.aju_surfacePlafond.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.aju_surfacePlafond.WordWrap = False
        '
        'aju_surfaceMurs
        '
        Me.aju_surfaceMurs.AccessibleName = "aju_surfaceMurs"
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.aju_surfaceMurs.Appearance = Appearance11
        Me.aju_surfaceMurs.AutoSize = False
        Appearance29.Image = 0
        EditorButton3.Appearance = Appearance29
        EditorButton3.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        EditorButton3.Visible = False
        Me.aju_surfaceMurs.ButtonsRight.Add(EditorButton3)
        Me.aju_surfaceMurs.ImageList = Me.CalcuImages
        Me.aju_surfaceMurs.Location = New System.Drawing.Point(108, 72)
        Me.aju_surfaceMurs.Name = "aju_surfaceMurs"
        Me.aju_surfaceMurs.Size = New System.Drawing.Size(80, 24)
        Me.aju_surfaceMurs.TabIndex = 2
        Me.aju_surfaceMurs.Text = "- 100 pi ²"
        Me.aju_surfaceMurs.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.aju_surfaceMurs.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.aju_surfaceMurs.WordWrap = False
        '
        'aju_perimetre
        '
        Me.aju_perimetre.AccessibleName = "aju_perimetre"
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.aju_perimetre.Appearance = Appearance10
        Me.aju_perimetre.AutoSize = False
        Appearance36.Image = 0
        EditorButton4.Appearance = Appearance36
        EditorButton4.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        EditorButton4.Visible = False
        Me.aju_perimetre.ButtonsRight.Add(EditorButton4)
        Me.aju_perimetre.ImageList = Me.CalcuImages
        Me.aju_perimetre.Location = New System.Drawing.Point(108, 104)
        Me.aju_perimetre.Name = "aju_perimetre"
        Me.aju_perimetre.Size = New System.Drawing.Size(80, 24)
        Me.aju_perimetre.TabIndex = 3
        Me.aju_perimetre.Text = "+ 200 pi "
        Me.aju_perimetre.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.aju_perimetre.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.aju_perimetre.WordWrap = False
        '
        'MoinsAjuPerimetre
        '
        Me.MoinsAjuPerimetre.AcceptsFocus = False
        Me.MoinsAjuPerimetre.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.MoinsAjuPerimetre.Location = New System.Drawing.Point(84, 104)
        Me.MoinsAjuPerimetre.Name = "MoinsAjuPerimetre"
        Me.MoinsAjuPerimetre.Size = New System.Drawing.Size(24, 24)
        Me.MoinsAjuPerimetre.TabIndex = 12
        Me.MoinsAjuPerimetre.Text = "-"
        Me.MoinsAjuPerimetre.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.MoinsAjuPerimetre.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.ListeItems)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(201, 1)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(286, 579)
        '
        'ListeItems
        '
        Me.ListeItems.AnimationEnabled = False
        UltraExplorerBarItem1.Text = "New Item"
        UltraExplorerBarGroup1.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem1})
        UltraExplorerBarGroup1.Text = "New Group"
        UltraExplorerBarItem2.Text = "New Item"
        UltraExplorerBarItem3.Text = "New Item"
        UltraExplorerBarGroup2.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem2, UltraExplorerBarItem3})
        UltraExplorerBarGroup2.Text = "New Group"
        Me.ListeItems.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup1, UltraExplorerBarGroup2})
        Appearance1_.BackColor = System.Drawing.SystemColors.Control
        Appearance1_.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance1_.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1_.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Me.ListeItems.GroupSettings.AppearancesSmall.ActiveHeaderAppearance = Appearance1_
        Appearance2_.BackColor = System.Drawing.SystemColors.Control
        Appearance2_.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2_.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.ListeItems.GroupSettings.AppearancesSmall.HeaderAppearance = Appearance2_
        Me.ListeItems.GroupSettings.HeaderVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.ListeItems.GroupSettings.Style = Infragistics.Win.UltraWinExplorerBar.GroupStyle.LargeImagesWithText
        Me.ListeItems.ImageListSmall = Me.IconesActions
        Me.ListeItems.ItemSettings.AllowDragCopy = Infragistics.Win.UltraWinExplorerBar.ItemDragStyle.None
        Me.ListeItems.ItemSettings.AllowDragMove = Infragistics.Win.UltraWinExplorerBar.ItemDragStyle.None
        Me.ListeItems.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Appearance4.Image = 0
        Me.ListeItems.ItemSettings.AppearancesSmall.Appearance = Appearance4
        Appearance3_.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Appearance3_.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance3_.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance3_.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.ListeItems.ItemSettings.AppearancesSmall.HotTrackAppearance = Appearance3_
        Me.ListeItems.ItemSettings.HotTrackBorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.ListeItems.ItemSettings.HotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.ListeItems.ItemSettings.HotTrackStyle = Infragistics.Win.UltraWinExplorerBar.ItemHotTrackStyle.HighlightText
        Me.ListeItems.ItemSettings.UseDefaultImage = Infragistics.Win.DefaultableBoolean.[False]
        Me.ListeItems.Location = New System.Drawing.Point(0, 0)
        Me.ListeItems.Name = "ListeItems"
        Me.ListeItems.Size = New System.Drawing.Size(176, 360)
        Me.ListeItems.Style = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarStyle.Listbar
        Me.ListeItems.TabIndex = 13
        Me.ListeItems.ViewStyle = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle.VisualStudio2005
        '
        'IconesActions
        '
        Me.IconesActions.ImageStream = CType(resources.GetObject("IconesActions.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconesActions.TransparentColor = System.Drawing.Color.Transparent
        Me.IconesActions.Images.SetKeyName(0, "")
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(286, 579)
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(286, 579)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
        Me.InitializeComponentPart8()
    End Sub

End Class
