<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Contacts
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("MenuPrincipal")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Fichier")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Édition")
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Affichage")
        Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Outils")
        Dim PopupMenuTool5 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Aide")
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("BarreOutils")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AddContact")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("RemoveContact")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("EditContact")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ModifierCateg")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool6 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Fichier")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Quitter")
        Dim PopupMenuTool7 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Affichage")
        Dim PopupMenuTool8 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Outils")
        Dim PopupMenuTool9 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Aide")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Quitter")
        Dim PopupMenuTool10 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Édition")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Préférences")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Annuler")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AddContact")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("RemoveContact")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("EditContact")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool11 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Imprimer")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ImprimerEnveloppe")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ImprimerFiche")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ImprimerFiche")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ImprimerEnveloppe")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ModifierCateg")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("InsererSousCateg")
        Dim PopupMenuTool12 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("TrayPopup")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Restore")
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Quitter")
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Restore")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NoContact")
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NomFiche")
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NomCompagnie")
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("PrenomPersonne")
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NomPersonne")
        Dim UltraDataColumn6 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Poste")
        Dim UltraDataColumn7 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NoRue")
        Dim UltraDataColumn8 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Ville")
        Dim UltraDataColumn9 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Province")
        Dim UltraDataColumn10 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Pays")
        Dim UltraDataColumn11 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("CodePostal")
        Dim UltraDataColumn12 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("TelTravail")
        Dim UltraDataColumn13 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("PosteTravail")
        Dim UltraDataColumn14 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("TelTravail2")
        Dim UltraDataColumn15 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("PosteTravail2")
        Dim UltraDataColumn16 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("TelMaison")
        Dim UltraDataColumn17 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Cell")
        Dim UltraDataColumn18 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Fax")
        Dim UltraDataColumn19 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Courriel")
        Dim UltraDataColumn20 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Notes")
        Dim UltraDataColumn21 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("www")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Contacts))
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn22 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoContact")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NomFiche")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NomCompagnie", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrenomPersonne")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NomPersonne")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Poste")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoRue")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Ville")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Province")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Pays")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CodePostal")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TelTravail")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PosteTravail")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TelTravail2")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PosteTravail2")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TelMaison")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Cell")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Fax")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Courriel")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Notes")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("www")
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook2 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Override1 As Infragistics.Win.UltraWinTree.Override = New Infragistics.Win.UltraWinTree.Override()
        Dim Override2 As Infragistics.Win.UltraWinTree.Override = New Infragistics.Win.UltraWinTree.Override()
        Dim UltraTreeNode1 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode2 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode3 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode4 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode5 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode6 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode7 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim Override3 As Infragistics.Win.UltraWinTree.Override = New Infragistics.Win.UltraWinTree.Override()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook3 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager()
        Me.IconesOutilsBig = New System.Windows.Forms.ImageList()
        Me.ImprimerBouton = New Infragistics.Win.Misc.UltraButton()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon()
        Me.IconesOutils = New System.Windows.Forms.ImageList()
        Me._frmPrin_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmPrin_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmPrin_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmPrin_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.ListePersonnes = New Infragistics.Win.UltraWinDataSource.UltraDataSource()
        Me.card = New System.Windows.Forms.ImageList()
        Me.Colonne1 = New System.Windows.Forms.RichTextBox()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.TypeAgendaCombo = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.TypeAgenda = New Infragistics.Win.UltraWinDataSource.UltraDataSource()
        Me.BoiteRecherche = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton()
        Me.PanelTout = New System.Windows.Forms.Panel()
        Me.TableauPersonnes = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.AjouterAuProjLabel = New System.Windows.Forms.Label()
        Me.Arbre = New Infragistics.Win.UltraWinTree.UltraTree()
        Me.IconesArbre = New System.Windows.Forms.ImageList()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocumentFiche = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocumentEnv = New System.Drawing.Printing.PrintDocument()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.IconesArbrebakk = New System.Windows.Forms.ImageList()
        Me.MiniLogo = New System.Windows.Forms.ImageList()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListePersonnes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.TypeAgendaCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeAgenda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BoiteRecherche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTout.SuspendLayout()
        CType(Me.TableauPersonnes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Arbre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.ImageListLarge = Me.IconesOutilsBig
        Me.UltraToolbarsManager1.ImageListSmall = Me.IconesOutilsBig
        Me.UltraToolbarsManager1.ImageSizeLarge = New System.Drawing.Size(24, 24)
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.FloatingSize = New System.Drawing.Size(375, 20)
        UltraToolbar1.IsMainMenuBar = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1, PopupMenuTool2, PopupMenuTool3, PopupMenuTool4, PopupMenuTool5})
        UltraToolbar1.Settings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Text = "MenuPrincipal"
        UltraToolbar2.DockedColumn = 0
        UltraToolbar2.DockedRow = 1
        UltraToolbar2.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4})
        UltraToolbar2.Settings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Appearance1.BackColor = System.Drawing.SystemColors.Control
        UltraToolbar2.Settings.Appearance = Appearance1
        UltraToolbar2.Settings.GrabHandleStyle = CType(4, Infragistics.Win.UltraWinToolbars.GrabHandleStyle)
        UltraToolbar2.Text = "Barre d'outils"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1, UltraToolbar2})
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = CType(1, Infragistics.Win.UltraWinToolbars.GrabHandleStyle)
        PopupMenuTool6.SharedPropsInternal.Caption = "&Fichier"
        ButtonTool5.InstanceProps.IsFirstInGroup = True
        PopupMenuTool6.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool5})
        PopupMenuTool7.SharedPropsInternal.Caption = "&Affichage"
        PopupMenuTool7.SharedPropsInternal.Visible = False
        PopupMenuTool8.SharedPropsInternal.Caption = "&Outils"
        PopupMenuTool8.SharedPropsInternal.Visible = False
        PopupMenuTool9.SharedPropsInternal.Caption = "&Aide"
        PopupMenuTool9.SharedPropsInternal.Visible = False
        ButtonTool6.SharedPropsInternal.Caption = "&Quitter"
        PopupMenuTool10.SharedPropsInternal.Caption = "&Édition"
        PopupMenuTool10.SharedPropsInternal.Visible = False
        ButtonTool7.SharedPropsInternal.Caption = "P&références"
        ButtonTool8.SharedPropsInternal.Caption = "&Annuler"
        Appearance2.Image = 0
        ButtonTool9.SharedPropsInternal.AppearancesLarge.Appearance = Appearance2
        ButtonTool9.SharedPropsInternal.Caption = "AddContact"
        Appearance3.Image = 1
        ButtonTool10.SharedPropsInternal.AppearancesLarge.Appearance = Appearance3
        ButtonTool10.SharedPropsInternal.Caption = "RemoveContact"
        Appearance4.Image = 2
        ButtonTool11.SharedPropsInternal.AppearancesLarge.Appearance = Appearance4
        ButtonTool11.SharedPropsInternal.Caption = "EditContact"
        PopupMenuTool11.SharedPropsInternal.Caption = "Imprimer"
        PopupMenuTool11.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool12, ButtonTool13})
        ButtonTool14.SharedPropsInternal.Caption = "Imprimer la fiche complète"
        ButtonTool15.SharedPropsInternal.Caption = "Imprimer une enveloppe"
        Appearance5.Image = 3
        ButtonTool16.SharedPropsInternal.AppearancesLarge.Appearance = Appearance5
        ButtonTool16.SharedPropsInternal.Caption = "ModifierCateg"
        ButtonTool17.SharedPropsInternal.Caption = "InsererSousCateg"
        PopupMenuTool12.SharedPropsInternal.Caption = "TrayPopup"
        PopupMenuTool12.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool18, ButtonTool19})
        ButtonTool20.SharedPropsInternal.Caption = "Restaurer"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool6, PopupMenuTool7, PopupMenuTool8, PopupMenuTool9, ButtonTool6, PopupMenuTool10, ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10, ButtonTool11, PopupMenuTool11, ButtonTool14, ButtonTool15, ButtonTool16, ButtonTool17, PopupMenuTool12, ButtonTool20})
        Me.UltraToolbarsManager1.UseLargeImagesOnToolbar = True
        '
        'IconesOutilsBig
        '
        Me.IconesOutilsBig.ImageStream = CType(resources.GetObject("IconesOutilsBig.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconesOutilsBig.TransparentColor = System.Drawing.Color.Transparent
        Me.IconesOutilsBig.Images.SetKeyName(0, "")
        Me.IconesOutilsBig.Images.SetKeyName(1, "")
        Me.IconesOutilsBig.Images.SetKeyName(2, "")
        Me.IconesOutilsBig.Images.SetKeyName(3, "")
        '
        'ImprimerBouton
        '
        Me.ImprimerBouton.AcceptsFocus = False
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Appearance6.BackColor2 = System.Drawing.Color.Transparent
        Appearance6.Image = resources.GetObject("Appearance6.Image")
        Me.ImprimerBouton.Appearance = Appearance6
        Me.ImprimerBouton.BackColorInternal = System.Drawing.Color.Transparent
        Me.ImprimerBouton.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.ImprimerBouton, "Imprimer")
        Appearance7.BackColor = System.Drawing.Color.FromArgb(193, 210, 238)
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(193, 210, 238)
        Me.ImprimerBouton.HotTrackAppearance = Appearance7
        Me.ImprimerBouton.ImageSize = New System.Drawing.Size(21, 20)
        Me.ImprimerBouton.Location = New System.Drawing.Point(56, 56)
        Me.ImprimerBouton.Name = "ImprimerBouton"
        Me.ImprimerBouton.Size = New System.Drawing.Size(26, 24)
        Me.ImprimerBouton.TabIndex = 15
        Me.ImprimerBouton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.ImprimerBouton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.ImprimerBouton.Visible = False
        '
        'NotifyIcon1
        '
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.NotifyIcon1, "TrayPopup")
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Contacts Gartetec"
        Me.NotifyIcon1.Visible = True
        '
        'IconesOutils
        '
        Me.IconesOutils.ImageStream = CType(resources.GetObject("IconesOutils.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconesOutils.TransparentColor = System.Drawing.Color.Transparent
        Me.IconesOutils.Images.SetKeyName(0, "")
        Me.IconesOutils.Images.SetKeyName(1, "")
        Me.IconesOutils.Images.SetKeyName(2, "")
        Me.IconesOutils.Images.SetKeyName(3, "")
        Me.IconesOutils.Images.SetKeyName(4, "")
        Me.IconesOutils.Images.SetKeyName(5, "")
        Me.IconesOutils.Images.SetKeyName(6, "")
        Me.IconesOutils.Images.SetKeyName(7, "")
        Me.IconesOutils.Images.SetKeyName(8, "")
        Me.IconesOutils.Images.SetKeyName(9, "")
        Me.IconesOutils.Images.SetKeyName(10, "")
        '
        '_frmPrin_Toolbars_Dock_Area_Top
        '
        Me._frmPrin_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmPrin_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmPrin_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmPrin_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmPrin_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmPrin_Toolbars_Dock_Area_Top.Name = "_frmPrin_Toolbars_Dock_Area_Top"
        Me._frmPrin_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(930, 56)
        Me._frmPrin_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmPrin_Toolbars_Dock_Area_Bottom
        '
        Me._frmPrin_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmPrin_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmPrin_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmPrin_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmPrin_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 686)
        Me._frmPrin_Toolbars_Dock_Area_Bottom.Name = "_frmPrin_Toolbars_Dock_Area_Bottom"
        Me._frmPrin_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(930, 0)
        Me._frmPrin_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmPrin_Toolbars_Dock_Area_Left
        '
        Me._frmPrin_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmPrin_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmPrin_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmPrin_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmPrin_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 56)
        Me._frmPrin_Toolbars_Dock_Area_Left.Name = "_frmPrin_Toolbars_Dock_Area_Left"
        Me._frmPrin_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 630)
        Me._frmPrin_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmPrin_Toolbars_Dock_Area_Right
        '
        Me._frmPrin_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmPrin_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmPrin_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmPrin_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmPrin_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(930, 56)
        Me._frmPrin_Toolbars_Dock_Area_Right.Name = "_frmPrin_Toolbars_Dock_Area_Right"
        Me._frmPrin_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 630)
        Me._frmPrin_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'ListePersonnes
        '
        Me.ListePersonnes.Band.Columns.AddRange(New Object() {UltraDataColumn1, UltraDataColumn2, UltraDataColumn3, UltraDataColumn4, UltraDataColumn5, UltraDataColumn6, UltraDataColumn7, UltraDataColumn8, UltraDataColumn9, UltraDataColumn10, UltraDataColumn11, UltraDataColumn12, UltraDataColumn13, UltraDataColumn14, UltraDataColumn15, UltraDataColumn16, UltraDataColumn17, UltraDataColumn18, UltraDataColumn19, UltraDataColumn20, UltraDataColumn21})
        '
        'card
        '
        Me.card.ImageStream = CType(resources.GetObject("card.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.card.TransparentColor = System.Drawing.Color.Transparent
        Me.card.Images.SetKeyName(0, "")
        '
        'Colonne1
        '
        Me.Colonne1.BackColor = System.Drawing.Color.White
        Me.Colonne1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Colonne1.Location = New System.Drawing.Point(16, 16)
        Me.Colonne1.Name = "Colonne1"
        Me.Colonne1.ReadOnly = True
        Me.Colonne1.RightMargin = 640
        Me.Colonne1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.Colonne1.Size = New System.Drawing.Size(648, 360)
        Me.Colonne1.TabIndex = 0
        Me.Colonne1.Text = ""
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.BackColorInternal = System.Drawing.Color.White
        Me.UltraGroupBox1.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.UltraGroupBox1.Controls.Add(Me.ImprimerBouton)
        Me.UltraGroupBox1.Controls.Add(Me.Colonne1)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(256, 248)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(672, 384)
        Me.UltraGroupBox1.TabIndex = 9
        '
        'TypeAgendaCombo
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.TypeAgendaCombo.Appearance = Appearance8
        Me.TypeAgendaCombo.AutoSize = False
        Appearance9.BackColor = System.Drawing.SystemColors.Control
        Appearance9.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance9.BackGradientStyle = CType(4, Infragistics.Win.GradientStyle)
        Appearance9.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.TypeAgendaCombo.ButtonAppearance = Appearance9
        Me.TypeAgendaCombo.DataMember = "Band 0"
        Me.TypeAgendaCombo.DataSource = Me.TypeAgenda
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BorderColor = System.Drawing.Color.LightGray
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance10.TextVAlignAsString = "Middle"
        Me.TypeAgendaCombo.DisplayLayout.Appearance = Appearance10
        Me.TypeAgendaCombo.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.ColHeadersVisible = False
        UltraGridColumn1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 254
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1})
        UltraGridBand1.GroupHeadersVisible = False
        Me.TypeAgendaCombo.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.TypeAgendaCombo.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance11.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance11.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.BorderColor = System.Drawing.SystemColors.Window
        Me.TypeAgendaCombo.DisplayLayout.GroupByBox.Appearance = Appearance11
        Appearance12.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TypeAgendaCombo.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance12
        Me.TypeAgendaCombo.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance13.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance13.BackColor2 = System.Drawing.SystemColors.Control
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance13.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TypeAgendaCombo.DisplayLayout.GroupByBox.PromptAppearance = Appearance13
        Me.TypeAgendaCombo.DisplayLayout.MaxColScrollRegions = 1
        Me.TypeAgendaCombo.DisplayLayout.MaxRowScrollRegions = 1
        Appearance14.BackColor = System.Drawing.SystemColors.Window
        Appearance14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TypeAgendaCombo.DisplayLayout.Override.ActiveCellAppearance = Appearance14
        Appearance15.BackColor = System.Drawing.SystemColors.Window
        Appearance15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TypeAgendaCombo.DisplayLayout.Override.ActiveRowAppearance = Appearance15
        Me.TypeAgendaCombo.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.TypeAgendaCombo.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance16.BackColor = System.Drawing.SystemColors.Window
        Me.TypeAgendaCombo.DisplayLayout.Override.CardAreaAppearance = Appearance16
        Me.TypeAgendaCombo.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        Me.TypeAgendaCombo.DisplayLayout.Override.CellPadding = 0
        Me.TypeAgendaCombo.DisplayLayout.Override.DefaultRowHeight = 24
        Appearance17.BackColor = System.Drawing.SystemColors.Control
        Appearance17.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance17.BorderColor = System.Drawing.SystemColors.Window
        Me.TypeAgendaCombo.DisplayLayout.Override.GroupByRowAppearance = Appearance17
        Appearance18.BackColor = System.Drawing.SystemColors.Highlight
        Appearance18.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TypeAgendaCombo.DisplayLayout.Override.HotTrackCellAppearance = Appearance18
        Me.TypeAgendaCombo.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.TypeAgendaCombo.DisplayLayout.Override.RowSpacingAfter = 0
        Me.TypeAgendaCombo.DisplayLayout.Override.RowSpacingBefore = 0
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.ForeColor = System.Drawing.Color.Black
        Me.TypeAgendaCombo.DisplayLayout.Override.SelectedRowAppearance = Appearance19
        Appearance20.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TypeAgendaCombo.DisplayLayout.Override.TemplateAddRowAppearance = Appearance20
        Appearance21.BackColor = System.Drawing.SystemColors.Control
        Appearance21.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance21.BackGradientStyle = CType(4, Infragistics.Win.GradientStyle)
        ScrollBarLook1.Appearance = Appearance21
        Appearance22.BackColor = System.Drawing.SystemColors.Control
        Appearance22.BackColor2 = System.Drawing.Color.White
        Appearance22.BackGradientStyle = CType(4, Infragistics.Win.GradientStyle)
        ScrollBarLook1.TrackAppearance = Appearance22
        Me.TypeAgendaCombo.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.TypeAgendaCombo.DisplayLayout.Scrollbars = CType(0, Infragistics.Win.UltraWinGrid.Scrollbars)
        Me.TypeAgendaCombo.DisplayLayout.ScrollBounds = CType(0, Infragistics.Win.UltraWinGrid.ScrollBounds)
        Me.TypeAgendaCombo.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.TypeAgendaCombo.DisplayMember = "Column 0"
        Me.TypeAgendaCombo.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.TypeAgendaCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeAgendaCombo.Location = New System.Drawing.Point(0, 0)
        Me.TypeAgendaCombo.MaxDropDownItems = 55
        Me.TypeAgendaCombo.Name = "TypeAgendaCombo"
        Me.TypeAgendaCombo.Size = New System.Drawing.Size(256, 24)
        Me.TypeAgendaCombo.TabIndex = 15
        Me.TypeAgendaCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TypeAgendaCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.TypeAgendaCombo.ValueMember = "Column 0"
        '
        'TypeAgenda
        '
        Me.TypeAgenda.Band.Columns.AddRange(New Object() {UltraDataColumn22})
        Me.TypeAgenda.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Travail"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Personnel"})})
        '
        'BoiteRecherche
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance23.BorderColor3DBase = System.Drawing.SystemColors.ControlDark
        Appearance23.ForeColor = System.Drawing.Color.DarkGray
        Me.BoiteRecherche.Appearance = Appearance23
        Me.BoiteRecherche.AutoSize = False
        Me.BoiteRecherche.BackColor = System.Drawing.Color.White
        Me.BoiteRecherche.Location = New System.Drawing.Point(688, 0)
        Me.BoiteRecherche.Name = "BoiteRecherche"
        Me.BoiteRecherche.Size = New System.Drawing.Size(239, 24)
        Me.BoiteRecherche.TabIndex = 20
        Me.BoiteRecherche.Text = "Rechercher un nom"
        Me.BoiteRecherche.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.BoiteRecherche.Visible = False
        Me.BoiteRecherche.WordWrap = False
        '
        'UltraButton1
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.White
        Appearance24.BorderColor = System.Drawing.Color.Transparent
        Appearance24.Image = 10
        Me.UltraButton1.Appearance = Appearance24
        Me.UltraButton1.ImageList = Me.IconesOutils
        Me.UltraButton1.Location = New System.Drawing.Point(904, 2)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(23, 20)
        Me.UltraButton1.TabIndex = 21
        Me.UltraButton1.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraButton1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraButton1.Visible = False
        '
        'PanelTout
        '
        Me.PanelTout.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PanelTout.Controls.Add(Me.TableauPersonnes)
        Me.PanelTout.Controls.Add(Me.UltraButton1)
        Me.PanelTout.Controls.Add(Me.AjouterAuProjLabel)
        Me.PanelTout.Controls.Add(Me.TypeAgendaCombo)
        Me.PanelTout.Controls.Add(Me.BoiteRecherche)
        Me.PanelTout.Controls.Add(Me.Arbre)
        Me.PanelTout.Controls.Add(Me.UltraGroupBox1)
        Me.PanelTout.Location = New System.Drawing.Point(0, 56)
        Me.PanelTout.Name = "PanelTout"
        Me.PanelTout.Size = New System.Drawing.Size(936, 636)
        Me.PanelTout.TabIndex = 22
        '
        'TableauPersonnes
        '
        Me.TableauPersonnes.AllowDrop = True
        Me.TableauPersonnes.DataSource = Me.ListePersonnes
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.TableauPersonnes.DisplayLayout.Appearance = Appearance25
        Me.TableauPersonnes.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn2.Header.VisiblePosition = 17
        UltraGridColumn2.Hidden = True
        UltraGridColumn3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn3.Header.Caption = "Nom affiché"
        UltraGridColumn3.Header.VisiblePosition = 0
        UltraGridColumn3.Width = 172
        UltraGridColumn4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn4.Header.Caption = "Compagnie"
        UltraGridColumn4.Header.VisiblePosition = 1
        UltraGridColumn4.Width = 165
        UltraGridColumn5.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn5.Header.Caption = "Prénom"
        UltraGridColumn5.Header.VisiblePosition = 5
        UltraGridColumn6.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn6.Header.Caption = "Nom"
        UltraGridColumn6.Header.VisiblePosition = 6
        UltraGridColumn7.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn7.Header.VisiblePosition = 16
        UltraGridColumn7.Hidden = True
        UltraGridColumn8.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn8.Header.VisiblePosition = 15
        UltraGridColumn8.Hidden = True
        UltraGridColumn9.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn9.Header.VisiblePosition = 7
        UltraGridColumn9.Hidden = True
        UltraGridColumn10.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn10.Header.VisiblePosition = 8
        UltraGridColumn10.Hidden = True
        UltraGridColumn11.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn11.Header.VisiblePosition = 9
        UltraGridColumn11.Hidden = True
        UltraGridColumn12.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn12.Header.VisiblePosition = 10
        UltraGridColumn12.Hidden = True
        UltraGridColumn13.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn13.Header.Caption = "Tel. travail"
        UltraGridColumn13.Header.VisiblePosition = 2
        UltraGridColumn14.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn14.Header.VisiblePosition = 19
        UltraGridColumn14.Hidden = True
        UltraGridColumn15.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn15.Header.VisiblePosition = 18
        UltraGridColumn15.Hidden = True
        UltraGridColumn16.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn16.Header.VisiblePosition = 20
        UltraGridColumn16.Hidden = True
        UltraGridColumn17.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn17.Header.Caption = "Tel. maison"
        UltraGridColumn17.Header.VisiblePosition = 3
        UltraGridColumn18.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn18.Header.VisiblePosition = 11
        UltraGridColumn18.Hidden = True
        UltraGridColumn19.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn19.Header.VisiblePosition = 12
        UltraGridColumn19.Hidden = True
        UltraGridColumn20.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn20.Header.VisiblePosition = 4
        UltraGridColumn21.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn21.Header.VisiblePosition = 13
        UltraGridColumn21.Hidden = True
        UltraGridColumn22.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn22.Header.VisiblePosition = 14
        UltraGridColumn22.Hidden = True
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22})
        Me.TableauPersonnes.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.TableauPersonnes.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TableauPersonnes.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance26.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance26.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance26.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauPersonnes.DisplayLayout.GroupByBox.Appearance = Appearance26
        Appearance27.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauPersonnes.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance27
        Me.TableauPersonnes.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance28.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance28.BackColor2 = System.Drawing.SystemColors.Control
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance28.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauPersonnes.DisplayLayout.GroupByBox.PromptAppearance = Appearance28
        Me.TableauPersonnes.DisplayLayout.MaxColScrollRegions = 1
        Me.TableauPersonnes.DisplayLayout.MaxRowScrollRegions = 1
        Appearance29.BackColor = System.Drawing.SystemColors.Highlight
        Appearance29.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TableauPersonnes.DisplayLayout.Override.ActiveCellAppearance = Appearance29
        Appearance30.BackColor = System.Drawing.SystemColors.Highlight
        Appearance30.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TableauPersonnes.DisplayLayout.Override.ActiveRowAppearance = Appearance30
        Me.TableauPersonnes.DisplayLayout.Override.AllowAddNew = CType(2, Infragistics.Win.UltraWinGrid.AllowAddNew)
        Me.TableauPersonnes.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.TableauPersonnes.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Synchronized
        Me.TableauPersonnes.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.TableauPersonnes.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauPersonnes.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauPersonnes.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TableauPersonnes.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance31.BackColor = System.Drawing.Color.Transparent
        Me.TableauPersonnes.DisplayLayout.Override.CardAreaAppearance = Appearance31
        Appearance32.BackColor = System.Drawing.Color.Transparent
        Appearance32.BorderColor = System.Drawing.Color.Transparent
        Appearance32.TextTrimming = CType(3, Infragistics.Win.TextTrimming)
        Me.TableauPersonnes.DisplayLayout.Override.CellAppearance = Appearance32
        Me.TableauPersonnes.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.TableauPersonnes.DisplayLayout.Override.CellPadding = 3
        Me.TableauPersonnes.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Me.TableauPersonnes.DisplayLayout.Override.ColumnSizingArea = Infragistics.Win.UltraWinGrid.ColumnSizingArea.HeadersOnly
        Appearance33.BackColor = System.Drawing.SystemColors.Control
        Appearance33.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance33.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance33.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauPersonnes.DisplayLayout.Override.GroupByRowAppearance = Appearance33
        Appearance34.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Appearance34.TextHAlignAsString = "Left"
        Me.TableauPersonnes.DisplayLayout.Override.HeaderAppearance = Appearance34
        Me.TableauPersonnes.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.TableauPersonnes.DisplayLayout.Override.HeaderStyle = CType(2, Infragistics.Win.HeaderStyle)
        Appearance35.BackColor = System.Drawing.Color.Transparent
        Appearance35.BorderColor = System.Drawing.Color.LightGray
        Appearance35.TextVAlignAsString = "Middle"
        Me.TableauPersonnes.DisplayLayout.Override.RowAppearance = Appearance35
        Me.TableauPersonnes.DisplayLayout.Override.RowSelectorHeaderStyle = CType(1, Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle)
        Me.TableauPersonnes.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauPersonnes.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.TableauPersonnes.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.TableauPersonnes.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.TableauPersonnes.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.SingleAutoDrag
        Appearance36.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TableauPersonnes.DisplayLayout.Override.TemplateAddRowAppearance = Appearance36
        Me.TableauPersonnes.DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauPersonnes.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance37.BackColor = System.Drawing.SystemColors.Control
        Appearance37.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance37.BackGradientStyle = CType(4, Infragistics.Win.GradientStyle)
        ScrollBarLook2.Appearance = Appearance37
        Appearance38.BackColor = System.Drawing.SystemColors.Control
        Appearance38.BackColor2 = System.Drawing.Color.White
        Appearance38.BackGradientStyle = CType(4, Infragistics.Win.GradientStyle)
        ScrollBarLook2.TrackAppearance = Appearance38
        Me.TableauPersonnes.DisplayLayout.ScrollBarLook = ScrollBarLook2
        Me.TableauPersonnes.DisplayLayout.Scrollbars = CType(3, Infragistics.Win.UltraWinGrid.Scrollbars)
        Me.TableauPersonnes.DisplayLayout.ScrollBounds = CType(0, Infragistics.Win.UltraWinGrid.ScrollBounds)
        Me.TableauPersonnes.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.TableauPersonnes.DisplayLayout.TabNavigation = CType(1, Infragistics.Win.UltraWinGrid.TabNavigation)
        Me.TableauPersonnes.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.TableauPersonnes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableauPersonnes.ImageList = Me.card
        Me.TableauPersonnes.Location = New System.Drawing.Point(256, 24)
        Me.TableauPersonnes.Name = "TableauPersonnes"
        Me.TableauPersonnes.Size = New System.Drawing.Size(672, 224)
        Me.TableauPersonnes.TabIndex = 28
        Me.TableauPersonnes.Text = "UltraGrid2"
        Me.TableauPersonnes.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauPersonnes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'AjouterAuProjLabel
        '
        Me.AjouterAuProjLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AjouterAuProjLabel.ForeColor = System.Drawing.Color.White
        Me.AjouterAuProjLabel.Location = New System.Drawing.Point(304, 4)
        Me.AjouterAuProjLabel.Name = "AjouterAuProjLabel"
        Me.AjouterAuProjLabel.Size = New System.Drawing.Size(272, 16)
        Me.AjouterAuProjLabel.TabIndex = 0
        Me.AjouterAuProjLabel.Text = "Double-cliquez sur un contact, pour l'ajouter au projet"
        Me.AjouterAuProjLabel.Visible = False
        '
        'Arbre
        '
        Me.Arbre.AllowDrop = True
        Me.Arbre.FullRowSelect = True
        Me.Arbre.ImageList = Me.IconesArbre
        Me.Arbre.ImagePadding = 0
        Me.Arbre.LeftImagesSize = New System.Drawing.Size(34, 24)
        Me.Arbre.Location = New System.Drawing.Point(0, 24)
        Me.Arbre.Name = "Arbre"
        Override1.CellClickAction = CType(4, Infragistics.Win.UltraWinTree.CellClickAction)
        Override1.ImageSize = New System.Drawing.Size(34, 24)
        Override1.NodeSpacingAfter = 0
        Override1.NodeSpacingBefore = 0
        Override1.Sort = CType(1, Infragistics.Win.UltraWinTree.SortType)
        Override2.CellClickAction = CType(4, Infragistics.Win.UltraWinTree.CellClickAction)
        Override2.ImageSize = New System.Drawing.Size(24, 17)
        Override2.Sort = CType(1, Infragistics.Win.UltraWinTree.SortType)
        Me.Arbre.NodeLevelOverrides.Add(Override1)
        Me.Arbre.NodeLevelOverrides.Add(Override2)
        UltraTreeNode2.Text = "Node0"
        UltraTreeNode3.Text = "Node3"
        UltraTreeNode4.Text = "Node4"
        UltraTreeNode1.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode2, UltraTreeNode3, UltraTreeNode4})
        UltraTreeNode1.Text = "Node0"
        UltraTreeNode5.Text = "Node1"
        UltraTreeNode6.Text = "Node2"
        UltraTreeNode7.Text = "Node3"
        Me.Arbre.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode1, UltraTreeNode5, UltraTreeNode6, UltraTreeNode7})
        Appearance39.BackColor = System.Drawing.SystemColors.Highlight
        Appearance39.ForeColor = System.Drawing.Color.White
        Override3.ActiveNodeAppearance = Appearance39
        Override3.LabelEdit = Infragistics.Win.DefaultableBoolean.[True]
        Appearance40.BackColor = System.Drawing.SystemColors.Highlight
        Appearance40.ForeColor = System.Drawing.SystemColors.HighlightText
        Override3.SelectedNodeAppearance = Appearance40
        Override3.SelectionType = CType(3, Infragistics.Win.UltraWinTree.SelectType)
        Override3.Sort = CType(3, Infragistics.Win.UltraWinTree.SortType)
        Me.Arbre.Override = Override3
        Me.Arbre.PathSeparator = " / "
        Appearance41.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance41.BackColor2 = System.Drawing.Color.White
        Appearance41.BackGradientStyle = CType(4, Infragistics.Win.GradientStyle)
        Appearance41.BorderAlpha = CType(3, Infragistics.Win.Alpha)
        ScrollBarLook3.Appearance = Appearance41
        Appearance42.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance42.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        ScrollBarLook3.TrackAppearance = Appearance42
        Me.Arbre.ScrollBarLook = ScrollBarLook3
        Me.Arbre.Size = New System.Drawing.Size(256, 608)
        Me.Arbre.TabIndex = 27
        Me.Arbre.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'IconesArbre
        '
        Me.IconesArbre.ImageStream = CType(resources.GetObject("IconesArbre.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconesArbre.TransparentColor = System.Drawing.Color.Transparent
        Me.IconesArbre.Images.SetKeyName(0, "")
        Me.IconesArbre.Images.SetKeyName(1, "")
        Me.IconesArbre.Images.SetKeyName(2, "")
        Me.IconesArbre.Images.SetKeyName(3, "")
        Me.IconesArbre.Images.SetKeyName(4, "")
        Me.IconesArbre.Images.SetKeyName(5, "")
        Me.IconesArbre.Images.SetKeyName(6, "")
        Me.IconesArbre.Images.SetKeyName(7, "")
        Me.IconesArbre.Images.SetKeyName(8, "")
        Me.IconesArbre.Images.SetKeyName(9, "")
        Me.IconesArbre.Images.SetKeyName(10, "")
        Me.IconesArbre.Images.SetKeyName(11, "")
        Me.IconesArbre.Images.SetKeyName(12, "")
        Me.IconesArbre.Images.SetKeyName(13, "")
        Me.IconesArbre.Images.SetKeyName(14, "")
        Me.IconesArbre.Images.SetKeyName(15, "")
        Me.IconesArbre.Images.SetKeyName(16, "")
        Me.IconesArbre.Images.SetKeyName(17, "")
        Me.IconesArbre.Images.SetKeyName(18, "")
        Me.IconesArbre.Images.SetKeyName(19, "")
        Me.IconesArbre.Images.SetKeyName(20, "")
        Me.IconesArbre.Images.SetKeyName(21, "")
        Me.IconesArbre.Images.SetKeyName(22, "")
        Me.IconesArbre.Images.SetKeyName(23, "")
        Me.IconesArbre.Images.SetKeyName(24, "")
        Me.IconesArbre.Images.SetKeyName(25, "")
        Me.IconesArbre.Images.SetKeyName(26, "")
        Me.IconesArbre.Images.SetKeyName(27, "")
        Me.IconesArbre.Images.SetKeyName(28, "")
        Me.IconesArbre.Images.SetKeyName(29, "")
        Me.IconesArbre.Images.SetKeyName(30, "")
        Me.IconesArbre.Images.SetKeyName(31, "")
        Me.IconesArbre.Images.SetKeyName(32, "")
        Me.IconesArbre.Images.SetKeyName(33, "")
        Me.IconesArbre.Images.SetKeyName(34, "")
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'IconesArbrebakk
        '
        Me.IconesArbrebakk.ImageStream = CType(resources.GetObject("IconesArbrebakk.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconesArbrebakk.TransparentColor = System.Drawing.Color.Transparent
        Me.IconesArbrebakk.Images.SetKeyName(0, "")
        Me.IconesArbrebakk.Images.SetKeyName(1, "")
        Me.IconesArbrebakk.Images.SetKeyName(2, "")
        Me.IconesArbrebakk.Images.SetKeyName(3, "")
        Me.IconesArbrebakk.Images.SetKeyName(4, "")
        Me.IconesArbrebakk.Images.SetKeyName(5, "")
        Me.IconesArbrebakk.Images.SetKeyName(6, "")
        Me.IconesArbrebakk.Images.SetKeyName(7, "")
        Me.IconesArbrebakk.Images.SetKeyName(8, "")
        Me.IconesArbrebakk.Images.SetKeyName(9, "")
        Me.IconesArbrebakk.Images.SetKeyName(10, "")
        Me.IconesArbrebakk.Images.SetKeyName(11, "")
        Me.IconesArbrebakk.Images.SetKeyName(12, "")
        Me.IconesArbrebakk.Images.SetKeyName(13, "")
        Me.IconesArbrebakk.Images.SetKeyName(14, "")
        Me.IconesArbrebakk.Images.SetKeyName(15, "")
        Me.IconesArbrebakk.Images.SetKeyName(16, "")
        Me.IconesArbrebakk.Images.SetKeyName(17, "")
        Me.IconesArbrebakk.Images.SetKeyName(18, "")
        Me.IconesArbrebakk.Images.SetKeyName(19, "")
        Me.IconesArbrebakk.Images.SetKeyName(20, "")
        Me.IconesArbrebakk.Images.SetKeyName(21, "")
        Me.IconesArbrebakk.Images.SetKeyName(22, "")
        Me.IconesArbrebakk.Images.SetKeyName(23, "")
        Me.IconesArbrebakk.Images.SetKeyName(24, "")
        Me.IconesArbrebakk.Images.SetKeyName(25, "")
        Me.IconesArbrebakk.Images.SetKeyName(26, "")
        Me.IconesArbrebakk.Images.SetKeyName(27, "")
        Me.IconesArbrebakk.Images.SetKeyName(28, "")
        Me.IconesArbrebakk.Images.SetKeyName(29, "")
        Me.IconesArbrebakk.Images.SetKeyName(30, "")
        Me.IconesArbrebakk.Images.SetKeyName(31, "")
        Me.IconesArbrebakk.Images.SetKeyName(32, "")
        Me.IconesArbrebakk.Images.SetKeyName(33, "")
        Me.IconesArbrebakk.Images.SetKeyName(34, "")
        Me.IconesArbrebakk.Images.SetKeyName(35, "")
        Me.IconesArbrebakk.Images.SetKeyName(36, "")
        Me.IconesArbrebakk.Images.SetKeyName(37, "")
        Me.IconesArbrebakk.Images.SetKeyName(38, "")
        Me.IconesArbrebakk.Images.SetKeyName(39, "")
        '
        'MiniLogo
        '
        Me.MiniLogo.ImageStream = CType(resources.GetObject("MiniLogo.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.MiniLogo.TransparentColor = System.Drawing.Color.Transparent
        Me.MiniLogo.Images.SetKeyName(0, "")
        '
        'Contacts
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(930, 686)
        Me.Controls.Add(Me.PanelTout)
        Me.Controls.Add(Me._frmPrin_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmPrin_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmPrin_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._frmPrin_Toolbars_Dock_Area_Top)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Contacts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contacts"
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListePersonnes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        CType(Me.TypeAgendaCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeAgenda, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BoiteRecherche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTout.ResumeLayout(False)
        CType(Me.TableauPersonnes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Arbre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _frmPrin_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmPrin_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmPrin_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmPrin_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents IconesOutils As System.Windows.Forms.ImageList
    Friend WithEvents ListePersonnes As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Colonne1 As System.Windows.Forms.RichTextBox
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents IconesOutilsBig As System.Windows.Forms.ImageList
    Friend WithEvents TypeAgenda As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents TypeAgendaCombo As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Arbre As Infragistics.Win.UltraWinTree.UltraTree
    Friend WithEvents card As System.Windows.Forms.ImageList
    Friend WithEvents BoiteRecherche As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents AjouterAuProjLabel As System.Windows.Forms.Label
    Friend WithEvents PanelTout As System.Windows.Forms.Panel
    Friend WithEvents ImprimerBouton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDocumentFiche As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocumentEnv As System.Drawing.Printing.PrintDocument
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents IconesArbre As System.Windows.Forms.ImageList
    Friend WithEvents IconesArbrebakk As System.Windows.Forms.ImageList
    Friend WithEvents MiniLogo As System.Windows.Forms.ImageList
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents TableauPersonnes As Infragistics.Win.UltraWinGrid.UltraGrid
End Class
