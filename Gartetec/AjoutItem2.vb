' Partial Windows Forms dialog class that holds shared state and designer controls. Public fields
' let callers pass in references to other forms and read back the values stored after a choice.
' The constructor and Dispose manage the lifetime of the controls. Option Strict Off allows
' implicit late-bound conversions across the whole file.
Option Strict Off
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors

Partial Public Class AjoutItem2
    Inherits System.Windows.Forms.Form

    Public facade As FacadeControleur
    Public fenetreProprietesPiece As ProprietesBase
    Public fenetrePrin As MainBase
    ''' <summary>
    ''' Starts as "*", so the filter already has a value before any caller sets it.
    ''' </summary>
    Public filtreCategories As String = "*"
    Public pfen As PortesFenetres

    ''' <summary>
    ''' The fields ending in Choisi are public and have no logic in this class, so whatever code
    ''' writes them decides their values. dataCoutsChoisi stays Nothing until it is assigned.
    ''' </summary>
    Public noItemChoisi As String
    Public fournitUnitesChoisi As String
    Public nomCategChoisi As String
    Public nomSousCategChoisi As String
    Public typeActivitesChoisi As String
    Public tempsUnitesChoisi As String
    Public tempsNbHeuresParUniChoisi As Double
    Public dataCoutsChoisi As ArrayList
    Public fournitQteChoisi As Double

    Friend WithEvents TempsUnites As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UnitesMat As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FournitUnites As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents CoutHoraire As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents WarningDemo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SearchTextBox As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TypeCouts As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents Unites As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents CoutsItems As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents SousCategData As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents CategoriesData As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents ItemsData As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ImagesBarreMin As System.Windows.Forms.ImageList
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    ''' <summary>
    ''' Field initialisers run before the constructor body, so this instance exists before
    ''' InitializeComponent runs.
    ''' </summary>
    Private WithEvents UltraGrid_DropHightLight_DrawFilter As New UltraGrid_DropHightLight_DrawFilter_Class()

    ''' <summary>
    ''' InitializeComponent must run first so that the WithEvents controls are set before any other
    ''' use.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is Nothing when no container was created, and disposing is false on the
        ' finalizer path, where managed objects must be left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on every path, so the form's own resources are released.
        MyBase.Dispose(disposing)
    End Sub

End Class
