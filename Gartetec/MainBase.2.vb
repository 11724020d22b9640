#Region " Imports "

Imports BatiLight
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinDock

#End Region

Partial Public Class MainBase
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Controls are only usable after InitializeComponent returns. Code that touches them must come
    ''' after that call.
    ''' </summary>
    Public Sub New()
        ' In VB, the base constructor call must be the first statement. Field initializers run
        ' right after it.
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Other managed objects are released only when disposing is True. On the finalizer path
        ' (False), they may already be collected.
        If disposing Then
            ' Guards against components never having been created.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths, so the base form always frees its own resources.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Unlike the other fields, this one is created by its initializer. VB runs field initializers
    ''' right after MyBase.New and before InitializeComponent, so the filter already exists when
    ''' InitializeComponent runs. The other WithEvents fields stay Nothing until they are assigned.
    ''' </summary>
    Friend WithEvents UltraTree_DropHightLight_DrawFilter As UltraTree_DropHightLight_DrawFilter_Class = New UltraTree_DropHightLight_DrawFilter_Class

#End Region

#Region " Déclaration des variables "


    ''' <summary>
    ''' Public and mutable, and it starts at 0. Any code holding the form can read or change it.
    ''' </summary>
    Public nextNoActivite As Integer = 0

    Public nodesDeletees As ArrayList = New ArrayList ' Tableau contenant les nodes effacées dans le menu tree Piece
    ''' <summary>
    ''' Both lists are created with the form, so they are never Nothing until reassigned. ArrayList
    ''' is untyped, so items must be cast when read back.
    ''' </summary>
    Public activitesDeletees As ArrayList = New ArrayList

#End Region

#Region " Déclaration des fonctions "


#End Region

#Region " Evenements "


#Region " Piece "

#End Region ' Piece


#End Region ' Evenements

#Region " Gestion de l'ordre des menus "

#End Region

#Region " Gestion des modules "


#End Region

#Region " Gestion des raccourcis clavier "

#End Region

#Region " Gestion des librairies "

#End Region

#Region " Gestion du swap des Taxes et de leur pourcentage "
#End Region

#Region " Modifie Textes Button retour/deduire "

#End Region

#Region " Modifie Textes Label AJOUTEZ ECART TOTAL "

#End Region

#Region " Modifie texte Button et Label SWAP "

#End Region

#Region " Modifie texte toolbar sous Chantier "


#End Region

#Region " Gestion des lignes Sélectionnées "


#End Region

End Class
