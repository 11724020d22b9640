' Declares the state of the main MainBase form: the fields, constants and control references that
' the other parts of this partial class read and write. Because every part of a partial class
' compiles into one type, any field here is shared by all of them. The plain fields keep the
' running state: a counter, unit suffixes, a controller object, references to child windows, two
' independent search cursors, and sets of measurement and cost values. The WithEvents fields hold
' the form's Infragistics and Windows Forms controls, so methods in any part can handle their
' events with Handles clauses.
#Region "Imports"
Imports System.Drawing.Printing
Imports System.Threading.Thread
Imports Infragistics.Win.UltraWinExplorerBar
Imports System.ComponentModel
#End Region

Partial Public Class MainBase
    Inherits System.Windows.Forms.Form


#Region "Variables"

    ''' <summary>
    ''' Like every Integer field, this starts at 0 when the form is created and keeps its value for
    ''' the form's lifetime; nothing here sets it.
    ''' </summary>
    Friend nextNoPiece As Integer

    'Constantes utilisées dans Proprietes.vb
    Public Const UNITESLONG As String = " pi"
    ''' <summary>
    ''' Both suffixes start with a space, so appending one to a formatted number gives "12 pi" or
    ''' "12 pi ²" with no extra separator.
    ''' </summary>
    Public Const UNITESSURFACE As String = " pi ²"

    ''' <summary>
    ''' Friend limits access to this assembly. The field is Nothing until some code assigns it, so
    ''' any call through it before then throws NullReferenceException.
    ''' </summary>
    Friend facade As FacadeControleur

    'Les formes-fenêtres
    Public fenImages As Gartetec.Images
    ''' <summary>
    ''' The child-window references are Public, so other forms holding a MainBase reference can
    ''' reach these windows directly. Each one stays Nothing until it is assigned.
    ''' </summary>
    Public fenNotes As Gartetec.Notes
    Public fenCombiner As Gartetec.CombinerRapports

    ''' <summary>
    ''' There are two independent search states, a general one and a quantity one (the Qte fields),
    ''' each made of a Boolean flag, a result list and an Integer. Both flags start False. Keep each
    ''' flag, list and index together when changing either search.
    ''' </summary>
    Public nouvelleRecherche As Boolean
    Public nouvelleRechercheQte As Boolean
    ''' <summary>
    ''' ArrayList is untyped, so anything read from these lists comes back as Object and must be
    ''' cast. The lists are not created here, so they stay Nothing until assigned, and calling Add
    ''' or Count before that throws.
    ''' </summary>
    Friend resultatsRecherche As ArrayList
    Friend resultatsRechercheQte As ArrayList
    ''' <summary>
    ''' Both indexes start at 0. Nothing in these declarations ties them to the bounds of their
    ''' lists, so range checks belong to whatever code reads them.
    ''' </summary>
    Friend indexRecherche As Integer
    Friend indexRechercheQte As Integer

    ''' <summary>
    ''' These measurement values are Public Doubles with no validation, so any code holding the form
    ''' can overwrite them. Each starts at 0.0 until something assigns it.
    ''' </summary>
    Public PlancherVal As Double
    Public PlafondVal As Double
    Public MursVal As Double
    Public PerimetreVal As Double

    ''' <summary>
    ''' This second group follows the same rules as the first: Public, unvalidated, and 0.0 by
    ''' default.
    ''' </summary>
    Public VolumeVal As Double
    Public mursIntVal As Double
    Public mursIsolVal As Double
    Public mursInsonoVal As Double

    ''' <summary>
    ''' hauteurVal is declared on its own but follows the same rules as the measurement fields
    ''' above, starting at 0.0.
    ''' </summary>
    Public hauteurVal As Double

    'Fenêtre Propriétés Pièce
    Friend fenetreProprietesPiece As ProprietesBase

    'Fenêtre Ajout Division singleton
    Public fenetreAjoutItem As AjoutItem2
    ''' <summary>
    ''' Like the other window fields, this Public reference is Nothing until assigned, so callers
    ''' must check it before use.
    ''' </summary>
    Public fenetreWiz As MainFCalcul

    'Pour la mise à jour dans l'ouverture
    Public fenOuverture As OuvertureProjet

    ''' <summary>
    ''' The five ValeurDec Doubles are declared apart from the pourcent fields below. Keeping the
    ''' two groups in step is left entirely to the code that assigns them, since nothing here links
    ''' them.
    ''' </summary>
    Public profitValeurDec As Double
    Public fraisValeurDec As Double
    Public adminValeurDec As Double
    Public taxesValeurDec As Double
    Public taxesSansMDValeurDec As Double

    ''' <summary>
    ''' The percentages are plain Doubles. Their scale (fraction or whole percent) is not fixed by
    ''' these declarations, so check the code that assigns them before mixing the groups. Each
    ''' starts at 0.0.
    ''' </summary>
    Public pourcentProfit As Double
    Public pourcentFrais As Double
    Public pourcentAdmin As Double
    Public pourcentTaxes As Double
    Public pourcentDepr As Double
    ''' <summary>
    ''' includeFeesInUnitCost defaults to False, so fees stay out of the unit cost until code sets
    ''' it to True.
    ''' </summary>
    Public includeFeesInUnitCost As Boolean


