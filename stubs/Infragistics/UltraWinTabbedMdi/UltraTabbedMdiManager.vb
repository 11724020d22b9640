' Stand-in for the outside control library's Infragistics.Win.UltraWinTabbedMdi manager (not to be had here): a component
' that keeps the settings designer files give it, written from the project's callers. Each MDI child of its form is a
' document without caption or border that fills the MDI area and follows its size, its text on one tab above the area
' (the program shows one child a form).
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinTabs

Namespace Infragistics.Win.UltraWinTabbedMdi

    ''' <summary>Keeps the tabbed-MDI settings of its form and lays its MDI children over the MDI area, below their tab.</summary>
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

        ''' <summary>The document's tab above the MDI area, showing the child's text.</summary>
        Private ReadOnly _tab As New Label With {.BorderStyle = BorderStyle.FixedSingle, .TextAlign = ContentAlignment.MiddleLeft}

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _client = MdiParent.Controls.OfType(Of MdiClient)().Single()
            _tab.Height = TabGroupSettings.TabHeight + 4
            MdiParent.Controls.Add(_tab)
            _tab.BringToFront()
        End Sub

        ''' <summary>The tab over the top of the MDI area, each child below it over the rest.</summary>
        Private Sub _client_Resize(sender As Object, e As EventArgs) Handles _client.Resize, _client.LocationChanged
            _tab.Bounds = New Rectangle(_client.Left, _client.Top, _client.Width, _tab.Height)
            For Each child As Control In _client.Controls
                child.Bounds = Rectangle.FromLTRB(0, _tab.Height, _client.ClientSize.Width, _client.ClientSize.Height)
            Next
        End Sub

        Private Sub _client_ControlAdded(sender As Object, e As ControlEventArgs) Handles _client.ControlAdded
            CType(e.Control, Form).FormBorderStyle = FormBorderStyle.None
            _client_Resize(_client, EventArgs.Empty)
            _tab.Text = e.Control.Text
            AddHandler e.Control.TextChanged, Sub() _tab.Text = e.Control.Text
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
