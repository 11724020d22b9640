' Stand-in for the outside control library's Infragistics.Win.UltraWinTabControl tab control (not to be had here):
' a WinForms control that draws its own tab headers and shows the selected tab's page, written from the project's callers.
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinTabs

Namespace Infragistics.Win.UltraWinTabControl

    ''' <summary>
    ''' A tab control: the headers of the visible tabs sit in rows along the top (wrapping at the control's width),
    ''' and the selected tab's page fills the rest. The shared controls are moved onto whichever page is shown, or
    ''' onto the shared controls page while no tab is selected. A change of selection, by a click or by code, raises
    ''' SelectedTabChanging (which may cancel it) while SelectedTab is still the old tab, then SelectedTabChanged.
    ''' </summary>
    Public Class UltraTabControl
        Inherits Control
        Implements ISupportInitialize

        Private _selected As UltraTab

        Public Event SelectedTabChanging As EventHandler(Of SelectedTabChangingEventArgs)
        Public Event SelectedTabChanged As EventHandler(Of SelectedTabChangedEventArgs)

        Public Sub New()
            Tabs = New UltraTabsCollection(Me)
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Public ReadOnly Property Tabs As UltraTabsCollection

        ''' <summary>The controls shown on every tab.</summary>
        Public ReadOnly Property SharedControls As New List(Of Control)

        ''' <summary>Holds the shared controls while no tab is selected.</summary>
        Public Property SharedControlsPage As UltraTabSharedControlsPage

        ''' <summary>The tab whose page is shown, or Nothing; setting it selects the tab.</summary>
        Public Property SelectedTab As UltraTab
            Get
                Return _selected
            End Get
            Set(value As UltraTab)
                SelectTab(value, False)
            End Set
        End Property

        Public Property ActiveTabAppearance As Appearance
        Public Property Appearance As Appearance
        Public Property BackColorInternal As Color
        Public Property HotTrackAppearance As Appearance
        Public Property ImageList As ImageList
        Public Property ScaleImages As ScaleImage
        Public Property ShowTabListButton As DefaultableBoolean
        Public Property Style As UltraTabControlStyle
        Public Property TabButtonStyle As UIElementButtonStyle
        Public Property TabLayoutStyle As TabLayoutStyle
        Public Property TabOrientation As TabOrientation
        Public Property TabPadding As Size
        Public Property TabSize As Size
        Public Property TextOrientation As TextOrientation
        Public Property UseFlatMode As DefaultableBoolean
        Public Property UseHotTracking As DefaultableBoolean
        Public Property UseOsThemes As DefaultableBoolean
        Public Property ViewStyle As ViewStyle

        ''' <summary>
        ''' Makes <paramref name="tab"/> the selected tab, raising the events; a forced change (the selected tab is
        ''' hidden or removed) goes on even when a handler cancels it.
        ''' </summary>
        Friend Sub SelectTab(tab As UltraTab, force As Boolean)
            If tab Is _selected Then Return
            Dim e As New SelectedTabChangingEventArgs(tab)
            RaiseEvent SelectedTabChanging(Me, e)
            If e.Cancel AndAlso Not force Then Return
            _selected = tab
            UpdatePages()
            RaiseEvent SelectedTabChanged(Me, New SelectedTabChangedEventArgs())
        End Sub

        ''' <summary>The nearest visible tab before <paramref name="tab"/>, else after it, else Nothing.</summary>
        Private Function Neighbour(tab As UltraTab) As UltraTab
            Dim i = Tabs.IndexOf(tab)
            Return If(Tabs.Take(i).LastOrDefault(Function(t) t.Visible), Tabs.Skip(i + 1).FirstOrDefault(Function(t) t.Visible))
        End Function

        ''' <summary>Gives a tab added to <see cref="Tabs"/> its page (a new one when it has none).</summary>
        Friend Sub Attach(tab As UltraTab)
            tab.TabControl = Me
            If tab.TabPage Is Nothing Then tab.TabPage = New UltraTabPageControl With {.Visible = False}
            If tab.TabPage.Parent IsNot Me Then Controls.Add(tab.TabPage)
            UpdatePages()
        End Sub

        ''' <summary>Moves the selection off a tab that is about to be removed or hidden.</summary>
        Friend Sub LeaveTab(tab As UltraTab)
            If tab Is _selected Then SelectTab(Neighbour(tab), True)
        End Sub

        Friend Sub Detach(tab As UltraTab)
            tab.TabControl = Nothing
            Controls.Remove(tab.TabPage)
            UpdatePages()
        End Sub

        ''' <summary>Shows the selected tab's page (or the shared controls page) with the shared controls on it.</summary>
        Friend Sub UpdatePages()
            Dim page As Control = If(_selected IsNot Nothing AndAlso _selected.TabPage IsNot Nothing, _selected.TabPage, SharedControlsPage)
            For Each c As Control In Controls
                If TypeOf c Is UltraTabPageControl OrElse TypeOf c Is UltraTabSharedControlsPage Then c.Visible = c Is page
            Next
            ' The page takes its size first: the shared controls keep their anchors' distances to it.
            PerformLayout()
            If page IsNot Nothing Then
                For Each c In SharedControls
                    If c.Parent IsNot page Then page.Controls.Add(c)
                Next
            End If
            Invalidate()
        End Sub

        ''' <summary>The header of each visible tab, in rows that wrap at the control's width.</summary>
        Private Function TabBounds() As List(Of Tuple(Of UltraTab, Rectangle))
            Dim result As New List(Of Tuple(Of UltraTab, Rectangle)), x = 0, y = 0, h = Font.Height + 8
            For Each tab As UltraTab In Tabs.Where(Function(t) t.Visible)
                Dim w = TextRenderer.MeasureText(If(tab.Text, ""), Font).Width + 12
                If x > 0 AndAlso x + w > Width Then x = 0 : y += h
                result.Add(Tuple.Create(tab, New Rectangle(x, y, w, h)))
                x += w
            Next
            Return result
        End Function

        ''' <summary>The area below the headers, where the pages are docked.</summary>
        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Dim b = TabBounds(), top = If(b.Count = 0, 0, b(b.Count - 1).Item2.Bottom)
                Return New Rectangle(1, top + 1, Math.Max(0, Width - 2), Math.Max(0, Height - top - 2))
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each b In TabBounds()
                Dim tab = b.Item1, r = b.Item2
                e.Graphics.FillRectangle(If(tab Is _selected, SystemBrushes.Window, SystemBrushes.Control), r)
                e.Graphics.DrawRectangle(SystemPens.ControlDark, r.X, r.Y, r.Width - 1, r.Height - 1)
                Dim fore = If(Not tab.Enabled, SystemColors.GrayText, If(tab.Appearance.ForeColor.IsEmpty, ForeColor, tab.Appearance.ForeColor))
                TextRenderer.DrawText(e.Graphics, tab.Text, Font, r, fore)
            Next
            Dim d = DisplayRectangle
            e.Graphics.DrawRectangle(SystemPens.ControlDark, d.X - 1, d.Y - 1, d.Width + 1, d.Height + 1)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Dim hit = TabBounds().Find(Function(b) b.Item2.Contains(e.Location))
            If hit IsNot Nothing AndAlso hit.Item1.Enabled Then SelectedTab = hit.Item1
        End Sub

        ''' <summary>
        ''' A tab control shown with tabs but none selected (its tabs were remade in code) selects its first visible
        ''' tab, raising the events as a click does.
        ''' </summary>
        Protected Overrides Sub OnVisibleChanged(e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If Visible AndAlso _selected Is Nothing Then
                Dim premier = Tabs.FirstOrDefault(Function(t) t.Visible)
                If premier IsNot Nothing Then SelectTab(premier, False)
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>Ends the designer's set-up: the first visible tab is selected (silently) if none is.</summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If _selected Is Nothing Then _selected = Tabs.FirstOrDefault(Function(t) t.Visible)
            UpdatePages()
        End Sub
    End Class

End Namespace
