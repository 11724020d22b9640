Partial Class PortesFenetres
    Inherits System.Windows.Forms.Form

    Friend WithEvents TypeActivitesCombo As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents TypeActivites As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents UnitesCombo As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Unites As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TypeOption As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents Group1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents PanelPOC As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CoutPOC As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents SurfaceFenetre As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TableauItem As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents ActivitesItem As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents ChoisirBD As Infragistics.Win.Misc.UltraButton
    Friend WithEvents HauteurText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LargeurText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Cadrage2X As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MateriauCombo As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents MateriauData As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents TableauAccessoires As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents ActivitesAccessoires As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents FoulageCombo As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents FoulageLabel As System.Windows.Forms.Label
    Friend WithEvents ChoisirAcc As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Accept As Infragistics.Win.Misc.UltraButton
    Friend WithEvents DescriptionBarre As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents AjouterBouton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CalcuImages As System.Windows.Forms.ImageList

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(PortesFenetres))
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AjouterOuiNon")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TypeActivite")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NomItem")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QteMat")
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnitesMat")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CoutUniMat")
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QteMD")
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnitesMD")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CoutUniMD")
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("AjouterOuiNon")
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("TypeActivite")
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NomItem")
        Dim UltraDataColumn6 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("QteMat")
        Dim UltraDataColumn7 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("UnitesMat")
        Dim UltraDataColumn8 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("CoutUniMat")
        Dim UltraDataColumn9 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("QteMD")
        Dim UltraDataColumn10 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("UnitesMD")
        Dim UltraDataColumn11 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("CoutUniMD")
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim EditorButton2 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim EditorButton3 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand4 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn12 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand5 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AjouterOuiNon")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TypeActivite")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NomItem")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QteMat")
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnitesMat")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CoutUniMat")
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QteMD")
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnitesMD")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CoutUniMD")
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook2 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn13 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("AjouterOuiNon")
        Dim UltraDataColumn14 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("TypeActivite")
        Dim UltraDataColumn15 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NomItem")
        Dim UltraDataColumn16 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("QteMat")
        Dim UltraDataColumn17 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("UnitesMat")
        Dim UltraDataColumn18 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("CoutUniMat")
        Dim UltraDataColumn19 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("QteMD")
        Dim UltraDataColumn20 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("UnitesMD")
        Dim UltraDataColumn21 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("CoutUniMD")
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand6 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance102 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance104 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance106 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance107 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance109 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance110 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.TypeActivitesCombo = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.TypeActivites = New Infragistics.Win.UltraWinDataSource.UltraDataSource()
        Me.UnitesCombo = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.Unites = New Infragistics.Win.UltraWinDataSource.UltraDataSource()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TypeOption = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.Group1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.PanelPOC = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CoutPOC = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.SurfaceFenetre = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TableauItem = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.ActivitesItem = New Infragistics.Win.UltraWinDataSource.UltraDataSource()
        Me.ChoisirBD = New Infragistics.Win.Misc.UltraButton()
        Me.HauteurText = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LargeurText = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Cadrage2X = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MateriauCombo = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.MateriauData = New Infragistics.Win.UltraWinDataSource.UltraDataSource()
        Me.TableauAccessoires = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.ActivitesAccessoires = New Infragistics.Win.UltraWinDataSource.UltraDataSource()
        Me.FoulageCombo = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.FoulageLabel = New System.Windows.Forms.Label()
        Me.ChoisirAcc = New Infragistics.Win.Misc.UltraButton()
        Me.Accept = New Infragistics.Win.Misc.UltraButton()
        Me.DescriptionBarre = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.AjouterBouton = New Infragistics.Win.Misc.UltraButton()
        Me.CalcuImages = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.TypeActivitesCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeActivites, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnitesCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Unites, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeOption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group1.SuspendLayout()
        Me.PanelPOC.SuspendLayout()
        CType(Me.CoutPOC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SurfaceFenetre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TableauItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ActivitesItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HauteurText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LargeurText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.MateriauCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MateriauData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TableauAccessoires, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ActivitesAccessoires, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FoulageCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DescriptionBarre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TypeActivitesCombo
        '
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.TypeActivitesCombo.Appearance = Appearance1
        Appearance2.BackColor = System.Drawing.SystemColors.Control
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance2.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.TypeActivitesCombo.ButtonAppearance = Appearance2
        Me.TypeActivitesCombo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.TypeActivitesCombo.DataMember = "Band 0"
        Me.TypeActivitesCombo.DataSource = Me.TypeActivites
        Appearance3.BorderColor = System.Drawing.Color.LightGray
        Me.TypeActivitesCombo.DisplayLayout.Appearance = Appearance3
        Me.TypeActivitesCombo.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.ColHeadersVisible = False
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 134
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1})
        UltraGridBand1.GroupHeadersVisible = False
        Me.TypeActivitesCombo.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.TypeActivitesCombo.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance4.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance4.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.BorderColor = System.Drawing.SystemColors.Window
        Me.TypeActivitesCombo.DisplayLayout.GroupByBox.Appearance = Appearance4
        Appearance5.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TypeActivitesCombo.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance5
        Me.TypeActivitesCombo.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance6.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance6.BackColor2 = System.Drawing.SystemColors.Control
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance6.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TypeActivitesCombo.DisplayLayout.GroupByBox.PromptAppearance = Appearance6
        Me.TypeActivitesCombo.DisplayLayout.MaxColScrollRegions = 1
        Me.TypeActivitesCombo.DisplayLayout.MaxRowScrollRegions = 1
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Appearance7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TypeActivitesCombo.DisplayLayout.Override.ActiveCellAppearance = Appearance7
        Appearance8.BackColor = System.Drawing.SystemColors.Window
        Appearance8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TypeActivitesCombo.DisplayLayout.Override.ActiveRowAppearance = Appearance8
        Me.TypeActivitesCombo.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.TypeActivitesCombo.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance9.BackColor = System.Drawing.SystemColors.Window
        Me.TypeActivitesCombo.DisplayLayout.Override.CardAreaAppearance = Appearance9
        Me.TypeActivitesCombo.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.TypeActivitesCombo.DisplayLayout.Override.CellPadding = 0
        Appearance10.BackColor = System.Drawing.SystemColors.Control
        Appearance10.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance10.BorderColor = System.Drawing.SystemColors.Window
        Me.TypeActivitesCombo.DisplayLayout.Override.GroupByRowAppearance = Appearance10
        Appearance11.BackColor = System.Drawing.SystemColors.Highlight
        Appearance11.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TypeActivitesCombo.DisplayLayout.Override.HotTrackCellAppearance = Appearance11
        Me.TypeActivitesCombo.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TypeActivitesCombo.DisplayLayout.Override.TemplateAddRowAppearance = Appearance12
        Me.TypeActivitesCombo.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.TypeActivitesCombo.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.TypeActivitesCombo.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.TypeActivitesCombo.DisplayMember = "Column 0"
        Me.TypeActivitesCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TypeActivitesCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeActivitesCombo.Location = New System.Drawing.Point(16, 136)
        Me.TypeActivitesCombo.MaxDropDownItems = 55
        Me.TypeActivitesCombo.Name = "TypeActivitesCombo"
        Me.TypeActivitesCombo.Size = New System.Drawing.Size(136, 19)
        Me.TypeActivitesCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.TypeActivitesCombo.TabIndex = 18
        Me.TypeActivitesCombo.Text = "Text"
        Me.TypeActivitesCombo.ValueMember = "Column 0"
        '
        'TypeActivites
        '
        Me.TypeActivites.Band.Columns.AddRange(New Object() {UltraDataColumn1})
        Me.TypeActivites.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Démolir"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Fournir Mat. MD."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Fournir Matériel"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Fournir Main d'oeuvre"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Fournir Équipements"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Gratter/glaiser"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Laver/nettoyer"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Peinturer (Couleur)"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Peinturer (Fond)"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Peinturer (Fini)"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Remplacer"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Réparer"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Sabler/vernir"})})
        '
        'UnitesCombo
        '
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.UnitesCombo.Appearance = Appearance13
        Appearance14.BackColor = System.Drawing.SystemColors.Control
        Appearance14.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance14.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.UnitesCombo.ButtonAppearance = Appearance14
        Me.UnitesCombo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.UnitesCombo.DataMember = "Band 0"
        Me.UnitesCombo.DataSource = Me.Unites
        Appearance15.BorderColor = System.Drawing.Color.LightGray
        Me.UnitesCombo.DisplayLayout.Appearance = Appearance15
        Me.UnitesCombo.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand2.ColHeadersVisible = False
        UltraGridColumn2.Header.VisiblePosition = 0
        UltraGridColumn2.Width = 94
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn2})
        UltraGridBand2.GroupHeadersVisible = False
        Me.UnitesCombo.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.UnitesCombo.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance16.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance16.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance16.BorderColor = System.Drawing.SystemColors.Window
        Me.UnitesCombo.DisplayLayout.GroupByBox.Appearance = Appearance16
        Appearance17.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UnitesCombo.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance17
        Me.UnitesCombo.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance18.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance18.BackColor2 = System.Drawing.SystemColors.Control
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance18.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UnitesCombo.DisplayLayout.GroupByBox.PromptAppearance = Appearance18
        Me.UnitesCombo.DisplayLayout.MaxColScrollRegions = 1
        Me.UnitesCombo.DisplayLayout.MaxRowScrollRegions = 1
        Appearance19.BackColor = System.Drawing.SystemColors.Window
        Appearance19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitesCombo.DisplayLayout.Override.ActiveCellAppearance = Appearance19
        Appearance20.BackColor = System.Drawing.SystemColors.Window
        Appearance20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitesCombo.DisplayLayout.Override.ActiveRowAppearance = Appearance20
        Me.UnitesCombo.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.UnitesCombo.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance21.BackColor = System.Drawing.SystemColors.Window
        Me.UnitesCombo.DisplayLayout.Override.CardAreaAppearance = Appearance21
        Me.UnitesCombo.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.UnitesCombo.DisplayLayout.Override.CellPadding = 0
        Appearance22.BackColor = System.Drawing.SystemColors.Control
        Appearance22.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance22.BorderColor = System.Drawing.SystemColors.Window
        Me.UnitesCombo.DisplayLayout.Override.GroupByRowAppearance = Appearance22
        Appearance23.BackColor = System.Drawing.SystemColors.Highlight
        Appearance23.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.UnitesCombo.DisplayLayout.Override.HotTrackCellAppearance = Appearance23
        Me.UnitesCombo.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance24.BackColor = System.Drawing.SystemColors.ControlLight
        Me.UnitesCombo.DisplayLayout.Override.TemplateAddRowAppearance = Appearance24
        Me.UnitesCombo.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.UnitesCombo.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UnitesCombo.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.UnitesCombo.DisplayMember = "Column 0"
        Me.UnitesCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.UnitesCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitesCombo.Location = New System.Drawing.Point(376, 128)
        Me.UnitesCombo.MaxDropDownItems = 55
        Me.UnitesCombo.Name = "UnitesCombo"
        Me.UnitesCombo.Size = New System.Drawing.Size(96, 19)
        Me.UnitesCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UnitesCombo.TabIndex = 16
        Me.UnitesCombo.Text = "Text"
        Me.UnitesCombo.ValueMember = "Column 0"
        Me.UnitesCombo.Visible = False
        '
        'Unites
        '
        Me.Unites.Band.Columns.AddRange(New Object() {UltraDataColumn2})
        Me.Unites.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "P.C."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Po. C."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "P.L."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Unité(s)"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Alloc."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Verg. ca."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Verg. cu."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "M. ca."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "M. cu."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Heures"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Marches"})})
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Type:"
        '
        'TypeOption
        '
        Me.TypeOption.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.TypeOption.ItemAppearance = Appearance25
        ValueListItem1.DataValue = "Porte"
        ValueListItem1.DisplayText = "Porte"
        ValueListItem2.DataValue = "Fenêtre"
        ValueListItem2.DisplayText = "Fenêtre"
        Me.TypeOption.Items.Add(ValueListItem1)
        Me.TypeOption.Items.Add(ValueListItem2)
        Me.TypeOption.Location = New System.Drawing.Point(56, 8)
        Me.TypeOption.Name = "TypeOption"
        Me.TypeOption.Size = New System.Drawing.Size(120, 16)
        Me.TypeOption.TabIndex = 1
        '
        'Group1
        '
        Me.Group1.Controls.Add(Me.PanelPOC)
        Me.Group1.Controls.Add(Me.TableauItem)
        Me.Group1.Controls.Add(Me.ChoisirBD)
        Me.Group1.Controls.Add(Me.HauteurText)
        Me.Group1.Controls.Add(Me.Label2)
        Me.Group1.Controls.Add(Me.Label3)
        Me.Group1.Controls.Add(Me.LargeurText)
        Me.Group1.Controls.Add(Me.UnitesCombo)
        Me.Group1.Controls.Add(Me.TypeActivitesCombo)
        Me.Group1.Location = New System.Drawing.Point(8, 64)
        Me.Group1.Name = "Group1"
        Me.Group1.Size = New System.Drawing.Size(808, 168)
        Me.Group1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.Group1.TabIndex = 2
        Me.Group1.Text = "Porte en tant que telle"
        Me.Group1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'PanelPOC
        '
        Me.PanelPOC.BackColor = System.Drawing.Color.Transparent
        Me.PanelPOC.Controls.Add(Me.Label6)
        Me.PanelPOC.Controls.Add(Me.CoutPOC)
        Me.PanelPOC.Controls.Add(Me.SurfaceFenetre)
        Me.PanelPOC.Controls.Add(Me.Label7)
        Me.PanelPOC.Location = New System.Drawing.Point(296, 56)
        Me.PanelPOC.Name = "PanelPOC"
        Me.PanelPOC.Size = New System.Drawing.Size(368, 32)
        Me.PanelPOC.TabIndex = 19
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(8, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 23)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Surface:"
        '
        'CoutPOC
        '
        Appearance26.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.CoutPOC.Appearance = Appearance26
        Appearance27.Image = resources.GetObject("Appearance27.Image")
        EditorButton1.Appearance = Appearance27
        EditorButton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        EditorButton1.Visible = False
        Me.CoutPOC.ButtonsRight.Add(EditorButton1)
        Me.CoutPOC.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.CoutPOC.Location = New System.Drawing.Point(280, 8)
        Me.CoutPOC.Name = "CoutPOC"
        Me.CoutPOC.Size = New System.Drawing.Size(80, 19)
        Me.CoutPOC.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.CoutPOC.TabIndex = 0
        Me.CoutPOC.Tag = ""
        Me.CoutPOC.Text = "0,15 $"
        '
        'SurfaceFenetre
        '
        Me.SurfaceFenetre.Location = New System.Drawing.Point(56, 8)
        Me.SurfaceFenetre.Name = "SurfaceFenetre"
        Me.SurfaceFenetre.ReadOnly = True
        Me.SurfaceFenetre.Size = New System.Drawing.Size(120, 21)
        Me.SurfaceFenetre.TabIndex = 0
        Me.SurfaceFenetre.Text = "7,25 po ²"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(184, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 23)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Coût mat. au po ²:"
        '
        'TableauItem
        '
        Me.TableauItem.DataMember = "Band 0"
        Me.TableauItem.DataSource = Me.ActivitesItem
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.TableauItem.DisplayLayout.Appearance = Appearance28
        Me.TableauItem.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn3.Header.Caption = ""
        UltraGridColumn3.Header.VisiblePosition = 0
        UltraGridColumn3.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn3.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn3.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn3.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn4.EditorControl = Me.TypeActivitesCombo
        UltraGridColumn4.Header.Caption = "Description"
        UltraGridColumn4.Header.VisiblePosition = 8
        UltraGridColumn4.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn4.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn4.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(78, 0)
        UltraGridColumn4.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn4.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn5.Header.Caption = ""
        UltraGridColumn5.Header.VisiblePosition = 1
        UltraGridColumn5.RowLayoutColumnInfo.OriginX = 4
        UltraGridColumn5.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn5.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(178, 0)
        UltraGridColumn5.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn5.RowLayoutColumnInfo.SpanY = 2
        Appearance29.BackColor = System.Drawing.Color.Transparent
        Appearance29.BackColor2 = System.Drawing.Color.Transparent
        Appearance29.BorderColor = System.Drawing.Color.Transparent
        Appearance29.Image = resources.GetObject("Appearance29.Image")
        UltraGridColumn6.CellButtonAppearance = Appearance29
        UltraGridColumn6.Format = "N2"
        UltraGridColumn6.Header.Caption = "Matériel: Quantité"
        UltraGridColumn6.Header.VisiblePosition = 2
        UltraGridColumn6.RowLayoutColumnInfo.OriginX = 6
        UltraGridColumn6.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn6.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(79, 0)
        UltraGridColumn6.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn6.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn6.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
        UltraGridColumn7.EditorControl = Me.UnitesCombo
        UltraGridColumn7.Header.Caption = "Matériel: Unités"
        UltraGridColumn7.Header.VisiblePosition = 3
        UltraGridColumn7.RowLayoutColumnInfo.OriginX = 8
        UltraGridColumn7.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn7.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(76, 0)
        UltraGridColumn7.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn7.RowLayoutColumnInfo.SpanY = 2
        Appearance30.BackColor = System.Drawing.Color.Transparent
        Appearance30.BackColor2 = System.Drawing.Color.Transparent
        Appearance30.BorderColor = System.Drawing.Color.Transparent
        Appearance30.Image = resources.GetObject("Appearance30.Image")
        UltraGridColumn8.CellButtonAppearance = Appearance30
        UltraGridColumn8.Format = "C2"
        UltraGridColumn8.Header.Caption = "Matériel: Coût Uni."
        UltraGridColumn8.Header.VisiblePosition = 4
        UltraGridColumn8.RowLayoutColumnInfo.OriginX = 10
        UltraGridColumn8.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn8.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(70, 0)
        UltraGridColumn8.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn8.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn8.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
        Appearance31.BackColor = System.Drawing.Color.Transparent
        Appearance31.BackColor2 = System.Drawing.Color.Transparent
        Appearance31.BorderColor = System.Drawing.Color.Transparent
        Appearance31.Image = resources.GetObject("Appearance31.Image")
        UltraGridColumn9.CellButtonAppearance = Appearance31
        UltraGridColumn9.Format = "N2"
        UltraGridColumn9.Header.Caption = "Main d'o.: Quantité"
        UltraGridColumn9.Header.VisiblePosition = 5
        UltraGridColumn9.RowLayoutColumnInfo.OriginX = 12
        UltraGridColumn9.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn9.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(70, 0)
        UltraGridColumn9.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn9.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn9.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
        UltraGridColumn10.EditorControl = Me.UnitesCombo
        UltraGridColumn10.Header.Caption = "Main d'o.: Unités"
        UltraGridColumn10.Header.VisiblePosition = 6
        UltraGridColumn10.RowLayoutColumnInfo.OriginX = 14
        UltraGridColumn10.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn10.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(74, 0)
        UltraGridColumn10.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn10.RowLayoutColumnInfo.SpanY = 2
        Appearance32.BackColor = System.Drawing.Color.Transparent
        Appearance32.BackColor2 = System.Drawing.Color.Transparent
        Appearance32.BorderColor = System.Drawing.Color.Transparent
        Appearance32.Image = resources.GetObject("Appearance32.Image")
        UltraGridColumn11.CellButtonAppearance = Appearance32
        UltraGridColumn11.Format = "C2"
        UltraGridColumn11.Header.Caption = "Main d'o.: Coût Uni."
        UltraGridColumn11.Header.VisiblePosition = 7
        UltraGridColumn11.RowLayoutColumnInfo.OriginX = 16
        UltraGridColumn11.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn11.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(63, 0)
        UltraGridColumn11.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn11.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn11.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11})
        UltraGridBand3.UseRowLayout = True
        Me.TableauItem.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.TableauItem.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TableauItem.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance33.BackColor = System.Drawing.Color.White
        Me.TableauItem.DisplayLayout.EmptyRowSettings.CellAppearance = Appearance33
        Appearance34.BackColor = System.Drawing.Color.White
        Me.TableauItem.DisplayLayout.EmptyRowSettings.RowAppearance = Appearance34
        Appearance35.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance35.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance35.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauItem.DisplayLayout.GroupByBox.Appearance = Appearance35
        Appearance36.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauItem.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance36
        Me.TableauItem.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance37.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance37.BackColor2 = System.Drawing.SystemColors.Control
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance37.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauItem.DisplayLayout.GroupByBox.PromptAppearance = Appearance37
        Me.TableauItem.DisplayLayout.GroupByBox.ShowBandLabels = Infragistics.Win.UltraWinGrid.ShowBandLabels.IntermediateBandsOnly
        Me.TableauItem.DisplayLayout.MaxColScrollRegions = 1
        Me.TableauItem.DisplayLayout.MaxRowScrollRegions = 1
        Appearance38.BackColor = System.Drawing.Color.White
        Me.TableauItem.DisplayLayout.Override.AddRowAppearance = Appearance38
        Appearance39.BackColor = System.Drawing.Color.White
        Me.TableauItem.DisplayLayout.Override.AddRowCellAppearance = Appearance39
        Me.TableauItem.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.TableauItem.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.TableauItem.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauItem.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauItem.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauItem.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.TableauItem.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance40.BackColor = System.Drawing.Color.Transparent
        Me.TableauItem.DisplayLayout.Override.CardAreaAppearance = Appearance40
        Appearance41.BackColor = System.Drawing.SystemColors.Control
        Appearance41.ForeColor = System.Drawing.Color.Black
        Me.TableauItem.DisplayLayout.Override.CardCaptionAppearance = Appearance41
        Appearance42.BackColor = System.Drawing.Color.White
        Appearance42.BorderColor = System.Drawing.Color.Silver
        Appearance42.TextTrimming = Infragistics.Win.TextTrimming.Word
        Me.TableauItem.DisplayLayout.Override.CellAppearance = Appearance42
        Me.TableauItem.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.TableauItem.DisplayLayout.Override.CellPadding = 3
        Appearance43.BackColor = System.Drawing.SystemColors.Control
        Appearance43.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance43.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance43.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauItem.DisplayLayout.Override.GroupByRowAppearance = Appearance43
        Appearance44.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Appearance44.ForeColorDisabled = System.Drawing.Color.FromArgb(172, 168, 153)
        Appearance44.TextHAlign = Infragistics.Win.HAlign.Left
        Me.TableauItem.DisplayLayout.Override.HeaderAppearance = Appearance44
        Me.TableauItem.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance45.BorderColor = System.Drawing.Color.LightGray
        Appearance45.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.TableauItem.DisplayLayout.Override.RowAppearance = Appearance45
        Me.TableauItem.DisplayLayout.Override.RowFilterAction = Infragistics.Win.UltraWinGrid.RowFilterAction.DisableFilteredOutRows
        Me.TableauItem.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauItem.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance46.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TableauItem.DisplayLayout.Override.SelectedCellAppearance = Appearance46
        Appearance47.BorderColor = System.Drawing.Color.Black
        Appearance47.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TableauItem.DisplayLayout.Override.SelectedRowAppearance = Appearance47
        Me.TableauItem.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.TableauItem.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.TableauItem.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Appearance48.BackColor = System.Drawing.Color.White
        Me.TableauItem.DisplayLayout.Override.TemplateAddRowAppearance = Appearance48
        Appearance49.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TableauItem.DisplayLayout.Override.TemplateAddRowCellAppearance = Appearance49
        Me.TableauItem.DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauItem.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance50.BackColor = System.Drawing.SystemColors.Control
        Appearance50.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        ScrollBarLook1.Appearance = Appearance50
        Appearance51.BackColor = System.Drawing.SystemColors.Control
        Appearance51.BackColor2 = System.Drawing.Color.White
        ScrollBarLook1.TrackAppearance = Appearance51
        Me.TableauItem.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.TableauItem.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.TableauItem.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableauItem.Location = New System.Drawing.Point(8, 96)
        Me.TableauItem.Name = "TableauItem"
        Me.TableauItem.Size = New System.Drawing.Size(787, 64)
        Me.TableauItem.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauItem.TabIndex = 17
        Me.TableauItem.Text = "Coûts engendrés par l'activité"
        Me.TableauItem.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnUpdate
        '
        'ActivitesItem
        '
        UltraDataColumn3.DataType = GetType(Boolean)
        UltraDataColumn6.DataType = GetType(Double)
        UltraDataColumn8.DataType = GetType(Double)
        UltraDataColumn9.DataType = GetType(Double)
        UltraDataColumn11.DataType = GetType(Double)
        Me.ActivitesItem.Band.Columns.AddRange(New Object() {UltraDataColumn3, UltraDataColumn4, UltraDataColumn5, UltraDataColumn6, UltraDataColumn7, UltraDataColumn8, UltraDataColumn9, UltraDataColumn10, UltraDataColumn11})
        Me.ActivitesItem.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"AjouterOuiNon", True, "TypeActivite", "Remplacer", "NomItem", "Porte", "QteMat", New Decimal(New Integer() {1, 0, 0, 0}), "UnitesMat", "Unité(s)", "CoutUniMat", New Decimal(New Integer() {0, 0, 0, 0}), "QteMD", New Decimal(New Integer() {1, 0, 0, 0}), "UnitesMD", "Unité(s)", "CoutUniMD", New Decimal(New Integer() {0, 0, 0, 0})})})
        '
        'ChoisirBD
        '
        Me.ChoisirBD.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Appearance52.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance52.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance52.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance52.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.ChoisirBD.Appearance = Appearance52
        Me.ChoisirBD.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance53.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance53.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.ChoisirBD.HotTrackAppearance = Appearance53
        Me.ChoisirBD.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.ChoisirBD.Location = New System.Drawing.Point(8, 32)
        Me.ChoisirBD.Name = "ChoisirBD"
        Me.ChoisirBD.Size = New System.Drawing.Size(224, 21)
        Me.ChoisirBD.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.ChoisirBD.TabIndex = 14
        Me.ChoisirBD.Text = "Choisir dans la base de données"
        Me.ChoisirBD.WrapText = False
        '
        'HauteurText
        '
        Appearance54.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.HauteurText.Appearance = Appearance54
        Appearance55.Image = resources.GetObject("Appearance55.Image")
        EditorButton2.Appearance = Appearance55
        EditorButton2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        EditorButton2.Visible = False
        Me.HauteurText.ButtonsRight.Add(EditorButton2)
        Me.HauteurText.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.HauteurText.Location = New System.Drawing.Point(200, 64)
        Me.HauteurText.Name = "HauteurText"
        Me.HauteurText.Size = New System.Drawing.Size(88, 21)
        Me.HauteurText.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.HauteurText.TabIndex = 0
        Me.HauteurText.Text = "7,00 pi"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(144, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Hauteur:"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(8, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Largeur:"
        '
        'LargeurText
        '
        Appearance56.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.LargeurText.Appearance = Appearance56
        Appearance57.Image = resources.GetObject("Appearance57.Image")
        EditorButton3.Appearance = Appearance57
        EditorButton3.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        EditorButton3.Visible = False
        Me.LargeurText.ButtonsRight.Add(EditorButton3)
        Me.LargeurText.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.LargeurText.Location = New System.Drawing.Point(56, 64)
        Me.LargeurText.Name = "LargeurText"
        Me.LargeurText.Size = New System.Drawing.Size(80, 21)
        Me.LargeurText.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.LargeurText.TabIndex = 0
        Me.LargeurText.Text = "2,00 pi"
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.Controls.Add(Me.Cadrage2X)
        Me.UltraGroupBox2.Controls.Add(Me.Label4)
        Me.UltraGroupBox2.Controls.Add(Me.MateriauCombo)
        Me.UltraGroupBox2.Controls.Add(Me.TableauAccessoires)
        Me.UltraGroupBox2.Controls.Add(Me.FoulageCombo)
        Me.UltraGroupBox2.Controls.Add(Me.FoulageLabel)
        Me.UltraGroupBox2.Controls.Add(Me.ChoisirAcc)
        Me.UltraGroupBox2.Location = New System.Drawing.Point(8, 232)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(808, 368)
        Me.UltraGroupBox2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGroupBox2.TabIndex = 2
        Me.UltraGroupBox2.Text = "Accessoires"
        Me.UltraGroupBox2.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Cadrage2X
        '
        Me.Cadrage2X.BackColor = System.Drawing.Color.Transparent
        Me.Cadrage2X.Checked = True
        Me.Cadrage2X.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Cadrage2X.Location = New System.Drawing.Point(328, 32)
        Me.Cadrage2X.Name = "Cadrage2X"
        Me.Cadrage2X.TabIndex = 17
        Me.Cadrage2X.Text = "2x Cadrage"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(8, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 23)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Matériau du cadrage:"
        '
        'MateriauCombo
        '
        Appearance58.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.MateriauCombo.Appearance = Appearance58
        Appearance59.BackColor = System.Drawing.SystemColors.Control
        Appearance59.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance59.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance59.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.MateriauCombo.ButtonAppearance = Appearance59
        Me.MateriauCombo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.MateriauCombo.DataMember = "Band 0"
        Me.MateriauCombo.DataSource = Me.MateriauData
        Appearance60.BorderColor = System.Drawing.Color.LightGray
        Me.MateriauCombo.DisplayLayout.Appearance = Appearance60
        Me.MateriauCombo.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand4.ColHeadersVisible = False
        UltraGridColumn12.Header.VisiblePosition = 0
        UltraGridColumn12.Width = 142
        UltraGridBand4.Columns.AddRange(New Object() {UltraGridColumn12})
        UltraGridBand4.GroupHeadersVisible = False
        Me.MateriauCombo.DisplayLayout.BandsSerializer.Add(UltraGridBand4)
        Me.MateriauCombo.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance61.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance61.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance61.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance61.BorderColor = System.Drawing.SystemColors.Window
        Me.MateriauCombo.DisplayLayout.GroupByBox.Appearance = Appearance61
        Appearance62.ForeColor = System.Drawing.SystemColors.GrayText
        Me.MateriauCombo.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance62
        Me.MateriauCombo.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance63.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance63.BackColor2 = System.Drawing.SystemColors.Control
        Appearance63.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance63.ForeColor = System.Drawing.SystemColors.GrayText
        Me.MateriauCombo.DisplayLayout.GroupByBox.PromptAppearance = Appearance63
        Me.MateriauCombo.DisplayLayout.MaxColScrollRegions = 1
        Me.MateriauCombo.DisplayLayout.MaxRowScrollRegions = 1
        Appearance64.BackColor = System.Drawing.SystemColors.Window
        Appearance64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MateriauCombo.DisplayLayout.Override.ActiveCellAppearance = Appearance64
        Appearance65.BackColor = System.Drawing.SystemColors.Window
        Appearance65.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MateriauCombo.DisplayLayout.Override.ActiveRowAppearance = Appearance65
        Me.MateriauCombo.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.MateriauCombo.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance66.BackColor = System.Drawing.SystemColors.Window
        Me.MateriauCombo.DisplayLayout.Override.CardAreaAppearance = Appearance66
        Me.MateriauCombo.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.MateriauCombo.DisplayLayout.Override.CellPadding = 0
        Appearance67.BackColor = System.Drawing.SystemColors.Control
        Appearance67.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance67.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance67.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance67.BorderColor = System.Drawing.SystemColors.Window
        Me.MateriauCombo.DisplayLayout.Override.GroupByRowAppearance = Appearance67
        Appearance68.BackColor = System.Drawing.SystemColors.Highlight
        Appearance68.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.MateriauCombo.DisplayLayout.Override.HotTrackCellAppearance = Appearance68
        Me.MateriauCombo.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance69.BackColor = System.Drawing.SystemColors.ControlLight
        Me.MateriauCombo.DisplayLayout.Override.TemplateAddRowAppearance = Appearance69
        Me.MateriauCombo.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.MateriauCombo.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.MateriauCombo.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.MateriauCombo.DisplayMember = "Column 0"
        Me.MateriauCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.MateriauCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MateriauCombo.Location = New System.Drawing.Point(128, 32)
        Me.MateriauCombo.MaxDropDownItems = 55
        Me.MateriauCombo.Name = "MateriauCombo"
        Me.MateriauCombo.Size = New System.Drawing.Size(144, 19)
        Me.MateriauCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.MateriauCombo.TabIndex = 10
        Me.MateriauCombo.Text = "Text"
        Me.MateriauCombo.ValueMember = "Column 0"
        '
        'MateriauData
        '
        Me.MateriauData.Band.Columns.AddRange(New Object() {UltraDataColumn12})
        Me.MateriauData.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Chêne sélect"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Pin jointé"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Érable"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Aluminium"})})
        '
        'TableauAccessoires
        '
        Me.TableauAccessoires.DataMember = "Band 0"
        Me.TableauAccessoires.DataSource = Me.ActivitesAccessoires
        Appearance70.BackColor = System.Drawing.Color.White
        Appearance70.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.TableauAccessoires.DisplayLayout.Appearance = Appearance70
        Me.TableauAccessoires.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn13.Header.Caption = ""
        UltraGridColumn13.Header.VisiblePosition = 0
        UltraGridColumn13.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn13.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn13.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn13.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn14.EditorControl = Me.TypeActivitesCombo
        UltraGridColumn14.Header.Caption = "Description"
        UltraGridColumn14.Header.VisiblePosition = 8
        UltraGridColumn14.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn14.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn14.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(78, 0)
        UltraGridColumn14.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn14.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn15.Header.Caption = ""
        UltraGridColumn15.Header.VisiblePosition = 1
        UltraGridColumn15.RowLayoutColumnInfo.OriginX = 4
        UltraGridColumn15.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn15.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(178, 0)
        UltraGridColumn15.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn15.RowLayoutColumnInfo.SpanY = 2
        Appearance71.BackColor = System.Drawing.Color.Transparent
        Appearance71.BackColor2 = System.Drawing.Color.Transparent
        Appearance71.BorderColor = System.Drawing.Color.Transparent
        Appearance71.Image = resources.GetObject("Appearance71.Image")
        UltraGridColumn16.CellButtonAppearance = Appearance71
        UltraGridColumn16.Format = "N2"
        UltraGridColumn16.Header.Caption = "Matériel: Quantité"
        UltraGridColumn16.Header.VisiblePosition = 2
        UltraGridColumn16.RowLayoutColumnInfo.OriginX = 6
        UltraGridColumn16.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn16.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn16.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn16.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
        UltraGridColumn17.EditorControl = Me.UnitesCombo
        UltraGridColumn17.Header.Caption = "Matériel: Unités"
        UltraGridColumn17.Header.VisiblePosition = 3
        UltraGridColumn17.RowLayoutColumnInfo.OriginX = 8
        UltraGridColumn17.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn17.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(76, 0)
        UltraGridColumn17.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn17.RowLayoutColumnInfo.SpanY = 2
        Appearance72.BackColor = System.Drawing.Color.Transparent
        Appearance72.BackColor2 = System.Drawing.Color.Transparent
        Appearance72.BorderColor = System.Drawing.Color.Transparent
        Appearance72.Image = resources.GetObject("Appearance72.Image")
        UltraGridColumn18.CellButtonAppearance = Appearance72
        UltraGridColumn18.Format = "C2"
        UltraGridColumn18.Header.Caption = "Matériel: Coût Uni."
        UltraGridColumn18.Header.VisiblePosition = 4
        UltraGridColumn18.RowLayoutColumnInfo.OriginX = 10
        UltraGridColumn18.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn18.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(70, 0)
        UltraGridColumn18.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn18.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn18.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
        Appearance73.BackColor = System.Drawing.Color.Transparent
        Appearance73.BackColor2 = System.Drawing.Color.Transparent
        Appearance73.BorderColor = System.Drawing.Color.Transparent
        Appearance73.Image = resources.GetObject("Appearance73.Image")
        UltraGridColumn19.CellButtonAppearance = Appearance73
        UltraGridColumn19.Format = "N2"
        UltraGridColumn19.Header.Caption = "Main d'o.: Quantité"
        UltraGridColumn19.Header.VisiblePosition = 5
        UltraGridColumn19.RowLayoutColumnInfo.OriginX = 12
        UltraGridColumn19.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn19.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(70, 0)
        UltraGridColumn19.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn19.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn19.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
        UltraGridColumn20.EditorControl = Me.UnitesCombo
        UltraGridColumn20.Header.Caption = "Main d'o.: Unités"
        UltraGridColumn20.Header.VisiblePosition = 6
        UltraGridColumn20.RowLayoutColumnInfo.OriginX = 14
        UltraGridColumn20.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn20.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(74, 0)
        UltraGridColumn20.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn20.RowLayoutColumnInfo.SpanY = 2
        Appearance74.BackColor = System.Drawing.Color.Transparent
        Appearance74.BackColor2 = System.Drawing.Color.Transparent
        Appearance74.BorderColor = System.Drawing.Color.Transparent
        Appearance74.Image = resources.GetObject("Appearance74.Image")
        UltraGridColumn21.CellButtonAppearance = Appearance74
        UltraGridColumn21.Format = "C2"
        UltraGridColumn21.Header.Caption = "Main d'o.: Coût Uni."
        UltraGridColumn21.Header.VisiblePosition = 7
        UltraGridColumn21.RowLayoutColumnInfo.OriginX = 16
        UltraGridColumn21.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn21.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(63, 0)
        UltraGridColumn21.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn21.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn21.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
        UltraGridBand5.Columns.AddRange(New Object() {UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21})
        UltraGridBand5.UseRowLayout = True
        Me.TableauAccessoires.DisplayLayout.BandsSerializer.Add(UltraGridBand5)
        Me.TableauAccessoires.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TableauAccessoires.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance75.BackColor = System.Drawing.Color.White
        Me.TableauAccessoires.DisplayLayout.EmptyRowSettings.CellAppearance = Appearance75
        Appearance76.BackColor = System.Drawing.Color.White
        Me.TableauAccessoires.DisplayLayout.EmptyRowSettings.RowAppearance = Appearance76
        Appearance77.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance77.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance77.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance77.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauAccessoires.DisplayLayout.GroupByBox.Appearance = Appearance77
        Appearance78.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauAccessoires.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance78
        Me.TableauAccessoires.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance79.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance79.BackColor2 = System.Drawing.SystemColors.Control
        Appearance79.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance79.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauAccessoires.DisplayLayout.GroupByBox.PromptAppearance = Appearance79
        Me.TableauAccessoires.DisplayLayout.GroupByBox.ShowBandLabels = Infragistics.Win.UltraWinGrid.ShowBandLabels.IntermediateBandsOnly
        Me.TableauAccessoires.DisplayLayout.MaxColScrollRegions = 1
        Me.TableauAccessoires.DisplayLayout.MaxRowScrollRegions = 1
        Appearance80.BackColor = System.Drawing.Color.White
        Me.TableauAccessoires.DisplayLayout.Override.AddRowAppearance = Appearance80
        Appearance81.BackColor = System.Drawing.Color.White
        Me.TableauAccessoires.DisplayLayout.Override.AddRowCellAppearance = Appearance81
        Me.TableauAccessoires.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
        Me.TableauAccessoires.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.TableauAccessoires.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauAccessoires.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauAccessoires.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauAccessoires.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.TableauAccessoires.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance82.BackColor = System.Drawing.Color.Transparent
        Me.TableauAccessoires.DisplayLayout.Override.CardAreaAppearance = Appearance82
        Appearance83.BackColor = System.Drawing.SystemColors.Control
        Appearance83.ForeColor = System.Drawing.Color.Black
        Me.TableauAccessoires.DisplayLayout.Override.CardCaptionAppearance = Appearance83
        Appearance84.BackColor = System.Drawing.Color.White
        Appearance84.BorderColor = System.Drawing.Color.Silver
        Appearance84.TextTrimming = Infragistics.Win.TextTrimming.Word
        Me.TableauAccessoires.DisplayLayout.Override.CellAppearance = Appearance84
        Me.TableauAccessoires.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.TableauAccessoires.DisplayLayout.Override.CellPadding = 3
        Appearance85.BackColor = System.Drawing.SystemColors.Control
        Appearance85.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance85.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance85.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance85.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauAccessoires.DisplayLayout.Override.GroupByRowAppearance = Appearance85
        Appearance86.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Appearance86.ForeColorDisabled = System.Drawing.Color.FromArgb(172, 168, 153)
        Appearance86.TextHAlign = Infragistics.Win.HAlign.Left
        Me.TableauAccessoires.DisplayLayout.Override.HeaderAppearance = Appearance86
        Me.TableauAccessoires.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance87.BorderColor = System.Drawing.Color.LightGray
        Appearance87.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.TableauAccessoires.DisplayLayout.Override.RowAppearance = Appearance87
        Me.TableauAccessoires.DisplayLayout.Override.RowFilterAction = Infragistics.Win.UltraWinGrid.RowFilterAction.DisableFilteredOutRows
        Me.TableauAccessoires.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauAccessoires.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance88.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TableauAccessoires.DisplayLayout.Override.SelectedCellAppearance = Appearance88
        Appearance89.BorderColor = System.Drawing.Color.Black
        Appearance89.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TableauAccessoires.DisplayLayout.Override.SelectedRowAppearance = Appearance89
        Me.TableauAccessoires.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.TableauAccessoires.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.TableauAccessoires.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Appearance90.BackColor = System.Drawing.Color.White
        Me.TableauAccessoires.DisplayLayout.Override.TemplateAddRowAppearance = Appearance90
        Appearance91.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TableauAccessoires.DisplayLayout.Override.TemplateAddRowCellAppearance = Appearance91
        Me.TableauAccessoires.DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauAccessoires.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance92.BackColor = System.Drawing.SystemColors.Control
        Appearance92.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance92.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        ScrollBarLook2.Appearance = Appearance92
        Appearance93.BackColor = System.Drawing.SystemColors.Control
        Appearance93.BackColor2 = System.Drawing.Color.White
        ScrollBarLook2.TrackAppearance = Appearance93
        Me.TableauAccessoires.DisplayLayout.ScrollBarLook = ScrollBarLook2
        Me.TableauAccessoires.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.TableauAccessoires.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauAccessoires.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableauAccessoires.Location = New System.Drawing.Point(8, 56)
        Me.TableauAccessoires.Name = "TableauAccessoires"
        Me.TableauAccessoires.Size = New System.Drawing.Size(787, 304)
        Me.TableauAccessoires.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauAccessoires.TabIndex = 16
        Me.TableauAccessoires.Text = "Coûts engendrés par l'activité"
        Me.TableauAccessoires.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnUpdate
        '
        'ActivitesAccessoires
        '
        UltraDataColumn13.DataType = GetType(Boolean)
        UltraDataColumn13.DefaultValue = True
        UltraDataColumn16.DataType = GetType(Double)
        UltraDataColumn18.DataType = GetType(Double)
        UltraDataColumn19.DataType = GetType(Double)
        UltraDataColumn21.DataType = GetType(Double)
        Me.ActivitesAccessoires.Band.Columns.AddRange(New Object() {UltraDataColumn13, UltraDataColumn14, UltraDataColumn15, UltraDataColumn16, UltraDataColumn17, UltraDataColumn18, UltraDataColumn19, UltraDataColumn20, UltraDataColumn21})
        Me.ActivitesAccessoires.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"TypeActivite", "Remplacer", "NomItem", "Cadrage de porte en chêne sélect", "QteMat", New Decimal(New Integer() {18, 0, 0, 0}), "UnitesMat", "P.L.", "CoutUniMat", New Decimal(New Integer() {5, 0, 0, 0}), "QteMD", New Decimal(New Integer() {18, 0, 0, 0}), "UnitesMD", "P.L.", "CoutUniMD", New Decimal(New Integer() {2, 0, 0, 0})}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"TypeActivite", "Remplacer", "NomItem", "Foulage de porte en chêne sélect", "QteMat", New Decimal(New Integer() {18, 0, 0, 0}), "UnitesMat", "P.L.", "CoutUniMat", New Decimal(New Integer() {8, 0, 0, 0}), "QteMD", New Decimal(New Integer() {18, 0, 0, 0}), "UnitesMD", "P.L.", "CoutUniMD", New Decimal(New Integer() {0, 0, 0, 0})}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"TypeActivite", "Remplacer", "NomItem", "Seuil de porte", "QteMat", New Decimal(New Integer() {1, 0, 0, 0}), "UnitesMat", "Unité(s)", "CoutUniMat", New Decimal(New Integer() {75, 0, 0, 0}), "QteMD", New Decimal(New Integer() {1, 0, 0, 0}), "UnitesMD", "Unité(s)", "CoutUniMD", New Decimal(New Integer() {25, 0, 0, 0})})})
        '
        'FoulageCombo
        '
        Appearance94.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.FoulageCombo.Appearance = Appearance94
        Appearance95.BackColor = System.Drawing.SystemColors.Control
        Appearance95.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance95.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance95.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.FoulageCombo.ButtonAppearance = Appearance95
        Me.FoulageCombo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.FoulageCombo.DataMember = "Band 0"
        Me.FoulageCombo.DataSource = Me.MateriauData
        Appearance96.BorderColor = System.Drawing.Color.LightGray
        Me.FoulageCombo.DisplayLayout.Appearance = Appearance96
        Me.FoulageCombo.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand6.ColHeadersVisible = False
        UltraGridColumn22.Header.VisiblePosition = 0
        UltraGridColumn22.Width = 142
        UltraGridBand6.Columns.AddRange(New Object() {UltraGridColumn22})
        UltraGridBand6.GroupHeadersVisible = False
        Me.FoulageCombo.DisplayLayout.BandsSerializer.Add(UltraGridBand6)
        Me.FoulageCombo.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance97.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance97.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance97.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance97.BorderColor = System.Drawing.SystemColors.Window
        Me.FoulageCombo.DisplayLayout.GroupByBox.Appearance = Appearance97
        Appearance98.ForeColor = System.Drawing.SystemColors.GrayText
        Me.FoulageCombo.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance98
        Me.FoulageCombo.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance99.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance99.BackColor2 = System.Drawing.SystemColors.Control
        Appearance99.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance99.ForeColor = System.Drawing.SystemColors.GrayText
        Me.FoulageCombo.DisplayLayout.GroupByBox.PromptAppearance = Appearance99
        Me.FoulageCombo.DisplayLayout.MaxColScrollRegions = 1
        Me.FoulageCombo.DisplayLayout.MaxRowScrollRegions = 1
        Appearance100.BackColor = System.Drawing.SystemColors.Window
        Appearance100.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FoulageCombo.DisplayLayout.Override.ActiveCellAppearance = Appearance100
        Appearance101.BackColor = System.Drawing.SystemColors.Window
        Appearance101.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FoulageCombo.DisplayLayout.Override.ActiveRowAppearance = Appearance101
        Me.FoulageCombo.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.FoulageCombo.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance102.BackColor = System.Drawing.SystemColors.Window
        Me.FoulageCombo.DisplayLayout.Override.CardAreaAppearance = Appearance102
        Me.FoulageCombo.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.FoulageCombo.DisplayLayout.Override.CellPadding = 0
        Appearance103.BackColor = System.Drawing.SystemColors.Control
        Appearance103.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance103.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance103.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance103.BorderColor = System.Drawing.SystemColors.Window
        Me.FoulageCombo.DisplayLayout.Override.GroupByRowAppearance = Appearance103
        Appearance104.BackColor = System.Drawing.SystemColors.Highlight
        Appearance104.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.FoulageCombo.DisplayLayout.Override.HotTrackCellAppearance = Appearance104
        Me.FoulageCombo.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance105.BackColor = System.Drawing.SystemColors.ControlLight
        Me.FoulageCombo.DisplayLayout.Override.TemplateAddRowAppearance = Appearance105
        Me.FoulageCombo.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.FoulageCombo.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.FoulageCombo.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.FoulageCombo.DisplayMember = "Column 0"
        Me.FoulageCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.FoulageCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FoulageCombo.Location = New System.Drawing.Point(448, 32)
        Me.FoulageCombo.MaxDropDownItems = 55
        Me.FoulageCombo.Name = "FoulageCombo"
        Me.FoulageCombo.Size = New System.Drawing.Size(144, 19)
        Me.FoulageCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.FoulageCombo.TabIndex = 10
        Me.FoulageCombo.Text = "Text"
        Me.FoulageCombo.ValueMember = "Column 0"
        '
        'FoulageLabel
        '
        Me.FoulageLabel.BackColor = System.Drawing.Color.Transparent
        Me.FoulageLabel.Location = New System.Drawing.Point(328, 32)
        Me.FoulageLabel.Name = "FoulageLabel"
        Me.FoulageLabel.Size = New System.Drawing.Size(112, 23)
        Me.FoulageLabel.TabIndex = 0
        Me.FoulageLabel.Text = "Matériau du foulage:"
        '
        'ChoisirAcc
        '
        Me.ChoisirAcc.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Appearance106.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance106.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance106.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance106.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.ChoisirAcc.Appearance = Appearance106
        Me.ChoisirAcc.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance107.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance107.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.ChoisirAcc.HotTrackAppearance = Appearance107
        Me.ChoisirAcc.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.ChoisirAcc.Location = New System.Drawing.Point(656, 32)
        Me.ChoisirAcc.Name = "ChoisirAcc"
        Me.ChoisirAcc.Size = New System.Drawing.Size(136, 21)
        Me.ChoisirAcc.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.ChoisirAcc.TabIndex = 14
        Me.ChoisirAcc.Text = "Modifier les accessoires"
        Me.ChoisirAcc.WrapText = False
        '
        'Accept
        '
        Me.Accept.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Appearance108.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance108.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance108.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance108.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.Accept.Appearance = Appearance108
        Me.Accept.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance109.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance109.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.Accept.HotTrackAppearance = Appearance109
        Me.Accept.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.Accept.Location = New System.Drawing.Point(144, 602)
        Me.Accept.Name = "Accept"
        Me.Accept.Size = New System.Drawing.Size(256, 24)
        Me.Accept.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.Accept.TabIndex = 14
        Me.Accept.Text = "Ajouter dans la barre de portes et fenêtres"
        Me.Accept.WrapText = False
        '
        'DescriptionBarre
        '
        Me.DescriptionBarre.Location = New System.Drawing.Point(160, 40)
        Me.DescriptionBarre.Name = "DescriptionBarre"
        Me.DescriptionBarre.Size = New System.Drawing.Size(312, 21)
        Me.DescriptionBarre.TabIndex = 0
        Me.DescriptionBarre.Text = "Porte"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(8, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(152, 32)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Description dans la barre de portes et fenêtres:"
        '
        'AjouterBouton
        '
        Me.AjouterBouton.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Appearance110.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance110.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance110.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance110.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.AjouterBouton.Appearance = Appearance110
        Me.AjouterBouton.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance111.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance111.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.AjouterBouton.HotTrackAppearance = Appearance111
        Me.AjouterBouton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.AjouterBouton.Location = New System.Drawing.Point(408, 602)
        Me.AjouterBouton.Name = "AjouterBouton"
        Me.AjouterBouton.Size = New System.Drawing.Size(256, 24)
        Me.AjouterBouton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.AjouterBouton.TabIndex = 14
        Me.AjouterBouton.Text = "Ajouter comme nouvelle porte ou fenêtre"
        Me.AjouterBouton.Visible = False
        Me.AjouterBouton.WrapText = False
        '
        'CalcuImages
        '
        Me.CalcuImages.ImageSize = New System.Drawing.Size(16, 16)
        Me.CalcuImages.ImageStream = CType(resources.GetObject("CalcuImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.CalcuImages.TransparentColor = System.Drawing.Color.Transparent
        '
        'PortesFenetres
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(824, 632)
        Me.Controls.Add(Me.Group1)
        Me.Controls.Add(Me.TypeOption)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.UltraGroupBox2)
        Me.Controls.Add(Me.Accept)
        Me.Controls.Add(Me.DescriptionBarre)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.AjouterBouton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "PortesFenetres"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Portes, fenêtres et accessoires"
        CType(Me.TypeActivitesCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeActivites, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnitesCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Unites, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeOption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group1.ResumeLayout(False)
        Me.PanelPOC.ResumeLayout(False)
        CType(Me.CoutPOC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SurfaceFenetre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TableauItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ActivitesItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HauteurText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LargeurText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        CType(Me.MateriauCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MateriauData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TableauAccessoires, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ActivitesAccessoires, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FoulageCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DescriptionBarre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
