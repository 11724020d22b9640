' Stand-in for the outside control library's Infragistics.Win.UltraWinTabbedMdi manager (not to be had here): a component
' that keeps the settings designer files give it, written from the project's callers. Each MDI child of its form is a
' document without caption or border that fills the MDI area and follows its size; no tabs are drawn (the program shows
' one child a form).
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinTabs

Namespace Infragistics.Win.UltraWinTabbedMdi

    ''' <summary>Keeps the tabbed-MDI settings of its form and lays its MDI children over the whole MDI area.</summary>
    Public Class UltraTabbedMdiManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property MdiParent As Form
        Private WithEvents _client As MdiClient
        Public Property ViewStyle As ViewStyle
        Public ReadOnly Property TabGroupSettings As New TabGroupSettings
        Public ReadOnly Property TabSettings As New MdiTabSettings

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _client = MdiParent.Controls.OfType(Of MdiClient)().Single()
        End Sub

        Private Sub _client_ControlAdded(sender As Object, e As ControlEventArgs) Handles _client.ControlAdded
            CType(e.Control, Form).FormBorderStyle = FormBorderStyle.None
            e.Control.Dock = DockStyle.Fill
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