#End Region

#Region "Catch Events Unit Combo"
    ''' <summary>
    ''' In Visual Basic, assigning a new object to a WithEvents field detaches the Handles methods
    ''' from the old object and attaches them to the new one. Replacing any control here at run time
    ''' therefore moves its event wiring as well.
    ''' </summary>
    Friend WithEvents PanelPourcentDepr As System.Windows.Forms.Panel
    Friend WithEvents PourcentDeprCombo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PanelPourcentFrais As System.Windows.Forms.Panel
    Friend WithEvents PourcentFraisCombo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents fraisValeur As System.Windows.Forms.Label
    ''' <summary>
    ''' ModeCombo, FiltreCombo and TaxesMDCombo each sit beside an UltraDataSource with a matching
    ''' name. The combos and sources are separate objects, and these declarations do not bind them
    ''' to each other.
    ''' </summary>
    Friend WithEvents ModeCombo As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents ModeData As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents PanelMode As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents FiltreCombo As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents FiltreData As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents WindowDockingArea1 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents PanelTaxes As System.Windows.Forms.Panel
    Friend WithEvents TaxesMDCombo As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TaxesData As Infragistics.Win.UltraWinDataSource.UltraDataSource

#End Region

#Region "Composants"
    ''' <summary>
    ''' components is Private, so only the parts of this class can use it. It stays Nothing until
    ''' assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' UltraToolbarsManager places its toolbars in UltraToolbarsDockArea controls, and the four
    ''' fields below give one area for each form edge.
    ''' </summary>
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _frmPrin_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmPrin_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmPrin_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmPrin_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents IconesOutils As ImageList
    Friend WithEvents UltraStatusBar1 As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    ''' <summary>
    ''' UltraDockManager manages the dockable panes. The unpinned tab areas and the AutoHideControl
    ''' below are where it shows panes that are unpinned, one area for each edge.
    ''' </summary>
    Friend WithEvents UltraDockManager1 As Infragistics.Win.UltraWinDock.UltraDockManager
    Friend WithEvents _frmPrinUnpinnedTabAreaLeft As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmPrinUnpinnedTabAreaRight As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmPrinUnpinnedTabAreaTop As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmPrinUnpinnedTabAreaBottom As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmPrinAutoHideControl As Infragistics.Win.UltraWinDock.AutoHideControl
    Friend WithEvents Pieces As Infragistics.Win.UltraWinTree.UltraTree
    Friend WithEvents DockableWindow2 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents IconesActions As ImageList
    ''' <summary>
    ''' UltraTabbedMdiManager shows the form's MDI child windows as tabs, so child windows such as
    ''' fenNotes or fenImages appear as tabs when they are opened as MDI children.
    ''' </summary>
    Friend WithEvents UltraTabbedMdiManager1 As Infragistics.Win.UltraWinTabbedMdi.UltraTabbedMdiManager
    Friend WithEvents UltraGridBagLayoutManager1 As Infragistics.Win.Misc.UltraGridBagLayoutManager
    Friend WithEvents DockableWindow3 As Infragistics.Win.UltraWinDock.DockableWindow
    ''' <summary>
    ''' Dimensions is an UltraDataSource, a data container that grids and combos can use as a
    ''' binding source. It shows no UI of its own.
    ''' </summary>
    Friend WithEvents Dimensions As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents PanelArbreSalles As System.Windows.Forms.Panel
    Friend WithEvents GroupBoxProprietes As Infragistics.Win.Misc.UltraGroupBox
    ''' <summary>
    ''' Each UltraTabPageControl holds the contents of one tab. The numeric suffixes are only names:
    ''' 33 such fields are declared, numbered 1 to 32 and then 40.
    ''' </summary>
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ModifieDiv As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Aide As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Icones As System.Windows.Forms.ImageList
    Friend WithEvents UltraGridBagLayoutManager2 As Infragistics.Win.Misc.UltraGridBagLayoutManager
    Friend WithEvents DockableWindow1 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PourcentProfitCombo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents PourcentAdminCombo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents PanelPourcentProfit As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PanelPourcentAdmin As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents profitValeur As System.Windows.Forms.Label
    Friend WithEvents adminValeur As System.Windows.Forms.Label
    Friend WithEvents SupprimerItem As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ModeSuppression As System.Windows.Forms.Label
    Friend WithEvents ItemsBar As System.Windows.Forms.Panel
    Friend WithEvents AjoutItemBarreBouton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents WindowDockingArea2 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow4 As Infragistics.Win.UltraWinDock.DockableWindow
    ''' <summary>
    ''' ListeItemsTabs is a second UltraTabControl, separate from UltraTabControl1. Its pages come
    ''' from the same pool of UltraTabPageControl fields, so the field name alone does not tell
    ''' which control a page belongs to.
    ''' </summary>
    Friend WithEvents ListeItemsTabs As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl9 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl10 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl11 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl12 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl13 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl14 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl15 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl16 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl17 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl18 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl19 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl20 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl21 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl22 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl23 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl24 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl25 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl26 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl27 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl28 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl29 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl30 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl31 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl32 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents IconesBarreItem As System.Windows.Forms.ImageList
    Friend WithEvents Verification As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents VerificationErreurs As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents VerificationBouton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents WindowDockingArea4 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow5 As Infragistics.Win.UltraWinDock.DockableWindow
    ''' <summary>
    ''' TableauVerification is an UltraGrid declared next to the VerificationErreurs data source and
    ''' the VerificationBouton button. Any link between them is made wherever these objects are
    ''' assigned.
    ''' </summary>
    Friend WithEvents TableauVerification As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraTabPageControl40 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents AjoutDiv_Copy As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents EtatBouton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents RougeJauneVert As System.Windows.Forms.ImageList
    Friend WithEvents ComboGardeRobe As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents AjoutDiv_GardeRobes As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents Carreaute As System.Windows.Forms.ImageList
    Friend WithEvents CalcuPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' UltraCalculatorDropDown is an Infragistics drop-down calculator, declared next to the
    ''' CalcuPanel panel and the CalcuBouton button.
    ''' </summary>
    Friend WithEvents UltraCalculatorDropDown1 As Infragistics.Win.UltraWinEditors.UltraWinCalc.UltraCalculatorDropDown
    Friend WithEvents CalcuBouton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraGroupBox3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChampRecherche As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents DockableWindow6 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents WindowDockingArea7 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents BoutonSuivant As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' The general search uses ValeurRecherchee, ChampRechercheCombo, ValeurRemplacement and the
    ''' three buttons, all kept apart from the Qte controls that follow, which match the two search
    ''' states declared earlier.
    ''' </summary>
    Friend WithEvents ValeurRecherchee As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChampRechercheCombo As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents ValeurRemplacement As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents BoutonRemplacer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BoutonRemplacerTout As Infragistics.Win.Misc.UltraButton
    Friend WithEvents WindowDockingArea8 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents Notes As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGroupBox4 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraGroupBox5 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox6 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel15 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel16 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TypeCouts As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents UltraLabel17 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel18 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents DockableWindow7 As Infragistics.Win.UltraWinDock.DockableWindow
    ''' <summary>
    ''' These controls belong to the quantity search and pair with the Qte search fields. Changing
    ''' one search's controls does not affect the other.
    ''' </summary>
    Friend WithEvents BoutonSuivantQte As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BoutonRemplacerQte As Infragistics.Win.Misc.UltraButton
    Friend WithEvents QteRecherchee As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents DescriptionActivite As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents CoutRecherche As Infragistics.Win.UltraWinEditors.UltraTextEditor
    ''' <summary>
    ''' QteRemplacee and the other UltraTextEditor fields are WithEvents like every other control
    ''' here, so their change events can be handled in any part of the class.
    ''' </summary>
    Friend WithEvents QteRemplacee As Infragistics.Win.UltraWinEditors.UltraTextEditor
#End Region

End Class
