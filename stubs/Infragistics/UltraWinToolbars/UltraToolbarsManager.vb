' Stand-in for the outside control library's Infragistics.Win.UltraWinToolbars namespace (not to be had here): a
' toolbars manager whose tools and toolbars become WinForms menus (a MenuStrip for the main menu bar), tool strips and
' context menus on the form, written from the project's callers. A click raises ToolClick with the tool.
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinToolbars

    Public Enum DockedPosition
        Top
        Bottom
        Left
        Right
    End Enum

    Public Enum StateButtonMenuDisplayStyle
        [Default]
        DisplayToolImage
    End Enum

    Public Enum GrabHandleStyle
        [Default]
        Etched
    End Enum

    ''' <summary>Holds one appearance (SharedProps.AppearancesSmall / AppearancesLarge).</summary>
    Public Class ToolAppearances
        Public Property Appearance As AppearanceBase
    End Class

    ''' <summary>
    ''' The properties that every instance of a tool (same key, on any toolbar or menu) shares: a change shows at
    ''' once on their menu items and buttons.
    ''' </summary>
    Public Class SharedProps
        Private ReadOnly _tool As ToolBase
        Private _caption As String = ""
        Private _enabled As Boolean = True
        Private _visible As Boolean = True

        Friend Sub New(tool As ToolBase)
            _tool = tool
        End Sub

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                _tool.RefreshItems()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                _tool.RefreshItems()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                _tool.RefreshItems()
            End Set
        End Property

        Public ReadOnly Property AppearancesSmall As New ToolAppearances
        Public ReadOnly Property AppearancesLarge As New ToolAppearances
        Public Property Width As Integer
        Public Property Shortcut As Shortcut
    End Class

    ''' <summary>The properties of one instance of a tool on a toolbar or menu.</summary>
    Public Class InstanceProps
        ''' <summary>A separator goes before the tool.</summary>
        Public Property IsFirstInGroup As Boolean
        Public Property Width As Integer
    End Class

    ''' <summary>
    ''' A tool. The manager's Tools hold the root tools; toolbars and menus hold instances with the same key, which
    ''' share the root's SharedProps (and, for menus and lists, its tools and items).
    ''' </summary>
    Public MustInherit Class ToolBase
        Private _manager As UltraToolbarsManager
        ''' <summary>The menu items and buttons that show this (root) tool.</summary>
        Friend ReadOnly Items As New List(Of ToolStripItem)

        Protected Sub New(key As String)
            Me.Key = key
            SharedPropsInternal = New SharedProps(Me)
        End Sub

        Public ReadOnly Property Key As String
        ''' <summary>This tool's own shared properties (the designer sets them on root tools).</summary>
        Public ReadOnly Property SharedPropsInternal As SharedProps
        Public ReadOnly Property InstanceProps As New InstanceProps

        ''' <summary>The shared properties of the root tool with this key.</summary>
        Public ReadOnly Property SharedProps As SharedProps
            Get
                Return Root.SharedPropsInternal
            End Get
        End Property

        Public ReadOnly Property CaptionResolved As String
            Get
                Return SharedProps.Caption
            End Get
        End Property

        Friend Overridable Property Manager As UltraToolbarsManager
            Get
                Return _manager
            End Get
            Set(value As UltraToolbarsManager)
                _manager = value
            End Set
        End Property

        ''' <summary>The manager's root tool with this key (this tool when it is the root or has no manager).</summary>
        Friend ReadOnly Property Root As ToolBase
            Get
                If _manager Is Nothing OrElse Not _manager.Tools.Exists(Key) Then Return Me
                Return _manager.Tools(Key)
            End Get
        End Property

        ''' <summary>Shows the shared properties on every item of this tool.</summary>
        Friend Sub RefreshItems()
            For Each item In Items
                UltraToolbarsManager.ShowProps(item, Me)
            Next
        End Sub

        ''' <summary>The WinForms item for this instance, in a menu or on a tool strip.</summary>
        Friend Overridable Function MakeItem(inMenu As Boolean) As ToolStripItem
            Dim item As ToolStripItem = If(inMenu, New ToolStripMenuItem, New ToolStripButton)
            AddHandler item.Click, Sub() _manager.OnToolClick(Me, Nothing)
            Return item
        End Function
    End Class

    Public Class ButtonTool
        Inherits ToolBase

        Public Sub New(key As String)
            MyBase.New(key)
        End Sub
    End Class

    Public Class LabelTool
        Inherits ToolBase

        Public Sub New(key As String)
            MyBase.New(key)
        End Sub

        Friend Overrides Function MakeItem(inMenu As Boolean) As ToolStripItem
            Return New ToolStripLabel
        End Function
    End Class

    ''' <summary>A button that is checked or not; a click toggles it before ToolClick.</summary>
    Public Class StateButtonTool
        Inherits ToolBase
        Private _checked As Boolean

        Public Sub New(key As String)
            MyBase.New(key)
        End Sub

        Public Sub New(key As String, optionSetKey As String)
            MyBase.New(key)
        End Sub

        Public Property MenuDisplayStyle As StateButtonMenuDisplayStyle

        ''' <summary>Shared by every instance (kept on the root tool).</summary>
        Public Property Checked As Boolean
            Get
                Return DirectCast(Root, StateButtonTool)._checked
            End Get
            Set(value As Boolean)
                Dim r = DirectCast(Root, StateButtonTool)
                r._checked = value
                r.RefreshItems()
            End Set
        End Property

        ''' <summary>Back to the unchecked state.</summary>
        Public Sub Reset()
            Checked = False
        End Sub

        Friend Overrides Function MakeItem(inMenu As Boolean) As ToolStripItem
            Dim item As ToolStripItem = If(inMenu, New ToolStripMenuItem, New ToolStripButton)
            AddHandler item.Click, Sub()
                                       Checked = Not Checked
                                       Manager.OnToolClick(Me, Nothing)
                                   End Sub
            Return item
        End Function
    End Class

    ''' <summary>A menu: its tools open under it.</summary>
    Public Class PopupMenuTool
        Inherits ToolBase
        Private ReadOnly _tools As New ToolsCollection

        Public Sub New(key As String)
            MyBase.New(key)
        End Sub

        ''' <summary>The tools of the menu (the root tool's).</summary>
        Public ReadOnly Property Tools As ToolsCollection
            Get
                Dim r = Root
                Return If(r Is Me, _tools, DirectCast(r, PopupMenuTool).Tools)
            End Get
        End Property

        Friend Overrides Property Manager As UltraToolbarsManager
            Get
                Return MyBase.Manager
            End Get
            Set(value As UltraToolbarsManager)
                MyBase.Manager = value
                _tools.Manager = value
            End Set
        End Property

        Friend Overrides Function MakeItem(inMenu As Boolean) As ToolStripItem
            Dim item As ToolStripDropDownItem = If(inMenu, New ToolStripMenuItem, New ToolStripDropDownButton)
            Manager.FillMenu(item.DropDownItems, Tools)
            AddHandler item.DropDownOpening, Sub() UltraToolbarsManager.RefreshLists(item.DropDownItems)
            Return item
        End Function
    End Class

    ''' <summary>A list of items shown in place in a menu; a click on one raises ToolClick with that ListToolItem.</summary>
    Public Class ListTool
        Inherits ToolBase

        Public Sub New(key As String)
            MyBase.New(key)
        End Sub

        ''' <summary>This tool's own items (the designer fills the root tool's).</summary>
        Public ReadOnly Property ListToolItemsInternal As New ListToolItemsCollection

        ''' <summary>The items of the root tool with this key.</summary>
        Public ReadOnly Property ListToolItems As ListToolItemsCollection
            Get
                Return DirectCast(Root, ListTool).ListToolItemsInternal
            End Get
        End Property

        Public Property DisplayCheckmark As Boolean
        ''' <summary>How many items show in the menu itself (0: all); the others go under MoreItemsText.</summary>
        Public Property MaxItemsToDisplay As Integer
        Public Property MoreItemsText As String

        ''' <summary>A hidden marker; the menu puts the current items after it each time it opens.</summary>
        Friend Overrides Function MakeItem(inMenu As Boolean) As ToolStripItem
            Return New ToolStripSeparator With {.Tag = Me}
        End Function
    End Class

    ''' <summary>Shows a control of the form (named ControlName) on a toolbar.</summary>
    Public Class ControlContainerTool
        Inherits ToolBase

        Public Sub New(key As String)
            MyBase.New(key)
        End Sub

        Public Property ControlName As String

        Friend Overrides Function MakeItem(inMenu As Boolean) As ToolStripItem
            Dim found = If(Manager.DockWithinContainer Is Nothing OrElse String.IsNullOrEmpty(ControlName), Nothing, Manager.DockWithinContainer.Controls.Find(ControlName, True).FirstOrDefault())
            If found Is Nothing OrElse TypeOf found.Parent Is ToolStrip Then Return MyBase.MakeItem(inMenu)
            found.Visible = True
            Return New ToolStripControlHost(found)
        End Function
    End Class

    Public Class ComboBoxTool
        Inherits ToolBase

        Public Sub New(key As String)
            MyBase.New(key)
        End Sub

        Public Property ValueList As ValueList

        Friend Overrides Function MakeItem(inMenu As Boolean) As ToolStripItem
            Return New ToolStripComboBox
        End Function
    End Class

    ''' <summary>Tools in order, found by key or index.</summary>
    Public Class ToolsCollection
        Implements IEnumerable

        Private ReadOnly _list As New List(Of ToolBase)
        Private _manager As UltraToolbarsManager

        ''' <summary>The manager of the tools (given to each one, and to the tools of their menus).</summary>
        Friend Property Manager As UltraToolbarsManager
            Get
                Return _manager
            End Get
            Set(value As UltraToolbarsManager)
                _manager = value
                For Each t In _list
                    t.Manager = value
                Next
            End Set
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As ToolBase
            Get
                Return _list(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(key As String) As ToolBase
            Get
                Dim t = _list.FirstOrDefault(Function(x) x.Key = key)
                If t Is Nothing Then Throw New KeyNotFoundException("No tool with the key " & key)
                Return t
            End Get
        End Property

        Public Function Exists(key As String) As Boolean
            Return _list.Any(Function(x) x.Key = key)
        End Function

        Public Sub AddRange(tools As ToolBase())
            For Each t In tools
                _list.Add(t)
                If _manager IsNot Nothing Then t.Manager = _manager
            Next
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.ToArray().GetEnumerator()
        End Function
    End Class

    ''' <summary>An entry of a ListTool: Key, Text and a free Value.</summary>
    Public Class ListToolItem
        Friend Owner As ListToolItemsCollection

        Public Sub New()
        End Sub

        Public Sub New(key As String)
            Me.Key = key
        End Sub

        Public Property Key As String
        Public Property Text As String
        Public Property Value As Object

        Public ReadOnly Property Index As Integer
            Get
                Return If(Owner Is Nothing, -1, Owner.IndexOf(Me))
            End Get
        End Property
    End Class

    Public Class ListToolItemsCollection
        Implements IEnumerable

        Private ReadOnly _list As New List(Of ListToolItem)

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As ListToolItem
            Get
                Return _list(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(key As String) As ListToolItem
            Get
                Dim i = _list.FirstOrDefault(Function(x) x.Key = key)
                If i Is Nothing Then Throw New KeyNotFoundException("No list item with the key " & key)
                Return i
            End Get
        End Property

        Friend Function IndexOf(item As ListToolItem) As Integer
            Return _list.IndexOf(item)
        End Function

        Public Function Exists(key As String) As Boolean
            Return _list.Any(Function(x) x.Key = key)
        End Function

        Public Function Add(key As String, text As String) As ListToolItem
            Return Add(New ListToolItem(key) With {.Text = text})
        End Function

        Public Function Add(item As ListToolItem) As ListToolItem
            _list.Add(item)
            item.Owner = Me
            Return item
        End Function

        Public Sub RemoveAt(index As Integer)
            _list(index).Owner = Nothing
            _list.RemoveAt(index)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.ToArray().GetEnumerator()
        End Function
    End Class

    Public Class ToolbarSettings
        Public Property AllowCustomize As DefaultableBoolean
        Public Property AllowDockBottom As DefaultableBoolean
        Public Property AllowDockLeft As DefaultableBoolean
        Public Property AllowDockRight As DefaultableBoolean
        Public Property AllowFloating As DefaultableBoolean
        Public Property AllowHiding As DefaultableBoolean
        Public Property GrabHandleStyle As GrabHandleStyle
        Public Property Appearance As AppearanceBase
    End Class

    ''' <summary>A toolbar: shown as a ToolStrip, or as the form's MenuStrip when IsMainMenuBar.</summary>
    Public Class UltraToolbar
        Private _visible As Boolean = True
        ''' <summary>The strip that shows the toolbar, once built.</summary>
        Friend Strip As ToolStrip
        Friend Manager As UltraToolbarsManager

        Public Sub New(key As String)
            Me.Key = key
        End Sub

        Public ReadOnly Property Key As String
        Public Property Text As String
        Public Property IsMainMenuBar As Boolean
        Public ReadOnly Property Tools As New ToolsCollection
        Public ReadOnly Property NonInheritedTools As ToolsCollection
            Get
                Return Tools
            End Get
        End Property
        Public ReadOnly Property Settings As New ToolbarSettings
        Public Property DockedColumn As Integer
        Public Property DockedRow As Integer
        Public Property FloatingSize As Size
        Public Property FloatingLocation As Point

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If Manager IsNot Nothing Then Manager.ShowStrips()
            End Set
        End Property
    End Class

    Public Class UltraToolbarsCollection
        Implements IEnumerable

        Private ReadOnly _manager As UltraToolbarsManager
        Private ReadOnly _list As New List(Of UltraToolbar)

        Friend Sub New(manager As UltraToolbarsManager)
            _manager = manager
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As UltraToolbar
            Get
                Return _list(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(key As String) As UltraToolbar
            Get
                Dim t = _list.FirstOrDefault(Function(x) x.Key = key)
                If t Is Nothing Then Throw New KeyNotFoundException("No toolbar with the key " & key)
                Return t
            End Get
        End Property

        Public Sub AddRange(toolbars As UltraToolbar())
            For Each t In toolbars
                _list.Add(t)
                t.Manager = _manager
                t.Tools.Manager = _manager
            Next
        End Sub

        ''' <summary>Takes the toolbar (and its strip) away.</summary>
        Public Sub Remove(toolbar As UltraToolbar)
            _list.Remove(toolbar)
            If toolbar.Strip IsNot Nothing Then
                toolbar.Strip.Dispose()
                toolbar.Strip = Nothing
            End If
            _manager.ShowStrips()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.ToArray().GetEnumerator()
        End Function
    End Class

    ''' <summary>The arguments of ToolClick: the tool clicked, and the item when it is a ListTool's.</summary>
    Public Class ToolClickEventArgs
        Inherits EventArgs

        Public Sub New(tool As ToolBase, listToolItem As ListToolItem)
            Me.Tool = tool
            Me.ListToolItem = listToolItem
        End Sub

        Public ReadOnly Property Tool As ToolBase
        Public ReadOnly Property ListToolItem As ListToolItem
    End Class

    ''' <summary>A side of the form that holds the manager's strips (the top one holds them all).</summary>
    <DesignerCategory("Code")>
    Public Class UltraToolbarsDockArea
        Inherits Panel
        Private _position As DockedPosition
        Private _manager As UltraToolbarsManager

        Public Property DockedPosition As DockedPosition
            Get
                Return _position
            End Get
            Set(value As DockedPosition)
                _position = value
                Dock = {DockStyle.Top, DockStyle.Bottom, DockStyle.Left, DockStyle.Right}(value)
            End Set
        End Property

        Public Property ToolbarsManager As UltraToolbarsManager
            Get
                Return _manager
            End Get
            Set(value As UltraToolbarsManager)
                _manager = value
                If value IsNot Nothing AndAlso Not value.DockAreas.Contains(Me) Then value.DockAreas.Add(Me)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The manager: on EndInit it puts its toolbars on the form (DockWithinContainer) as a MenuStrip and ToolStrips in
    ''' the top dock area, and its context menus on their controls. Tool clicks raise ToolClick.
    ''' </summary>
    <DesignerCategory("Code")>
    Public Class UltraToolbarsManager
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly _popups As New Dictionary(Of String, ContextMenuStrip)
        Private ReadOnly _contextMenus As New Dictionary(Of Object, String)
        Private _visible As Boolean = True
        Private _built As Boolean

        Public Event ToolClick As EventHandler(Of ToolClickEventArgs)

        Public Sub New()
            Tools.Manager = Me
            Toolbars = New UltraToolbarsCollection(Me)
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        ''' <summary>The root tools.</summary>
        Public ReadOnly Property Tools As New ToolsCollection
        Public ReadOnly Property Toolbars As UltraToolbarsCollection
        Public ReadOnly Property ToolbarSettings As New ToolbarSettings
        Friend ReadOnly Property DockAreas As New List(Of UltraToolbarsDockArea)
        Public Property DockWithinContainer As Control
        Public Property DockWithinContainerBaseType As Type
        Public Property ImageListSmall As ImageList
        Public Property ImageListLarge As ImageList
        Public Property UseLargeImagesOnToolbar As Boolean
        Public Property ImageSizeLarge As Size
        Public Property Appearance As AppearanceBase
        Public Property DesignerFlags As Integer
        Public Property ShowFullMenusDelay As Integer

        ''' <summary>Shows or hides all the toolbars.</summary>
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                ShowStrips()
            End Set
        End Property

        ''' <summary>Gives a control (or a NotifyIcon) the popup menu tool with this key as its context menu.</summary>
        Public Sub SetContextMenuUltra(component As Object, key As String)
            _contextMenus(component) = key
            If _built Then component.ContextMenuStrip = PopupStrip(key)
        End Sub

        ''' <summary>The key of the popup menu tool given to a control, or Nothing.</summary>
        Public Function GetContextMenuUltra(component As Object) As String
            Return If(_contextMenus.ContainsKey(component), _contextMenus(component), Nothing)
        End Function

        ''' <summary>Opens the popup menu tool with this key at the mouse.</summary>
        Public Sub ShowPopup(key As String)
            PopupStrip(key).Show(Cursor.Position)
        End Sub

        Friend Sub OnToolClick(tool As ToolBase, item As ListToolItem)
            RaiseEvent ToolClick(Me, New ToolClickEventArgs(tool, item))
        End Sub

        ''' <summary>The context menu of a root popup menu tool, made once.</summary>
        Private Function PopupStrip(key As String) As ContextMenuStrip
            If Not _popups.ContainsKey(key) Then
                Dim strip As New ContextMenuStrip
                FillMenu(strip.Items, DirectCast(Tools(key), PopupMenuTool).Tools)
                AddHandler strip.Opening, Sub() RefreshLists(strip.Items)
                _popups(key) = strip
            End If
            Return _popups(key)
        End Function

        ''' <summary>Adds the items of some tools to a menu, with a separator before each first-in-group tool.</summary>
        Friend Sub FillMenu(items As ToolStripItemCollection, tools As ToolsCollection)
            For Each tool As ToolBase In tools
                If tool.InstanceProps.IsFirstInGroup AndAlso items.Count > 0 Then items.Add(New ToolStripSeparator)
                items.Add(MakeItem(tool, True))
            Next
        End Sub

        ''' <summary>The item of a tool instance, registered with its root tool so that it shows its shared properties.</summary>
        Private Function MakeItem(tool As ToolBase, inMenu As Boolean) As ToolStripItem
            tool.Manager = Me
            Dim item = tool.MakeItem(inMenu)
            item.Tag = If(item.Tag, tool)
            If TypeOf tool Is ListTool Then
                item.Visible = False
                Return item
            End If
            Dim root = tool.Root
            root.Items.Add(item)
            Dim look = If(Not inMenu AndAlso UseLargeImagesOnToolbar, root.SharedProps.AppearancesLarge.Appearance, Nothing)
            look = If(look, If(root.SharedProps.AppearancesSmall.Appearance, root.SharedProps.AppearancesLarge.Appearance))
            If look IsNot Nothing AndAlso Not TypeOf item Is ToolStripControlHost Then
                Dim list = If(Not inMenu AndAlso UseLargeImagesOnToolbar AndAlso ImageListLarge IsNot Nothing, ImageListLarge, If(ImageListSmall, ImageListLarge))
                item.Image = If(TypeOf look.Image Is String AndAlso list IsNot Nothing, list.Images(CStr(look.Image)), look.GetImage(list))
                If Not inMenu AndAlso item.Image IsNot Nothing Then item.DisplayStyle = ToolStripItemDisplayStyle.Image
            End If
            If TypeOf item Is ToolStripMenuItem AndAlso root.SharedProps.Shortcut <> Shortcut.None Then DirectCast(item, ToolStripMenuItem).ShortcutKeys = CType(root.SharedProps.Shortcut, Keys)
            ShowProps(item, root)
            Return item
        End Function

        ''' <summary>Shows a tool's caption (as text, or as tooltip beside an image), enabled, visible and checked states.</summary>
        Friend Shared Sub ShowProps(item As ToolStripItem, tool As ToolBase)
            Dim props = tool.SharedProps
            If TypeOf item IsNot ToolStripControlHost Then item.Text = props.Caption
            item.ToolTipText = props.Caption.Replace("&", "")
            item.Enabled = props.Enabled
            item.Visible = props.Visible
            Dim state = TryCast(tool, StateButtonTool)
            If state Is Nothing Then Return
            If TypeOf item Is ToolStripMenuItem Then DirectCast(item, ToolStripMenuItem).Checked = state.Checked
            If TypeOf item Is ToolStripButton Then DirectCast(item, ToolStripButton).Checked = state.Checked
        End Sub

        ''' <summary>
        ''' Puts the current items of each ListTool of a menu after its marker: the first MaxItemsToDisplay ones (all
        ''' when 0), the others under a MoreItemsText submenu.
        ''' </summary>
        Friend Shared Sub RefreshLists(items As ToolStripItemCollection)
            For Each old In items.OfType(Of ToolStripMenuItem)().Where(Function(i) TypeOf i.Tag Is ListToolItem OrElse TypeOf i.Tag Is ListToolItemsCollection).ToList()
                items.Remove(old)
            Next
            For Each marker In items.OfType(Of ToolStripSeparator)().Where(Function(i) TypeOf i.Tag Is ListTool).ToList()
                Dim tool = DirectCast(marker.Tag, ListTool)
                Dim root = DirectCast(tool.Root, ListTool)
                Dim at = items.IndexOf(marker)
                Dim more As ToolStripMenuItem = Nothing
                For Each entry As ListToolItem In tool.ListToolItems
                    Dim e = entry
                    Dim item As New ToolStripMenuItem(e.Text) With {.Tag = e}
                    AddHandler item.Click, Sub() tool.Manager.OnToolClick(tool, e)
                    If root.MaxItemsToDisplay > 0 AndAlso e.Index >= root.MaxItemsToDisplay Then
                        If more Is Nothing Then
                            more = New ToolStripMenuItem(If(root.MoreItemsText, "...")) With {.Tag = tool.ListToolItems}
                            at += 1
                            items.Insert(at, more)
                        End If
                        more.DropDownItems.Add(item)
                    Else
                        at += 1
                        items.Insert(at, item)
                    End If
                Next
            Next
        End Sub

        ''' <summary>Builds the strips of the toolbars into the top dock area (made if the form has none).</summary>
        Private Sub Build()
            If _built OrElse DockWithinContainer Is Nothing Then Return
            _built = True
            Dim area = DockAreas.FirstOrDefault(Function(a) a.DockedPosition = DockedPosition.Top)
            If area Is Nothing Then
                area = New UltraToolbarsDockArea With {.DockedPosition = DockedPosition.Top, .ToolbarsManager = Me}
                DockWithinContainer.Controls.Add(area)
            End If
            For Each bar In Toolbars.Cast(Of UltraToolbar)().OrderBy(Function(b) b.DockedRow).ThenBy(Function(b) b.DockedColumn)
                bar.Strip = If(bar.IsMainMenuBar, New MenuStrip, New ToolStrip)
                bar.Strip.Dock = DockStyle.Top
                If bar.Settings.Appearance IsNot Nothing AndAlso Not bar.Settings.Appearance.BackColor.IsEmpty Then bar.Strip.BackColor = bar.Settings.Appearance.BackColor
                For Each tool As ToolBase In bar.Tools
                    If tool.InstanceProps.IsFirstInGroup AndAlso bar.Strip.Items.Count > 0 Then bar.Strip.Items.Add(New ToolStripSeparator)
                    bar.Strip.Items.Add(MakeItem(tool, bar.IsMainMenuBar))
                Next
                Try
                    area.Controls.Add(bar.Strip)
                Catch ex As NullReferenceException
                    ' Mono makes the overflow drop-down at the strip's first layout, and now and then it throws while
                    ' its window is made (it is laid out before its constructor has ended): the layout is done again.
                    area.PerformLayout()
                End Try
                bar.Strip.BringToFront()
                AddHandler bar.Strip.SizeChanged, Sub() ShowStrips()
                If bar.IsMainMenuBar AndAlso TypeOf DockWithinContainer Is Form Then DirectCast(DockWithinContainer, Form).MainMenuStrip = DirectCast(bar.Strip, MenuStrip)
            Next
            For Each pair In _contextMenus.ToList()
                SetContextMenuUltra(pair.Key, pair.Value)
            Next
            ShowStrips()
        End Sub

        ''' <summary>Shows the strips of the visible toolbars and fits the dock areas to them.</summary>
        Friend Sub ShowStrips()
            For Each bar As UltraToolbar In Toolbars
                If bar.Strip IsNot Nothing Then bar.Strip.Visible = _visible AndAlso bar.Visible
            Next
            For Each area In DockAreas
                Dim visible = Toolbars.Cast(Of UltraToolbar)().Where(Function(b) b.Strip IsNot Nothing AndAlso b.Strip.Parent Is area AndAlso b.Visible AndAlso _visible)
                If area.Dock = DockStyle.Top OrElse area.Dock = DockStyle.Bottom Then area.Height = visible.Sum(Function(b) b.Strip.Height)
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Build()
        End Sub
    End Class

End Namespace
