' Stand-in for the outside control library's Infragistics.Win.UltraWinDock namespace (not to be had here): a dock
' manager that puts its panes' controls in panels docked on the sides of the form (or in small floating windows),
' shown and closed by the code, written from the project's callers.
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinDock

    Public Enum DockedLocation
        Floating
        DockedLeft
        DockedRight
        DockedTop
        DockedBottom
    End Enum

    Public Enum AnimationSpeed
        [Default]
    End Enum

    Public Enum WindowStyle
        [Default]
    End Enum

    Public Class PaneSettings
        Public Property AllowClose As DefaultableBoolean
        Public Property AllowDockAsTab As DefaultableBoolean
        Public Property AllowDockBottom As DefaultableBoolean
        Public Property AllowDockLeft As DefaultableBoolean
        Public Property AllowDockRight As DefaultableBoolean
        Public Property AllowDockTop As DefaultableBoolean
        Public Property AllowDragging As DefaultableBoolean
        Public Property AllowFloating As DefaultableBoolean
        Public Property AllowMaximize As DefaultableBoolean
        Public Property AllowMinimize As DefaultableBoolean
        Public Property AllowPin As DefaultableBoolean
        Public Property ActiveCaptionAppearance As AppearanceBase
        Public Property Appearance As AppearanceBase
        Public Property CaptionAppearance As AppearanceBase
    End Class

    ''' <summary>What dock areas and control panes share.</summary>
    Public MustInherit Class DockablePaneBase
        Public Property Key As String
        Public ReadOnly Property Settings As New PaneSettings
        Public Overridable Property Text As String
        Public Overridable Property Size As Size
    End Class

    ''' <summary>A pane that shows one control of the form, with its Text as caption.</summary>
    Public Class DockableControlPane
        Inherits DockablePaneBase
        Private _closed As Boolean
        Private _text As String
        ''' <summary>The area that holds the pane.</summary>
        Friend Area As DockAreaPane
        ''' <summary>The panel that shows the caption and the control, once built.</summary>
        Friend Window As DockableWindow

        Public Sub New(id As Guid, floatingParentId As Guid, floatingIndex As Integer, dockedParentId As Guid, dockedIndex As Integer)
        End Sub

        Public Property Control As Control
        Public Property OriginalControlBounds As Rectangle
        Public Property FlyoutSize As Size
        Private _pinned As Boolean = True

        ''' <summary>An unpinned pane's area shrinks to a tab strip, which opens and closes it when clicked.</summary>
        Public Property Pinned As Boolean
            Get
                Return _pinned
            End Get
            Set(value As Boolean)
                _pinned = value
                If Area IsNot Nothing Then Area.Arrange()
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                If Window IsNot Nothing Then Window.Caption.Text = value
            End Set
        End Property

        Public Property Closed As Boolean
            Get
                Return _closed
            End Get
            Set(value As Boolean)
                _closed = value
                If Area IsNot Nothing Then Area.Arrange()
            End Set
        End Property

        Public Overrides Property Size As Size
            Get
                Return If(Window Is Nothing OrElse Not Window.Visible, MyBase.Size, Window.Size)
            End Get
            Set(value As Size)
                MyBase.Size = value
            End Set
        End Property

        ''' <summary>The height given to the pane (its share of its area's height).</summary>
        Friend ReadOnly Property ShareHeight As Integer
            Get
                Return MyBase.Size.Height
            End Get
        End Property

        Public Sub Show()
            Closed = False
        End Sub

        Public Sub Close()
            Closed = True
        End Sub

        ''' <summary>Shows the pane (opening its area when unpinned) and gives its control the focus.</summary>
        Public Sub Activate()
            If Area IsNot Nothing Then Area.FlyoutOpen = True
            Show()
            If Control IsNot Nothing AndAlso Control.CanFocus Then Control.Focus()
        End Sub
    End Class

    ''' <summary>
    ''' An area on a side of the form (a WindowDockingArea docked there) or floating (a small window owned by the form),
    ''' holding panes one above the other.
    ''' </summary>
    Public Class DockAreaPane
        Inherits DockablePaneBase
        Private Const TabThickness As Integer = 22
        ''' <summary>The panel or floating window that shows the area, once built.</summary>
        Friend Host As Control
        ''' <summary>The tab strip shown while the area's panes are unpinned.</summary>
        Friend Tab As UnpinnedTabArea
        ''' <summary>Whether an unpinned area is open (else only its tab strip shows).</summary>
        Friend FlyoutOpen As Boolean

        Public Sub New(location As DockedLocation, id As Guid)
            DockedLocation = location
            Panes = New DockablePanesCollection(Me)
        End Sub

        Public ReadOnly Property DockedLocation As DockedLocation
        Public ReadOnly Property Panes As DockablePanesCollection
        Public Property DockedBefore As Guid
        Public Property FloatingLocation As Point

        ''' <summary>The area's size; for a docked area its width (left, right) or height (top, bottom) shows.</summary>
        Public Overrides Property Size As Size
            Get
                Return MyBase.Size
            End Get
            Set(value As Size)
                MyBase.Size = value
                If TypeOf Host Is Form Then DirectCast(Host, Form).ClientSize = value Else Arrange()
            End Set
        End Property

        ''' <summary>Shows the panes that are not closed, sharing the height by their Size, and the area when one shows.</summary>
        Friend Sub Arrange()
            If Host Is Nothing Then Return
            Dim shown = Panes.OfType(Of DockableControlPane)().Where(Function(p) Not p.Closed).ToList()
            Dim docked = Not TypeOf Host Is Form
            Dim unpinned = docked AndAlso shown.Count > 0 AndAlso shown.All(Function(p) Not p.Pinned)
            If unpinned AndAlso Not FlyoutOpen Then shown.Clear()
            If docked Then
                Tab.Visible = unpinned
                Tab.Invalidate()
                Dim thickness = If(shown.Count = 0, TabThickness, If(Tab.IsColumn, Size.Width, Size.Height))
                If Tab.IsColumn Then Host.Width = thickness Else Host.Height = thickness
            End If
            Dim total = Math.Max(1, shown.Sum(Function(p) p.ShareHeight))
            Dim room = If(TypeOf Host Is Form, DirectCast(Host, Form).ClientSize.Height, Host.Height)
            For Each pane In Panes.OfType(Of DockableControlPane)()
                pane.Window.Visible = shown.Contains(pane)
            Next
            ' Brought to the front in turn, so the first docks first (at the top) and the last fills the rest.
            For i = 0 To shown.Count - 1
                shown(i).Window.Dock = If(i = shown.Count - 1, DockStyle.Fill, DockStyle.Top)
                If i < shown.Count - 1 Then shown(i).Window.Height = room * shown(i).ShareHeight \ total
                shown(i).Window.BringToFront()
            Next
            If shown.Count > 0 AndAlso TypeOf Host Is Form AndAlso Not Host.Visible Then
                Dim floating = DirectCast(Host, Form)
                floating.Show(floating.Owner)
            End If
            If shown.Count = 0 AndAlso TypeOf Host Is Form Then Host.Hide()
            If docked Then Host.Visible = shown.Count > 0 OrElse unpinned
        End Sub
    End Class

    Public Class DockablePanesCollection
        Implements IEnumerable

        Private ReadOnly _area As DockAreaPane
        Private ReadOnly _list As New List(Of DockablePaneBase)

        Friend Sub New(area As DockAreaPane)
            _area = area
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Public Sub AddRange(panes As DockablePaneBase())
            For Each p In panes
                _list.Add(p)
                If TypeOf p Is DockableControlPane Then DirectCast(p, DockableControlPane).Area = _area
            Next
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.ToArray().GetEnumerator()
        End Function
    End Class

    Public Class DockAreasCollection
        Implements IEnumerable

        Private ReadOnly _list As New List(Of DockAreaPane)

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As DockAreaPane
            Get
                Return _list(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(key As String) As DockAreaPane
            Get
                Dim a = _list.FirstOrDefault(Function(x) x.Key = key)
                If a Is Nothing Then Throw New KeyNotFoundException("No dock area with the key " & key)
                Return a
            End Get
        End Property

        Public Sub AddRange(areas As DockAreaPane())
            _list.AddRange(areas)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.ToArray().GetEnumerator()
        End Function
    End Class

    ''' <summary>The control panes of all the areas, by key.</summary>
    Public Class DockableControlPanesCollection
        Private ReadOnly _manager As UltraDockManager

        Friend Sub New(manager As UltraDockManager)
            _manager = manager
        End Sub

        Default Public ReadOnly Property Item(key As String) As DockableControlPane
            Get
                For Each area As DockAreaPane In _manager.DockAreas
                    Dim pane = area.Panes.OfType(Of DockableControlPane)().FirstOrDefault(Function(p) p.Key = key)
                    If pane IsNot Nothing Then Return pane
                Next
                Throw New KeyNotFoundException("No pane with the key " & key)
            End Get
        End Property
    End Class

    ''' <summary>A panel of the dock manager on a side of the form.</summary>
    <DesignerCategory("Code")>
    Public Class WindowDockingArea
        Inherits Panel
        Public Property Owner As UltraDockManager
    End Class

    ''' <summary>The panel of one pane: its caption above its control.</summary>
    <DesignerCategory("Code")>
    Public Class DockableWindow
        Inherits Panel
        Friend ReadOnly Caption As New Label With {.Dock = DockStyle.Top, .Height = 18, .BackColor = SystemColors.ActiveCaption, .ForeColor = SystemColors.ActiveCaptionText, .TextAlign = ContentAlignment.MiddleLeft}
        Public Property Owner As UltraDockManager
    End Class

    ''' <summary>
    ''' The strip at the outer edge of an unpinned area, showing its panes' captions; a click opens or closes the
    ''' area. (The designer's own strips are set aside.)
    ''' </summary>
    <DesignerCategory("Code")>
    Public Class UnpinnedTabArea
        Inherits Panel
        Friend Area As DockAreaPane

        Public Property Owner As UltraDockManager

        ''' <summary>True on a left or right area: the strip is a column and its text runs downwards.</summary>
        Friend ReadOnly Property IsColumn As Boolean
            Get
                Return Dock = DockStyle.Left OrElse Dock = DockStyle.Right
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Area Is Nothing Then Return
            Dim text = String.Join("  |  ", Area.Panes.OfType(Of DockableControlPane)().Where(Function(p) Not p.Closed).Select(Function(p) p.Text))
            Using format As New StringFormat With {.FormatFlags = If(IsColumn, StringFormatFlags.DirectionVertical, 0)}
                e.Graphics.DrawString(text, Font, SystemBrushes.ControlText, New RectangleF(3, 3, Width - 3, Height - 3), format)
            End Using
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            Area.FlyoutOpen = Not Area.FlyoutOpen
            Area.Arrange()
        End Sub
    End Class

    ''' <summary>The designer's holder of unpinned panes: set aside like UnpinnedTabArea.</summary>
    <DesignerCategory("Code")>
    Public Class AutoHideControl
        Inherits Panel
        Public Property Owner As UltraDockManager
    End Class

    ''' <summary>
    ''' The manager: on EndInit it takes the panes' controls out of the designer's docking panels and shows each docked
    ''' area as a WindowDockingArea on its side of HostControl (floating ones in an owned window), closed panes hidden.
    ''' </summary>
    <DesignerCategory("Code")>
    Public Class UltraDockManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
            ControlPanes = New DockableControlPanesCollection(Me)
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public ReadOnly Property DockAreas As New DockAreasCollection
        Public ReadOnly Property ControlPanes As DockableControlPanesCollection
        Public ReadOnly Property DefaultPaneSettings As New PaneSettings
        Public Property HostControl As Control
        Public Property AutoHideDelay As Integer
        Public Property AnimationSpeed As AnimationSpeed
        Public Property CompressUnpinnedTabs As Boolean
        Public Property ShowDisabledButtons As Boolean
        Public Property ShowMenuButton As DefaultableBoolean
        Public Property SplitterBarAppearance As AppearanceBase
        Public Property SplitterBarWidth As Integer
        Public Property UnpinnedTabStyle As Object
        Public Property UseFlatMode As DefaultableBoolean
        Public Property WindowStyle As WindowStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If HostControl Is Nothing Then Return
            Dim controls = HostControl.Controls
            Dim old = controls.Cast(Of Control)().Where(Function(c) TypeOf c Is WindowDockingArea OrElse TypeOf c Is UnpinnedTabArea OrElse TypeOf c Is AutoHideControl).ToList()
            Dim at = If(old.Count = 0, 0, old.Min(Function(c) controls.GetChildIndex(c)))
            For Each c In old
                controls.Remove(c)
            Next
            For Each area As DockAreaPane In DockAreas
                Dim panes = area.Panes.OfType(Of DockableControlPane)().Where(Function(p) p.Control IsNot Nothing).ToList()
                If panes.Count = 0 Then Continue For
                If area.DockedLocation = DockedLocation.Floating Then
                    Dim floating As New Form With {.FormBorderStyle = FormBorderStyle.SizableToolWindow, .ShowInTaskbar = False, .StartPosition = FormStartPosition.Manual,
                        .Location = area.FloatingLocation, .Text = If(area.Text, panes(0).Text), .Owner = HostControl.FindForm()}
                    AddHandler floating.FormClosing, Sub(sender, e)
                                                         If e.CloseReason <> CloseReason.UserClosing Then Return
                                                         e.Cancel = True
                                                         For Each p In panes
                                                             p.Close()
                                                         Next
                                                     End Sub
                    area.Host = floating
                Else
                    Dim side = {DockStyle.Fill, DockStyle.Left, DockStyle.Right, DockStyle.Top, DockStyle.Bottom}(area.DockedLocation)
                    area.Host = New WindowDockingArea With {.Owner = Me, .Dock = side}
                    area.Tab = New UnpinnedTabArea With {.Owner = Me, .Area = area, .Dock = side, .Width = 22, .Height = 22, .BackColor = SystemColors.ControlLight}
                    area.Host.Controls.Add(area.Tab)
                    controls.Add(area.Host)
                    controls.SetChildIndex(area.Host, at)
                End If
                For Each pane In panes
                    pane.Window = New DockableWindow With {.Owner = Me}
                    pane.Window.Caption.Text = pane.Text
                    pane.Control.Dock = DockStyle.Fill
                    pane.Window.Controls.Add(pane.Control)
                    pane.Window.Controls.Add(pane.Window.Caption)
                    area.Host.Controls.Add(pane.Window)
                Next
                area.Arrange()
                AddHandler area.Host.Resize, Sub() area.Arrange()
            Next
        End Sub
    End Class

End Namespace
