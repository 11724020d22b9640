' Stand-in for the outside control library's Infragistics.Win.UltraWinTabbedMdi manager (not to be had here): a component
' that keeps the settings designer files give it, written from the project's callers. The MDI children stay plain
' WinForms MDI windows.
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinTabs

Namespace Infragistics.Win.UltraWinTabbedMdi

    ''' <summary>Keeps the tabbed-MDI settings of its form.</summary>
    Public Class UltraTabbedMdiManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property MdiParent As Form
        Public Property ViewStyle As ViewStyle
        Public ReadOnly Property TabGroupSettings As New TabGroupSettings
        Public ReadOnly Property TabSettings As New MdiTabSettings

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class TabGroupSettings
        Public Property CloseButtonLocation As TabCloseButtonLocation
        Public Property ShowTabListButton As DefaultableBoolean
        Public Property TabHeight As Integer
    End Class

    Public Class MdiTabSettings
        Public Property AllowClose As DefaultableBoolean
        Public Property AllowDrag As MdiTabDragStyle
        Public Property TabAppearance As Appearance
    End Class

    Public Enum MdiTabDragStyle
        [Default]
    End Enum

    Public Enum ViewStyle
        [Default]
        Office2003
    End Enum

End Namespace
