' Declares the shared state of a Windows Forms properties dialog built on Infragistics controls:
' links back to the opening main window and to the controller facade, unit suffix constants, an
' image-modified flag and a handler-activation flag. It also declares the dialog's controls. They
' are WithEvents fields, so methods with Handles clauses attach to their events whenever a control
' is assigned. The constructor builds the controls, and Dispose releases the component container
' before the base form cleans up.
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinDataSource
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid

Partial Public Class ProprietesBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Référence à la fenêtre principale à partir de laquelle le dialogue a été ouvert
    ''' </summary>
    ''' <remarks></remarks>
    Public fenetrePrin As MainBase

    ''' <summary>
    ''' Référence au facade contrôleur
    ''' </summary>
    ''' <remarks></remarks>
    Public facade As FacadeControleur

    ''' <summary>
    ''' Each suffix starts with a space so it can be appended straight to a number, for example 12
    ''' &amp; UNITESLONG gives "12 pi".
    ''' </summary>
    Public Const UNITESLONG As String = " pi"
    Public Const UNITESSURFACE As String = " pi ²"
    ''' <summary>
    ''' These are text abbreviations for the same two kinds of unit, distinct from the symbol
    ''' suffixes above.
    ''' </summary>
    Public Const UNITESLONGTXT As String = "P.L."
    Public Const UNITESSURFACETXT As String = "P.C."

    ''' <summary>
    ''' As a plain Boolean field it starts as False for every new dialog.
    ''' </summary>
    Public imageModifiee As Boolean

    ''' <summary>
    ''' Because the field is WithEvents, assigning a new control moves any Handles-bound handlers to
    ''' that control and detaches them from the old one.
    ''' </summary>
    Friend WithEvents TempsUnites As UltraWinGrid.UltraCombo
    Friend WithEvents FiltreData As UltraWinDataSource.UltraDataSource
    Friend WithEvents FiltreCombo As UltraWinGrid.UltraCombo

    ''' <summary>
    ''' Les événements de listes déroulantes servent à vérifier si la valeur entrée est nouvelle ou non.
    ''' Les activer lorsqu'on est en train de donner les valeurs de départ peut poser problème (Entrée à tort d'une nouvelle valeur).
    ''' </summary>
    ''' <remarks></remarks>
    Friend handlersAreActive As Boolean = False

    ''' <summary>
    ''' Holds the non-visual components so they can all be released together in Dispose.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' InitializeComponent must run here before any control field is read; until then every control
    ''' field is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose call, not from the finalizer, and
        ' is skipped when it was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is always disposed, whether or not the container existed.
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents UltraExpandableGroupBoxPanel3 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel

    Friend WithEvents CheckPlafond As UltraCheckEditor
    Friend WithEvents CheckPlancher As UltraCheckEditor
    Friend WithEvents CheckMurs As UltraCheckEditor
    Friend WithEvents CheckPerimetre As UltraCheckEditor
    Friend WithEvents CheckAutre As UltraCheckEditor
    Friend WithEvents ComboAutreLieu As UltraCombo
    Friend WithEvents totalCoutsActivite As UltraLabel
    Friend WithEvents TotalCoutsActiviteLabel As UltraLabel
    Friend WithEvents DescriptionText As UltraTextEditor
    Friend WithEvents CheckGenererDesc As UltraCheckEditor
    Friend WithEvents CategorieItem As UltraCombo
    Friend WithEvents UltraLabel5 As UltraLabel
    Friend WithEvents LieuGraphique As UltraButton
    Friend WithEvents TableauCouts As UltraGrid
    Friend WithEvents Separateur As UltraCheckEditor
    ''' <summary>
    ''' There are four percentage editors, one for each surface named by the checkboxes above.
    ''' </summary>
    Friend WithEvents PourcentPlancherText As UltraComboEditor
    Friend WithEvents PourcentPlafondText As UltraComboEditor
    Friend WithEvents PourcentMursText As UltraComboEditor
    Friend WithEvents PourcentPerimetreText As UltraComboEditor
    Friend WithEvents ChiffreEtRondCtl1 As ChiffreEtRondCtl
    Friend WithEvents Panel2 As Panel
    Friend WithEvents PanelFormuleLieu As Panel
    Friend WithEvents UltraLabel11 As UltraLabel
    Friend WithEvents UltraLabel12 As UltraLabel
    Friend WithEvents UltraLabel13 As UltraLabel
    Friend WithEvents TableauVariables As UltraGrid
    Friend WithEvents DataVariables As UltraWinDataSource.UltraDataSource
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents FormuleText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraCalcManager1 As Infragistics.Win.UltraWinCalcManager.UltraCalcManager
    Friend WithEvents OKFeuilleCalcul As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ModifierItem As Infragistics.Win.Misc.UltraButton
    Friend WithEvents FormuleUnites As UltraCombo
    Friend WithEvents ResultatFormuleText As UltraTextEditor
    Friend WithEvents ValeurAvecBouton As UltraTextEditor
    Friend WithEvents Label2 As Label
    Friend WithEvents PhotoBouton1 As UltraButton
    Friend WithEvents PhotoBouton2 As UltraButton
    Friend WithEvents PhotoBouton3 As UltraButton
    Friend WithEvents PhotoCheck1 As UltraCheckEditor
    Friend WithEvents PhotoCheck2 As UltraCheckEditor
    Friend WithEvents PhotoCheck3 As UltraCheckEditor

End Class
