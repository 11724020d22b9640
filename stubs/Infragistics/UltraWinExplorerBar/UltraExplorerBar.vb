' Stand-in for the outside control library's Infragistics.Win.UltraWinExplorerBar namespace (not to be had here): a
' bar of groups of clickable items, drawn on a WinForms control, with items moved by dragging, written from the
' project's callers.
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinExplorerBar

    Public Enum ItemDragStyle
        [Default]
        None
        All
    End Enum

    ''' <summary>What a drop does: None refuses it.</summary>
    Public Enum ItemDragAction
        None
        Move
    End Enum

    Public Enum ItemHotTrackStyle
        [Default]
        HighlightText
        UnderlineOnHotColors
    End Enum

    Public Enum GroupStyle
        [Default]
        LargeImagesWithText
        Office2003
    End Enum

    Public Enum UltraExplorerBarViewStyle
        [Default]
        OutlookExplorer
        VisualStudio2005
    End Enum

    ''' <summary>Listbar shows only the selected group's items; the other styles show every group.</summary>
    Public Enum UltraExplorerBarStyle
        [Default]
        Listbar
        Outlook2003
    End Enum

    Public Class ExplorerBarAppearances
        Public Property Appearance As AppearanceBase
        Public Property HotTrackAppearance As AppearanceBase
        Public Property HeaderAppearance As AppearanceBase
        Public Property ActiveHeaderAppearance As AppearanceBase
    End Class

    Public Class ItemSettings
        Public ReadOnly Property AppearancesSmall As New ExplorerBarAppearances
        Public Property AllowDragCopy As ItemDragStyle
        ''' <summary>None keeps the items in place; any other value lets the user drag them to a new place.</summary>
        Public Property AllowDragMove As ItemDragStyle
        Public Property AllowEdit As DefaultableBoolean
        Public Property HotTrackBorderStyle As UIElementBorderStyle
        Public Property HotTracking As DefaultableBoolean
        Public Property HotTrackStyle As ItemHotTrackStyle
        Public Property UseDefaultImage As DefaultableBoolean
    End Class

    Public Class GroupSettings
        Public ReadOnly Property AppearancesSmall As New ExplorerBarAppearances
        ''' <summary>False hides the group headers.</summary>
        Public Property HeaderVisible As DefaultableBoolean
        Public Property Style As GroupStyle
    End Class

    Public Class UltraExplorerBarItem
        Private _text As String
        Friend Owner As UltraExplorerBarItemsCollection

        Public Sub New()
        End Sub

        Public Sub New(key As String)
            Me.Key = key
        End Sub

        Public Property Key As String
        Public Property Tag As Object

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                If Owner IsNot Nothing Then Owner.Changed()
            End Set
        End Property

        Public ReadOnly Property Group As UltraExplorerBarGroup
            Get
                Return If(Owner Is Nothing, Nothing, Owner.Group)
            End Get
        End Property

        Public ReadOnly Property Index As Integer
            Get
                Return If(Owner Is Nothing, -1, Owner.IndexOf(Me))
            End Get
        End Property
    End Class

    Public Class UltraExplorerBarGroup
        Private _text As String
        Friend Bar As UltraExplorerBar

        Public Sub New()
            Items = New UltraExplorerBarItemsCollection(Me)
        End Sub

        Public Sub New(key As String)
            Me.New()
            Me.Key = key
        End Sub

        Public Property Key As String
        Public ReadOnly Property Items As UltraExplorerBarItemsCollection
        Public ReadOnly Property Settings As New GroupSettings

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                If Bar IsNot Nothing Then Bar.Invalidate()
            End Set
        End Property
    End Class

    ''' <summary>Finds an entry by key (a String) or by index (any other number type that fits an Integer).</summary>
    Friend Module KeyedList
        Friend Function Find(Of T)(list As List(Of T), keyOf As Func(Of T, String), keyOrIndex As Object) As T
            If TypeOf keyOrIndex Is Integer OrElse TypeOf keyOrIndex Is Short OrElse TypeOf keyOrIndex Is Byte Then Return list(CInt(keyOrIndex))
            Dim key = CStr(keyOrIndex)
            Dim found = list.FirstOrDefault(Function(x) keyOf(x) = key)
            If found Is Nothing Then Throw New KeyNotFoundException("No entry with the key " & key)
            Return found
        End Function
    End Module

    Public Class UltraExplorerBarItemsCollection
        Implements IEnumerable

        Private ReadOnly _list As New List(Of UltraExplorerBarItem)
        Friend ReadOnly Group As UltraExplorerBarGroup

        Friend Sub New(group As UltraExplorerBarGroup)
            Me.Group = group
        End Sub

        Friend Sub Changed()
            If Group.Bar IsNot Nothing Then Group.Bar.Invalidate()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        ''' <summary>An item by index (Integer) or key (String).</summary>
        Default Public ReadOnly Property Item(keyOrIndex As Object) As UltraExplorerBarItem
            Get
                Return KeyedList.Find(_list, Function(i) i.Key, keyOrIndex)
            End Get
        End Property

        Friend Function IndexOf(item As UltraExplorerBarItem) As Integer
            Return _list.IndexOf(item)
        End Function

        Public Function Exists(key As String) As Boolean
            Return _list.Any(Function(i) i.Key = key)
        End Function

        Public Function Add(key As String) As UltraExplorerBarItem
            Return Add(New UltraExplorerBarItem(key))
        End Function

        Public Function Add(key As String, text As String) As UltraExplorerBarItem
            Return Add(New UltraExplorerBarItem(key) With {.Text = text})
        End Function

        Public Function Add(item As UltraExplorerBarItem) As UltraExplorerBarItem
            Insert(_list.Count, item)
            Return item
        End Function

        ''' <summary>Puts an item at an index (taking it out of its former collection first).</summary>
        Friend Sub Insert(index As Integer, item As UltraExplorerBarItem)
            If item.Owner IsNot Nothing Then item.Owner.Remove(item)
            _list.Insert(Math.Min(index, _list.Count), item)
            item.Owner = Me
            Changed()
        End Sub

        Public Sub AddRange(items As UltraExplorerBarItem())
            For Each i In items
                Add(i)
            Next
        End Sub

        Public Sub Remove(item As UltraExplorerBarItem)
            If _list.Remove(item) Then item.Owner = Nothing
            Changed()
        End Sub

        Public Sub Clear()
            For Each i In _list
                i.Owner = Nothing
            Next
            _list.Clear()
            Changed()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.ToArray().GetEnumerator()
        End Function
    End Class

    Public Class UltraExplorerBarGroupsCollection
        Implements IEnumerable

        Private ReadOnly _list As New List(Of UltraExplorerBarGroup)
        Private ReadOnly _bar As UltraExplorerBar

        Friend Sub New(bar As UltraExplorerBar)
            _bar = bar
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        ''' <summary>A group by index (Integer) or key (String).</summary>
        Default Public ReadOnly Property Item(keyOrIndex As Object) As UltraExplorerBarGroup
            Get
                Return KeyedList.Find(_list, Function(g) g.Key, keyOrIndex)
            End Get
        End Property

        Public Function Exists(key As String) As Boolean
            Return _list.Any(Function(g) g.Key = key)
        End Function

        Public Function Add(key As String) As UltraExplorerBarGroup
            Return Add(New UltraExplorerBarGroup(key))
        End Function

        Public Function Add(group As UltraExplorerBarGroup) As UltraExplorerBarGroup
            _list.Add(group)
            group.Bar = _bar
            _bar.Invalidate()
            Return group
        End Function

        Public Sub AddRange(groups As UltraExplorerBarGroup())
            For Each g In groups
                Add(g)
            Next
        End Sub

        Public Sub Remove(group As UltraExplorerBarGroup)
            If _list.Remove(group) Then group.Bar = Nothing
            If _bar.SelectedGroup Is group Then _bar.SelectedGroup = Nothing
            _bar.Invalidate()
        End Sub

        Public Sub RemoveAt(index As Integer)
            Remove(_list(index))
        End Sub

        Public Sub Clear()
            For Each g In _list.ToArray()
                Remove(g)
            Next
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.ToArray().GetEnumerator()
        End Function
    End Class

    Public Class ItemEventArgs
        Inherits EventArgs

        Public Sub New(item As UltraExplorerBarItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As UltraExplorerBarItem
    End Class

    ''' <summary>The arguments of ItemDragOver: DragAction says what a drop there would do (None refuses it).</summary>
    Public Class ItemDragOverEventArgs
        Inherits ItemEventArgs

        Public Sub New(item As UltraExplorerBarItem, dragAction As ItemDragAction)
            MyBase.New(item)
            Me.DragAction = dragAction
        End Sub

        Public Property DragAction As ItemDragAction
    End Class

    ''' <summary>The arguments of ItemDropped: the item, already at its new place.</summary>
    Public Class ItemDroppedEventArgs
        Inherits ItemEventArgs

        Public Sub New(item As UltraExplorerBarItem)
            MyBase.New(item)
        End Sub
    End Class

    ''' <summary>
    ''' The bar: draws its groups (headers unless hidden) and their items as rows; a click on an item raises ItemClick,
    ''' and when AllowDragMove allows it an item dragged to another row moves there (ItemDragOver, then ItemDropped).
    ''' </summary>
    <DesignerCategory("Code")>
    Public Class UltraExplorerBar
        Inherits ScrollableControl
        Implements ISupportInitialize

        Private Const RowHeight As Integer = 20
        Private _selectedGroup As UltraExplorerBarGroup
        Private _pressed As UltraExplorerBarItem
        Private _pressPoint As Point
        Private _headerFont As Font

        Public Event ItemClick As EventHandler(Of ItemEventArgs)
        Public Event ItemDragOver As EventHandler(Of ItemDragOverEventArgs)
        Public Event ItemDropped As EventHandler(Of ItemDroppedEventArgs)

        Public Sub New()
            Groups = New UltraExplorerBarGroupsCollection(Me)
            DoubleBuffered = True
            AutoScroll = True
            BackColor = SystemColors.Window
        End Sub

        Public ReadOnly Property Groups As UltraExplorerBarGroupsCollection
        Public ReadOnly Property ItemSettings As New ItemSettings
        Public ReadOnly Property GroupSettings As New GroupSettings
        ''' <summary>
        ''' The stub only stores this list and never draws an item image, while the real control
        ''' shows item images from it.
        ''' </summary>
        Public Property ImageListSmall As ImageList
        ''' <summary>
        ''' The stub stores this flag and ignores it; the real control uses it to animate groups as
        ''' they expand and collapse.
        ''' </summary>
        Public Property AnimationEnabled As Boolean
        ''' <summary>
        ''' The stub's drawing reads only whether this is Listbar, so every other style draws the
        ''' same plain rows, while the real control draws each style its own way.
        ''' </summary>
        Public Property Style As UltraExplorerBarStyle
        ''' <summary>
        ''' The stub stores this value and never reads it, so every view style draws alike; the real
        ''' control changes its whole look with the view style.
        ''' </summary>
        Public Property ViewStyle As UltraExplorerBarViewStyle
        ''' <summary>
        ''' The stub stores this appearance and never reads it; drawing uses only the control's own
        ''' Font, ForeColor and system colors.
        ''' </summary>
        Public Property Appearance As AppearanceBase
        ''' <summary>
        ''' The stub stores this border style and draws no border from it.
        ''' </summary>
        Public Property BorderStyle As UIElementBorderStyle

        ''' <summary>The group shown by the Listbar style (the first one when none is set).</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property SelectedGroup As UltraExplorerBarGroup
            Get
                Return If(_selectedGroup, If(Groups.Count > 0, Groups(0), Nothing))
            End Get
            Set(value As UltraExplorerBarGroup)
                _selectedGroup = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The item with this key in any group, or Nothing.</summary>
        Public Function GetItemByKey(key As String) As UltraExplorerBarItem
            For Each g As UltraExplorerBarGroup In Groups
                If g.Items.Exists(key) Then Return g.Items(key)
            Next
            Return Nothing
        End Function

        ''' <summary>The rows as drawn: a group header (item Nothing) or an item, with their bounds in client coordinates.</summary>
        Private Function Rows() As List(Of Tuple(Of Rectangle, UltraExplorerBarGroup, UltraExplorerBarItem))
            Dim list As New List(Of Tuple(Of Rectangle, UltraExplorerBarGroup, UltraExplorerBarItem))
            Dim y = AutoScrollPosition.Y
            ' In this stub every shown group always lists all its items. The real control lets a
            ' group collapse and hide its items.
            Dim shown = If(Style = UltraExplorerBarStyle.Listbar, If(SelectedGroup Is Nothing, {}, {SelectedGroup}), Groups.Cast(Of UltraExplorerBarGroup)().ToArray())
            For Each g In shown
                If GroupSettings.HeaderVisible <> DefaultableBoolean.False AndAlso g.Settings.HeaderVisible <> DefaultableBoolean.False Then
                    list.Add(Tuple.Create(New Rectangle(0, y, ClientSize.Width, RowHeight), g, CType(Nothing, UltraExplorerBarItem)))
                    y += RowHeight
                End If
                For Each i As UltraExplorerBarItem In g.Items
                    list.Add(Tuple.Create(New Rectangle(0, y, ClientSize.Width, RowHeight), g, i))
                    y += RowHeight
                Next
            Next
            Return list
        End Function

        Private Function RowAt(point As Point) As Tuple(Of Rectangle, UltraExplorerBarGroup, UltraExplorerBarItem)
            Return Rows().FirstOrDefault(Function(r) r.Item1.Contains(point))
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim rows = Me.Rows()
            AutoScrollMinSize = New Size(0, rows.Count * RowHeight)
            ' The stub draws headers in a bold copy of the control font and ignores the header
            ' appearances in GroupSettings and in each group's Settings.
            If _headerFont Is Nothing OrElse _headerFont.Size <> Font.Size Then _headerFont = New Font(Font, FontStyle.Bold)
            For Each r In rows
                If r.Item3 Is Nothing Then
                    e.Graphics.FillRectangle(SystemBrushes.Control, r.Item1)
                    TextRenderer.DrawText(e.Graphics, r.Item2.Text, _headerFont, r.Item1, SystemColors.ControlText, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                Else
                    ' Items are drawn as plain text indented by 6 pixels. The item appearances and
                    ' UseDefaultImage in ItemSettings are never read here.
                    TextRenderer.DrawText(e.Graphics, r.Item3.Text, Font, New Rectangle(r.Item1.X + 6, r.Item1.Y, r.Item1.Width - 6, r.Item1.Height), ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                End If
            Next
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Dim row = RowAt(e.Location)
            _pressed = If(row Is Nothing, Nothing, row.Item3)
            _pressPoint = e.Location
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            ' Of all the item settings, the stub reads only AllowDragMove. HotTracking,
            ' HotTrackStyle and AllowEdit are stored but never used, so items get no hot-tracking
            ' and no in-place text editing, both of which the real control gives.
            If _pressed Is Nothing OrElse e.Button <> MouseButtons.Left OrElse ItemSettings.AllowDragMove = ItemDragStyle.None Then Return
            If Math.Abs(e.X - _pressPoint.X) < SystemInformation.DragSize.Width AndAlso Math.Abs(e.Y - _pressPoint.Y) < SystemInformation.DragSize.Height Then Return
            Dim dragged = _pressed
            _pressed = Nothing
            DoDragDrop(dragged, DragDropEffects.Move)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Dim row = RowAt(e.Location)
            If _pressed IsNot Nothing AndAlso row IsNot Nothing AndAlso row.Item3 Is _pressed AndAlso e.Button = MouseButtons.Left Then
                RaiseEvent ItemClick(Me, New ItemEventArgs(_pressed))
            End If
            _pressed = Nothing
        End Sub

        ''' <summary>The item being dragged from this bar, or Nothing.</summary>
        Private Function DraggedItem(data As IDataObject) As UltraExplorerBarItem
            Dim item = TryCast(data.GetData(GetType(UltraExplorerBarItem)), UltraExplorerBarItem)
            Return If(item IsNot Nothing AndAlso item.Group IsNot Nothing AndAlso item.Group.Bar Is Me, item, Nothing)
        End Function

        Protected Overrides Sub OnDragOver(e As DragEventArgs)
            MyBase.OnDragOver(e)
            Dim item = DraggedItem(e.Data)
            If item Is Nothing Then Return
            Dim args As New ItemDragOverEventArgs(item, ItemDragAction.Move)
            RaiseEvent ItemDragOver(Me, args)
            e.Effect = If(args.DragAction = ItemDragAction.None, DragDropEffects.None, DragDropEffects.Move)
        End Sub

        ''' <summary>Moves the dragged item to the row under the mouse (or last in that group), then raises ItemDropped.</summary>
        Protected Overrides Sub OnDragDrop(e As DragEventArgs)
            MyBase.OnDragDrop(e)
            Dim item = DraggedItem(e.Data)
            Dim row = RowAt(PointToClient(New Point(e.X, e.Y)))
            If item Is Nothing OrElse row Is Nothing OrElse row.Item3 Is item Then Return
            Dim target = row.Item2.Items
            target.Insert(If(row.Item3 Is Nothing, 0, target.IndexOf(row.Item3)), item)
            RaiseEvent ItemDropped(Me, New ItemDroppedEventArgs(item))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
