Partial Public Class ProprietesBase
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand10 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim EditorButton2 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton()
        Dim Appearance2a As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim Appearance1a As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand21 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25a As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17a As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn6 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim EditorButton8 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1b As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18a As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16a As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19a As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26a As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand26 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim Appearance2b As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32a As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31a As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn31 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.TypeCoutsCombo = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.UltraCalcManager1 = New Infragistics.Win.UltraWinCalcManager.UltraCalcManager(Me.components)
        Me.FormuleText = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ResultatFormuleText = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.TypeCouts = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UnitesCombo = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.Unites = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.ValeurAvecBouton = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.detailsActivitesGrp = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.detailsActivitesGrpPanel = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.ModifierItem = New Infragistics.Win.Misc.UltraButton()
        Me.TempsUnites2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UnitesAlloc = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.UnitesAllocData = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.PanelFormuleLieu = New System.Windows.Forms.Panel()
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
        Me.FormuleUnites = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PourcentMursText = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.PourcentPlafondText = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.PourcentPlancherText = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.PourcentPerimetreText = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CheckPlafond = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CheckPlancher = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CheckAutre = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CheckMurs = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ComboAutreLieu = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.DataAutresLieux = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.CheckPerimetre = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.BoutonNormalExpert = New Infragistics.Win.Misc.UltraButton()
        Me.LieuGraphique = New Infragistics.Win.Misc.UltraButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TempsUnites = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.nomItemText = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.TableauCouts = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.DataCouts = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.CalcuImages = New System.Windows.Forms.ImageList(Me.components)
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.TypeActivitesCombo = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.TypeActivites = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.TotalCoutsActiviteLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.totalCoutsActivite = New Infragistics.Win.Misc.UltraLabel()
        Me.SupprCout = New Infragistics.Win.Misc.UltraButton()
        Me.DescriptionText = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.DescriptionLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.CheckGenererDesc = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CategorieItem = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.DataCategories = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.STCheck = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CheckVolume = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.TempsNbHeuresParUni = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Separateur = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.TempsQuantite = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.TempsNbHeures = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.CheckInsertUnites = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.listeActivitesGrp = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel3 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.FiltreCombo = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.FiltreData = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.CheckAll = New System.Windows.Forms.CheckBox()
        Me.TableauActivites = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.DataActivites = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.FusionActivites = New Infragistics.Win.Misc.UltraButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.OKFeuilleCalcul = New Infragistics.Win.Misc.UltraButton()
        Me.EntreeCodeText = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.AjoutActiviteVierge = New Infragistics.Win.Misc.UltraButton()
        Me.TotalCoutsLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.SupprActivite = New Infragistics.Win.Misc.UltraButton()
        Me.AjoutActivite = New Infragistics.Win.Misc.UltraButton()
        Me.TransferButton = New Infragistics.Win.Misc.UltraButton()
        Me.totalCoutsFiltered = New Infragistics.Win.Misc.UltraLabel()
        Me.totalCouts = New Infragistics.Win.Misc.UltraLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OKFeuilleCalculBarre = New Infragistics.Win.Misc.UltraButton()
        Me.FcalculBouton = New Infragistics.Win.Misc.UltraButton()
        Me.FlowLayoutPanel = New Infragistics.Win.Misc.UltraFlowLayoutManager(Me.components)
        Me.Panel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.schemaGrp = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.TableauVariables = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.DataVariables = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel()
        Me.PhotoBouton1 = New Infragistics.Win.Misc.UltraButton()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.PhotoBouton2 = New Infragistics.Win.Misc.UltraButton()
        Me.PhotoBouton3 = New Infragistics.Win.Misc.UltraButton()
        Me.PhotoCheck1 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.PhotoCheck2 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.PhotoCheck3 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.PhotoPB1 = New System.Windows.Forms.PictureBox()
        Me.PhotoPB2 = New System.Windows.Forms.PictureBox()
        Me.PhotoPB3 = New System.Windows.Forms.PictureBox()
        Me.PhotoPBVide = New System.Windows.Forms.PictureBox()
        Me.PanelPhotos = New System.Windows.Forms.Panel()
        Me.UltraScrollBar1 = New Infragistics.Win.UltraWinScrollBar.UltraScrollBar()
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.DataCoutsTemp = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.ChiffreEtRondCtl1 = New Gartetec.ChiffreEtRondCtl()
        CType(Me.TypeCoutsCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraCalcManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FormuleText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResultatFormuleText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeCouts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnitesCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Unites, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ValeurAvecBouton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.detailsActivitesGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.detailsActivitesGrp.SuspendLayout()
        Me.detailsActivitesGrpPanel.SuspendLayout()
        CType(Me.TempsUnites2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnitesAlloc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnitesAllocData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelFormuleLieu.SuspendLayout()
        CType(Me.FormuleUnites, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PourcentMursText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PourcentPlafondText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PourcentPlancherText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PourcentPerimetreText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckPlafond, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckPlancher, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckAutre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckMurs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboAutreLieu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataAutresLieux, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckPerimetre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TempsUnites, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nomItemText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TableauCouts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataCouts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeActivitesCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeActivites, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DescriptionText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckGenererDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategorieItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataCategories, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.STCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TempsNbHeuresParUni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Separateur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TempsQuantite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TempsNbHeures, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckInsertUnites, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.listeActivitesGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.listeActivitesGrp.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel3.SuspendLayout()
        CType(Me.FiltreCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FiltreData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TableauActivites, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataActivites, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EntreeCodeText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FlowLayoutPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.schemaGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.schemaGrp.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel1.SuspendLayout()
        CType(Me.TableauVariables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataVariables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoCheck1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoCheck2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoCheck3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoPB1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoPB2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoPB3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoPBVide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraScrollBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataCoutsTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TypeCoutsCombo
        '
        Appearance2.BackColor = System.Drawing.SystemColors.Control
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.TypeCoutsCombo.ButtonAppearance = Appearance2
        Me.TypeCoutsCombo.CalcManager = Me.UltraCalcManager1
        Me.TypeCoutsCombo.DataSource = Me.TypeCouts
        Appearance16.BorderColor = System.Drawing.Color.LightGray
        Me.TypeCoutsCombo.DisplayLayout.Appearance = Appearance16
        Me.TypeCoutsCombo.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand10.ColHeadersVisible = False
        UltraGridColumn11.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn11.Header.VisiblePosition = 0
        UltraGridColumn11.Width = 125
        UltraGridBand10.Columns.AddRange(New Object() {UltraGridColumn11})
        UltraGridBand10.GroupHeadersVisible = False
        Me.TypeCoutsCombo.DisplayLayout.BandsSerializer.Add(UltraGridBand10)
        Me.TypeCoutsCombo.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance32.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance32.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance32.BorderColor = System.Drawing.SystemColors.Window
        Me.TypeCoutsCombo.DisplayLayout.GroupByBox.Appearance = Appearance32
        Appearance18.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TypeCoutsCombo.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance18
        Me.TypeCoutsCombo.DisplayLayout.GroupByBox.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Appearance17.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance17.BackColor2 = System.Drawing.SystemColors.Control
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance17.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TypeCoutsCombo.DisplayLayout.GroupByBox.PromptAppearance = Appearance17
        Me.TypeCoutsCombo.DisplayLayout.MaxColScrollRegions = 1
        Me.TypeCoutsCombo.DisplayLayout.MaxRowScrollRegions = 1
        Appearance21.BackColor = System.Drawing.SystemColors.Window
        Appearance21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TypeCoutsCombo.DisplayLayout.Override.ActiveCellAppearance = Appearance21
        Appearance22.BackColor = System.Drawing.SystemColors.Window
        Appearance22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TypeCoutsCombo.DisplayLayout.Override.ActiveRowAppearance = Appearance22
        Me.TypeCoutsCombo.DisplayLayout.Override.BorderStyleCell = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.TypeCoutsCombo.DisplayLayout.Override.BorderStyleRow = CType(1, Infragistics.Win.UIElementBorderStyle)
        Appearance20.BackColor = System.Drawing.SystemColors.Window
        Me.TypeCoutsCombo.DisplayLayout.Override.CardAreaAppearance = Appearance20
        Me.TypeCoutsCombo.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.TypeCoutsCombo.DisplayLayout.Override.CellPadding = 0
        Appearance23.BackColor = System.Drawing.SystemColors.Control
        Appearance23.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance23.BorderColor = System.Drawing.SystemColors.Window
        Me.TypeCoutsCombo.DisplayLayout.Override.GroupByRowAppearance = Appearance23
        Appearance19.BackColor = System.Drawing.SystemColors.Highlight
        Appearance19.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TypeCoutsCombo.DisplayLayout.Override.HotTrackCellAppearance = Appearance19
        Me.TypeCoutsCombo.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance25.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TypeCoutsCombo.DisplayLayout.Override.TemplateAddRowAppearance = Appearance25
        Me.TypeCoutsCombo.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.TypeCoutsCombo.DisplayLayout.ScrollBounds = CType(0, Infragistics.Win.UltraWinGrid.ScrollBounds)
        Me.TypeCoutsCombo.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.TypeCoutsCombo.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.TypeCoutsCombo.DropDownWidth = 127
        Me.TypeCoutsCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeCoutsCombo.Location = New System.Drawing.Point(3, 788)
        Me.TypeCoutsCombo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TypeCoutsCombo.Name = "TypeCoutsCombo"
        Me.TypeCoutsCombo.Size = New System.Drawing.Size(251, 24)
        Me.TypeCoutsCombo.TabIndex = 8
        Me.TypeCoutsCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TypeCoutsCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.TypeCoutsCombo.Visible = False
        '
        'UltraCalcManager1
        '
        Me.UltraCalcManager1.ContainingControl = Me
        '
        'FormuleText
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance14.BorderColor3DBase = System.Drawing.SystemColors.ControlDark
        Me.FormuleText.Appearance = Appearance14
        Me.FormuleText.AutoSize = False
        Me.FormuleText.BackColor = System.Drawing.Color.White
        EditorButton2.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        EditorButton2.Text = "..."
        Me.FormuleText.ButtonsRight.Add(EditorButton2)
        Me.UltraCalcManager1.SetCalcSettings(Me.FormuleText, New Infragistics.Win.UltraWinCalcManager.CalcSettings("", Nothing, "", "", CType(0, Infragistics.Win.UltraWinCalcManager.CalcErrorIconAlignment), Nothing))
        Me.FormuleText.Location = New System.Drawing.Point(77, 14)
        Me.FormuleText.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.FormuleText.Name = "FormuleText"
        Me.FormuleText.ReadOnly = True
        Me.FormuleText.Size = New System.Drawing.Size(285, 25)
        Me.FormuleText.TabIndex = 1
        Me.FormuleText.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.FormuleText.WordWrap = False
        '
        'ResultatFormuleText
        '
        Appearance2a.BackColor = System.Drawing.Color.White
        Appearance2a.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance2a.BorderColor3DBase = System.Drawing.SystemColors.ControlDark
        Me.ResultatFormuleText.Appearance = Appearance2a
        Me.ResultatFormuleText.AutoSize = False
        Me.ResultatFormuleText.BackColor = System.Drawing.Color.White
        Me.UltraCalcManager1.SetCalcSettings(Me.ResultatFormuleText, New Infragistics.Win.UltraWinCalcManager.CalcSettings("ResultatFormule", New Decimal(New Integer() {0, 0, 0, 0}), Nothing, "Tag", CType(0, Infragistics.Win.UltraWinCalcManager.CalcErrorIconAlignment), GetType(Double)))
        Me.ResultatFormuleText.Location = New System.Drawing.Point(397, 14)
        Me.ResultatFormuleText.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ResultatFormuleText.Name = "ResultatFormuleText"
        Me.ResultatFormuleText.ReadOnly = True
        Me.ResultatFormuleText.Size = New System.Drawing.Size(103, 25)
        Me.ResultatFormuleText.TabIndex = 18
        Me.ResultatFormuleText.Text = "0"
        Me.ResultatFormuleText.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.ResultatFormuleText.WordWrap = False
        '
        'TypeCouts
        '
        Me.TypeCouts.Band.Columns.AddRange(New Object() {UltraDataColumn1})
        Me.TypeCouts.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Matériel"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Main d'oeuvre"})})
        '
        'UnitesCombo
        '
        Appearance1a.BackColor = System.Drawing.SystemColors.Control
        Appearance1a.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance1a.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UnitesCombo.ButtonAppearance = Appearance1a
        Me.UnitesCombo.CalcManager = Me.UltraCalcManager1
        Me.UnitesCombo.DataSource = Me.Unites
        Appearance24.BorderColor = System.Drawing.Color.LightGray
        Me.UnitesCombo.DisplayLayout.Appearance = Appearance24
        Me.UnitesCombo.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand21.ColHeadersVisible = False
        UltraGridColumn22.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn22.Header.VisiblePosition = 0
        UltraGridColumn22.Width = 132
        UltraGridBand21.Columns.AddRange(New Object() {UltraGridColumn22})
        Me.UnitesCombo.DisplayLayout.BandsSerializer.Add(UltraGridBand21)
        Me.UnitesCombo.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance37.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance37.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance37.BorderColor = System.Drawing.SystemColors.Window
        Me.UnitesCombo.DisplayLayout.GroupByBox.Appearance = Appearance37
        Appearance26.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UnitesCombo.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance26
        Me.UnitesCombo.DisplayLayout.GroupByBox.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Appearance29.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance29.BackColor2 = System.Drawing.SystemColors.Control
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance29.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UnitesCombo.DisplayLayout.GroupByBox.PromptAppearance = Appearance29
        Me.UnitesCombo.DisplayLayout.MaxColScrollRegions = 1
        Me.UnitesCombo.DisplayLayout.MaxRowScrollRegions = 1
        Appearance25a.BackColor = System.Drawing.SystemColors.Window
        Appearance25a.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitesCombo.DisplayLayout.Override.ActiveCellAppearance = Appearance25a
        Appearance27.BackColor = System.Drawing.SystemColors.Window
        Appearance27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitesCombo.DisplayLayout.Override.ActiveRowAppearance = Appearance27
        Me.UnitesCombo.DisplayLayout.Override.BorderStyleCell = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.UnitesCombo.DisplayLayout.Override.BorderStyleRow = CType(1, Infragistics.Win.UIElementBorderStyle)
        Appearance36.BackColor = System.Drawing.SystemColors.Window
        Me.UnitesCombo.DisplayLayout.Override.CardAreaAppearance = Appearance36
        Me.UnitesCombo.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.UnitesCombo.DisplayLayout.Override.CellPadding = 0
        Appearance41.BackColor = System.Drawing.SystemColors.Control
        Appearance41.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance41.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance41.BorderColor = System.Drawing.SystemColors.Window
        Me.UnitesCombo.DisplayLayout.Override.GroupByRowAppearance = Appearance41
        Appearance30.BackColor = System.Drawing.SystemColors.Highlight
        Appearance30.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.UnitesCombo.DisplayLayout.Override.HotTrackCellAppearance = Appearance30
        Me.UnitesCombo.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance17a.BackColor = System.Drawing.SystemColors.ControlLight
        Me.UnitesCombo.DisplayLayout.Override.TemplateAddRowAppearance = Appearance17a
        Me.UnitesCombo.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.UnitesCombo.DisplayLayout.ScrollBounds = CType(0, Infragistics.Win.UltraWinGrid.ScrollBounds)
        Me.UnitesCombo.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.UnitesCombo.DisplayMember = "Column 0"
        Me.UnitesCombo.DropDownWidth = 134
        Me.UnitesCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitesCombo.Location = New System.Drawing.Point(3, 27)
        Me.UnitesCombo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UnitesCombo.MaxDropDownItems = 20
        Me.UnitesCombo.Name = "UnitesCombo"
        Me.UnitesCombo.Size = New System.Drawing.Size(251, 24)
        Me.UnitesCombo.TabIndex = 8
        Me.UnitesCombo.Text = "Text"
        Me.UnitesCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.UnitesCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UnitesCombo.Visible = False
        '
        'Unites
        '
        Me.Unites.Band.Columns.AddRange(New Object() {UltraDataColumn6})
        Me.Unites.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", UNITESSURFACETXT}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", UNITESLONGTXT}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "P. cu."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Unité(s)"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Alloc."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Verg. ca."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Verg. cu."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "M. ca."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "M. cu."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Heures"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Po."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Po. C."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Po. cu."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "lbs"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Ton. métr."})})
        '
        'ValeurAvecBouton
        '
        Appearance7.TextHAlignAsString = "Center"
        EditorButton8.Appearance = Appearance7
        EditorButton8.Text = "..."
        Me.ValeurAvecBouton.ButtonsRight.Add(EditorButton8)
        Me.ValeurAvecBouton.Location = New System.Drawing.Point(283, 165)
        Me.ValeurAvecBouton.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ValeurAvecBouton.Name = "ValeurAvecBouton"
        Me.ValeurAvecBouton.Size = New System.Drawing.Size(137, 24)
        Me.ValeurAvecBouton.TabIndex = 21
        Me.ValeurAvecBouton.Text = "UltraTextEditor1"
        Me.ValeurAvecBouton.Visible = False
        '
        'detailsActivitesGrp
        '
        Me.detailsActivitesGrp.Controls.Add(Me.detailsActivitesGrpPanel)
        Me.detailsActivitesGrp.ExpandedSize = New System.Drawing.Size(1115, 354)
        Me.detailsActivitesGrp.Location = New System.Drawing.Point(0, 53)
        Me.detailsActivitesGrp.Margin = New System.Windows.Forms.Padding(0)
        Me.detailsActivitesGrp.Name = "detailsActivitesGrp"
        Me.detailsActivitesGrp.Size = New System.Drawing.Size(1115, 354)
        Me.detailsActivitesGrp.TabIndex = 0
        Me.detailsActivitesGrp.Text = "Détails de l'activité sélectionnée"
        Me.detailsActivitesGrp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.detailsActivitesGrp.ViewStyle = CType(4, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'detailsActivitesGrpPanel
        '
        Me.detailsActivitesGrpPanel.Controls.Add(Me.ModifierItem)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.TempsUnites2)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.UnitesAlloc)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.PanelFormuleLieu)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.Panel2)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.TempsUnites)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.nomItemText)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.UltraLabel1)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.UltraLabel2)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.UltraLabel3)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.TableauCouts)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.UltraLabel4)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.TypeActivitesCombo)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.TotalCoutsActiviteLabel)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.totalCoutsActivite)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.SupprCout)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.DescriptionText)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.DescriptionLabel)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.CheckGenererDesc)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.CategorieItem)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.UltraLabel5)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.STCheck)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.CheckVolume)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.UltraLabel6)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.TempsNbHeuresParUni)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.Separateur)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.UltraLabel8)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.UltraLabel9)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.TempsQuantite)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.UltraLabel10)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.TempsNbHeures)
        Me.detailsActivitesGrpPanel.Controls.Add(Me.CheckInsertUnites)
        Me.detailsActivitesGrpPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.detailsActivitesGrpPanel.Location = New System.Drawing.Point(2, 21)
        Me.detailsActivitesGrpPanel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.detailsActivitesGrpPanel.Name = "detailsActivitesGrpPanel"
        Me.detailsActivitesGrpPanel.Size = New System.Drawing.Size(1111, 331)
        Me.detailsActivitesGrpPanel.TabIndex = 0
        '
        'ModifierItem
        '
        Me.ModifierItem.AcceptsFocus = False
        Appearance1b.Image = 0
        Me.ModifierItem.Appearance = Appearance1b
        Me.ModifierItem.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        Me.ModifierItem.Font = New System.Drawing.Font("Arial", 6.25!)
        Appearance18a.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance18a.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ModifierItem.HotTrackAppearance = Appearance18a
        Me.ModifierItem.Location = New System.Drawing.Point(695, 11)
        Me.ModifierItem.Margin = New System.Windows.Forms.Padding(0)
        Me.ModifierItem.Name = "ModifierItem"
        Me.ModifierItem.Size = New System.Drawing.Size(29, 25)
        Me.ModifierItem.TabIndex = 4
        Me.ModifierItem.Text = "BD"
        Me.ModifierItem.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.ModifierItem.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.ModifierItem.WrapText = False
        '
        'TempsUnites2
        '
        Appearance16a.BackColor = System.Drawing.Color.White
        Appearance16a.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance16a.BorderColor3DBase = System.Drawing.SystemColors.ControlDark
        Me.TempsUnites2.Appearance = Appearance16a
        Me.TempsUnites2.AutoSize = False
        Me.TempsUnites2.BackColor = System.Drawing.Color.White
        Me.TempsUnites2.Location = New System.Drawing.Point(499, 127)
        Me.TempsUnites2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TempsUnites2.Name = "TempsUnites2"
        Me.TempsUnites2.ReadOnly = True
        Me.TempsUnites2.Size = New System.Drawing.Size(87, 25)
        Me.TempsUnites2.TabIndex = 18
        Me.TempsUnites2.Text = UNITESSURFACETXT
        Me.TempsUnites2.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TempsUnites2.WordWrap = False
        '
        'UnitesAlloc
        '
        Appearance15.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.UnitesAlloc.Appearance = Appearance15
        Me.UnitesAlloc.AutoSize = False
        Appearance19a.BackColor = System.Drawing.SystemColors.Control
        Appearance19a.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance19a.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance19a.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.UnitesAlloc.ButtonAppearance = Appearance19a
        Me.UnitesAlloc.CalcManager = Me.UltraCalcManager1
        Me.UnitesAlloc.DataSource = Me.UnitesAllocData
        Appearance26a.BorderColor = System.Drawing.Color.LightGray
        Me.UnitesAlloc.DisplayLayout.Appearance = Appearance26a
        Me.UnitesAlloc.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand26.ColHeadersVisible = False
        UltraGridColumn27.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn27.Header.VisiblePosition = 0
        UltraGridColumn27.Width = 86
        UltraGridBand26.Columns.AddRange(New Object() {UltraGridColumn27})
        Me.UnitesAlloc.DisplayLayout.BandsSerializer.Add(UltraGridBand26)
        Me.UnitesAlloc.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2b.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance2b.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2b.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2b.BorderColor = System.Drawing.SystemColors.Window
        Me.UnitesAlloc.DisplayLayout.GroupByBox.Appearance = Appearance2b
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UnitesAlloc.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance4
        Me.UnitesAlloc.DisplayLayout.GroupByBox.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Appearance28.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance28.BackColor2 = System.Drawing.SystemColors.Control
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance28.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UnitesAlloc.DisplayLayout.GroupByBox.PromptAppearance = Appearance28
        Me.UnitesAlloc.DisplayLayout.MaxColScrollRegions = 1
        Me.UnitesAlloc.DisplayLayout.MaxRowScrollRegions = 1
        Appearance31.BackColor = System.Drawing.SystemColors.Window
        Appearance31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitesAlloc.DisplayLayout.Override.ActiveCellAppearance = Appearance31
        Appearance32a.BackColor = System.Drawing.SystemColors.Window
        Appearance32a.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitesAlloc.DisplayLayout.Override.ActiveRowAppearance = Appearance32a
        Me.UnitesAlloc.DisplayLayout.Override.BorderStyleCell = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.UnitesAlloc.DisplayLayout.Override.BorderStyleRow = CType(1, Infragistics.Win.UIElementBorderStyle)
        Appearance31a.BackColor = System.Drawing.SystemColors.Window
        Me.UnitesAlloc.DisplayLayout.Override.CardAreaAppearance = Appearance31a
        Me.UnitesAlloc.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.UnitesAlloc.DisplayLayout.Override.CellPadding = 0
        Appearance3.BackColor = System.Drawing.SystemColors.Control
        Appearance3.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance3.BorderColor = System.Drawing.SystemColors.Window
        Me.UnitesAlloc.DisplayLayout.Override.GroupByRowAppearance = Appearance3
        Appearance5.BackColor = System.Drawing.SystemColors.Highlight
        Appearance5.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.UnitesAlloc.DisplayLayout.Override.HotTrackCellAppearance = Appearance5
        Me.UnitesAlloc.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance38.BackColor = System.Drawing.SystemColors.ControlLight
        Me.UnitesAlloc.DisplayLayout.Override.TemplateAddRowAppearance = Appearance38
        Me.UnitesAlloc.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.UnitesAlloc.DisplayLayout.ScrollBounds = CType(0, Infragistics.Win.UltraWinGrid.ScrollBounds)
        Me.UnitesAlloc.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.UnitesAlloc.DisplayMember = "Column 0"
        Me.UnitesAlloc.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.UnitesAlloc.Enabled = False
        Me.UnitesAlloc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitesAlloc.Location = New System.Drawing.Point(413, 297)
        Me.UnitesAlloc.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UnitesAlloc.MaxDropDownItems = 55
        Me.UnitesAlloc.Name = "UnitesAlloc"
        Me.UnitesAlloc.Size = New System.Drawing.Size(88, 25)
        Me.UnitesAlloc.TabIndex = 16
        Me.UnitesAlloc.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.UnitesAlloc.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UnitesAlloc.ValueMember = "Column 0"
        Me.UnitesAlloc.Visible = False
        '
        'UnitesAllocData
        '
        Me.UnitesAllocData.Band.Columns.AddRange(New Object() {UltraDataColumn31})
        Me.UnitesAllocData.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Unité(s)"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Alloc."})})
        '
        'PanelFormuleLieu
        '
        Me.PanelFormuleLieu.BackColor = System.Drawing.Color.Transparent
        Me.PanelFormuleLieu.Controls.Add(Me.FormuleText)
        Me.PanelFormuleLieu.Controls.Add(Me.UltraLabel11)
        Me.PanelFormuleLieu.Controls.Add(Me.FormuleUnites)
        Me.PanelFormuleLieu.Controls.Add(Me.UltraLabel12)
        Me.PanelFormuleLieu.Controls.Add(Me.UltraLabel13)
        Me.PanelFormuleLieu.Controls.Add(Me.ResultatFormuleText)
        Me.PanelFormuleLieu.Location = New System.Drawing.Point(217, 37)
        Me.PanelFormuleLieu.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PanelFormuleLieu.Name = "PanelFormuleLieu"
        Me.PanelFormuleLieu.Size = New System.Drawing.Size(717, 50)
        Me.PanelFormuleLieu.TabIndex = 24
        Me.PanelFormuleLieu.Visible = False
        '
        'UltraLabel11
        '
        Me.UltraLabel11.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel11.Location = New System.Drawing.Point(9, 16)
        Me.UltraLabel11.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(72, 22)
        Me.UltraLabel11.TabIndex = 0
        Me.UltraLabel11.Text = "Formule:"
        '
        'FormuleUnites
        '
        Appearance39.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.FormuleUnites.Appearance = Appearance39
        Me.FormuleUnites.AutoSize = False
        Appearance40.BackColor = System.Drawing.SystemColors.Control
        Appearance40.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance40.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.FormuleUnites.ButtonAppearance = Appearance40
        Me.FormuleUnites.CalcManager = Me.UltraCalcManager1
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

End Class
