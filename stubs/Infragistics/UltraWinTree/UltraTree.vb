' Stand-in for the outside control library's Infragistics.Win.UltraWinTree namespace (not to be had here): a tree
' control on a WinForms TreeView, with its own node model (keys, data keys, hidden nodes, sorting, activation,
' selection, label editing with validation, moves), written from the project's callers.
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinTree

    Public Enum SortType
        [Default]
        None
        Ascending
        Descending
    End Enum

    ''' <summary>Extended lets Ctrl+click add nodes to the selection.</summary>
    Public Enum SelectType
        [Default]
        Extended
    End Enum

    Public Enum CellClickAction
        [Default]
        EditCell
    End Enum

    Public Enum NodePosition
        Previous
        [Next]
    End Enum

    Public Enum UltraTreeAction
        EnterEditMode
    End Enum

    ''' <summary>
    ''' Settings for the tree, a level, a nodes collection or one node. Default values leave the choice to the
    ''' next setting out (node, its collection, its level, the tree).
    ''' </summary>
    Public Class Override
        Private _nodeAppearance As AppearanceBase

        ''' <summary>Raised when NodeAppearance is replaced or changes.</summary>
        Friend Event Changed As EventHandler

        ''' <summary>The look of the nodes: ForeColor, BackColor and Image (an index into the tree's ImageList) show.</summary>
        Public Property NodeAppearance As AppearanceBase
            Get
                If _nodeAppearance Is Nothing Then Me.NodeAppearance = New Appearance
                Return _nodeAppearance
            End Get
            Set(value As AppearanceBase)
                If _nodeAppearance IsNot Nothing Then RemoveHandler _nodeAppearance.Changed, AddressOf OnAppearanceChanged
                _nodeAppearance = value
                If value IsNot Nothing Then AddHandler value.Changed, AddressOf OnAppearanceChanged
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Private Sub OnAppearanceChanged(sender As Object, e As EventArgs)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        ''' <summary>The appearance if one was set or read, else Nothing.</summary>
        Friend ReadOnly Property NodeAppearanceIfSet As AppearanceBase
            Get
                Return _nodeAppearance
            End Get
        End Property

        Public Property LabelEdit As DefaultableBoolean
        Public Property Sort As SortType
        ''' <summary>
        ''' Compares two UltraTreeNodes and gives the order as is; Sort (other than None) only turns sorting on. Without
        ''' it, nodes sort by text, Descending reversing the order.
        ''' </summary>
        Public Property SortComparer As IComparer
        Private _activeNodeAppearance, _selectedNodeAppearance As AppearanceBase

        ''' <summary>Plain (made when first read): the TreeView shows the active node with its own highlight.</summary>
        Public Property ActiveNodeAppearance As AppearanceBase
            Get
                If _activeNodeAppearance Is Nothing Then _activeNodeAppearance = New Appearance
                Return _activeNodeAppearance
            End Get
            Set(value As AppearanceBase)
                _activeNodeAppearance = value
            End Set
        End Property

        ''' <summary>Plain (made when first read), as ActiveNodeAppearance.</summary>
        Public Property SelectedNodeAppearance As AppearanceBase
            Get
                If _selectedNodeAppearance Is Nothing Then _selectedNodeAppearance = New Appearance
                Return _selectedNodeAppearance
            End Get
            Set(value As AppearanceBase)
                _selectedNodeAppearance = value
            End Set
        End Property
        Public Property SelectionType As SelectType
        Public Property CellClickAction As CellClickAction
        Public Property ImageSize As Size
        Public Property NodeSpacingAfter As Integer
        Public Property NodeSpacingBefore As Integer
    End Class

    Public Class UltraTreeColumnSet
    End Class

    Public Class UltraTreeColumnSettings
        Public Property RootColumnSet As UltraTreeColumnSet
    End Class

    ''' <summary>
    ''' The tree: a TreeView that shows the visible nodes of its own model. Nodes, ActiveNode, SelectedNodes and the
    ''' events work on the model; the TreeView's own nodes only mirror it.
    ''' </summary>
    <DesignerCategory("Code")>
    Public Class UltraTree
        Inherits TreeView
        Implements ISupportInitialize

        Private _active As UltraTreeNode
        Private _override As New Override
        ''' <summary>Above zero while the stand-in itself changes the TreeView, whose events are then ignored.</summary>
        Friend Syncing As Integer
        ''' <summary>True while an edit asked for by BeginEdit or PerformAction starts.</summary>
        Private _editAsked As Boolean

        Public Event AfterActivate As EventHandler(Of NodeEventArgs)
        Public Event BeforeActivate As EventHandler(Of CancelableNodeEventArgs)
        Public Shadows Event AfterSelect As EventHandler(Of SelectEventArgs)
        Public Shadows Event BeforeExpand As EventHandler(Of CancelableNodeEventArgs)
        Public Event ValidateLabelEdit As EventHandler(Of ValidateLabelEditEventArgs)
        Public Shadows Event AfterLabelEdit As EventHandler(Of NodeEventArgs)
        ''' <summary>Raised when the user starts dragging the selected nodes.</summary>
        Public Event SelectionDragStart As EventHandler
        ''' <summary>Raised after nodes were removed from the tree.</summary>
        Public Event AfterDelete As EventHandler

        Public Sub New()
            Nodes = New TreeNodesCollection(Me, Nothing)
            SelectedNodes = New SelectedNodesCollection
            HideSelection = False
            MyBase.LabelEdit = True
        End Sub

        ''' <summary>The root nodes.</summary>
        Public Shadows ReadOnly Property Nodes As TreeNodesCollection
        Public ReadOnly Property SelectedNodes As SelectedNodesCollection
        ''' <summary>Settings per level: item 0 for the root nodes, 1 for their children...</summary>
        Public ReadOnly Property NodeLevelOverrides As New List(Of Override)
        Public ReadOnly Property ColumnSettings As New UltraTreeColumnSettings
        Private _drawFilter As IUIElementDrawFilter

        ''' <summary>
        ''' Draws over the nodes: each node's text is then drawn here, and the filter gets an element per node
        ''' (context: the UltraTreeNode, Rect: its bounds) in the BeforeDrawElement phase.
        ''' </summary>
        Public Property DrawFilter As IUIElementDrawFilter
            Get
                Return _drawFilter
            End Get
            Set(value As IUIElementDrawFilter)
                _drawFilter = value
                DrawMode = If(value Is Nothing, TreeViewDrawMode.Normal, TreeViewDrawMode.OwnerDrawText)
            End Set
        End Property
        Public Property Appearance As AppearanceBase
        Public Property ScrollBarLook As Object
        Public Property UseOsThemes As DefaultableBoolean
        Public Property UseFlatMode As DefaultableBoolean
        Public Property ImagePadding As Integer
        Public Property LeftImagesSize As Size
        Public Property RightImagesSize As Size

        ''' <summary>The settings of the whole tree.</summary>
        Public Property Override As Override
            Get
                Return _override
            End Get
            Set(value As Override)
                _override = If(value, New Override)
            End Set
        End Property

        ''' <summary>The TreeView's own nodes, which mirror the visible model nodes.</summary>
        Friend ReadOnly Property ViewNodes As TreeNodeCollection
            Get
                Return MyBase.Nodes
            End Get
        End Property

        ''' <summary>The active node; setting it raises BeforeActivate (which may cancel) and AfterActivate.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property ActiveNode As UltraTreeNode
            Get
                Return _active
            End Get
            Set(value As UltraTreeNode)
                If value Is _active Then Return
                Dim before As New CancelableNodeEventArgs(value)
                RaiseEvent BeforeActivate(Me, before)
                If before.Cancel Then Return
                _active = value
                ShowActive()
                RaiseEvent AfterActivate(Me, New NodeEventArgs(value))
            End Set
        End Property

        ''' <summary>Forgets the active node without events (it left the tree).</summary>
        Friend Sub DropActive()
            _active = Nothing
        End Sub

        ''' <summary>Makes the TreeView's selection show the active node.</summary>
        Friend Sub ShowActive()
            Dim view = If(_active Is Nothing, Nothing, _active.View)
            If MyBase.SelectedNode Is view Then Return
            Syncing += 1
            Try
                MyBase.SelectedNode = view
            Finally
                Syncing -= 1
            End Try
        End Sub

        ''' <summary>The node with this key anywhere in the tree, hidden ones included, or Nothing.</summary>
        Public Function GetNodeByKey(key As String) As UltraTreeNode
            Return Nodes.Find(key)
        End Function

        ''' <summary>The visible node at a point of the control's client area, or Nothing.</summary>
        Public Function GetNodeFromPoint(point As Point) As UltraTreeNode
            Dim view = MyBase.GetNodeAt(point)
            Return If(view Is Nothing, Nothing, TryCast(view.Tag, UltraTreeNode))
        End Function

        Public Sub PerformAction(action As UltraTreeAction, ctrlKeyDown As Boolean, shiftKeyDown As Boolean)
            If action = UltraTreeAction.EnterEditMode AndAlso _active IsNot Nothing Then _active.BeginEdit()
        End Sub

        ''' <summary>Sorts every nodes collection again by its sort settings.</summary>
        Public Sub RefreshSort()
            Nodes.SortAll()
        End Sub

        Private ReadOnly _imageIndexes As New Dictionary(Of Image, Integer)
        Private _blankIndex As Integer = -1

        ''' <summary>
        ''' The index of an image in the TreeView's ImageList (made if needed), added the first time; for Nothing a blank
        ''' image, since the TreeView would otherwise draw its first image for a node without one.
        ''' </summary>
        Friend Function ImageIndexOf(image As Image) As Integer
            If ImageList Is Nothing Then ImageList = New ImageList With {.ColorDepth = ColorDepth.Depth32Bit}
            If image Is Nothing Then
                If _blankIndex < 0 Then
                    ImageList.Images.Add(New Bitmap(ImageList.ImageSize.Width, ImageList.ImageSize.Height))
                    _blankIndex = ImageList.Images.Count - 1
                End If
                Return _blankIndex
            End If
            If Not _imageIndexes.ContainsKey(image) Then
                ImageList.Images.Add(image)
                _imageIndexes(image) = ImageList.Images.Count - 1
            End If
            Return _imageIndexes(image)
        End Function

        ''' <summary>The override of a level, or Nothing.</summary>
        Friend Function LevelOverride(level As Integer) As Override
            Return If(level < NodeLevelOverrides.Count, NodeLevelOverrides(level), Nothing)
        End Function

        Friend Sub OnNodesDeleted()
            RaiseEvent AfterDelete(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Changes the selection to the given nodes and raises AfterSelect.</summary>
        Friend Sub ChangeSelection(nodes As IEnumerable(Of UltraTreeNode))
            SelectedNodes.Items.Clear()
            SelectedNodes.Items.AddRange(nodes)
            RaiseEvent AfterSelect(Me, New SelectEventArgs(SelectedNodes))
        End Sub

        ''' <summary>Starts editing a node's text when its label edit setting allows it.</summary>
        Friend Sub EditNode(node As UltraTreeNode)
            If node.View Is Nothing OrElse Not node.LabelEditAllowed Then Return
            _editAsked = True
            Try
                node.View.BeginEdit()
            Finally
                _editAsked = False
            End Try
        End Sub

        ''' <summary>
        ''' Ends an edit of a node's text: ValidateLabelEdit may cancel it, change the text or keep the node in edit
        ''' mode; an accepted text goes into the node, the collection is sorted again and AfterLabelEdit follows.
        ''' Returns whether the text was accepted.
        ''' </summary>
        Friend Function CommitLabelEdit(node As UltraTreeNode, text As String) As Boolean
            Dim e As New ValidateLabelEditEventArgs(node, text)
            RaiseEvent ValidateLabelEdit(Me, e)
            If e.StayInEditMode Then
                If IsHandleCreated Then BeginInvoke(New Action(Sub() EditNode(node)))
                Return False
            End If
            If e.Cancel Then Return False
            node.Text = e.LabelEditText
            If node.ParentNodesCollection IsNot Nothing Then node.ParentNodesCollection.SortAll()
            RaiseEvent AfterLabelEdit(Me, New NodeEventArgs(node))
            Return True
        End Function

        Protected Overrides Sub OnBeforeSelect(e As TreeViewCancelEventArgs)
            If Syncing > 0 OrElse e.Node Is Nothing Then Return
            Dim node = DirectCast(e.Node.Tag, UltraTreeNode)
            If node Is _active Then Return
            Dim before As New CancelableNodeEventArgs(node)
            RaiseEvent BeforeActivate(Me, before)
            e.Cancel = before.Cancel
        End Sub

        Protected Overrides Sub OnAfterSelect(e As TreeViewEventArgs)
            If Syncing > 0 OrElse e.Node Is Nothing Then Return
            Dim node = DirectCast(e.Node.Tag, UltraTreeNode)
            If node IsNot _active Then
                _active = node
                RaiseEvent AfterActivate(Me, New NodeEventArgs(node))
            End If
            Dim extend = Override.SelectionType = SelectType.Extended AndAlso (ModifierKeys And Keys.Control) = Keys.Control
            ChangeSelection(If(extend, SelectedNodes.Items.Concat({node}).Distinct().ToList(), New List(Of UltraTreeNode) From {node}))
        End Sub

        Protected Overrides Sub OnBeforeExpand(e As TreeViewCancelEventArgs)
            If Syncing > 0 Then Return
            Dim before As New CancelableNodeEventArgs(DirectCast(e.Node.Tag, UltraTreeNode))
            RaiseEvent BeforeExpand(Me, before)
            e.Cancel = before.Cancel
        End Sub

        Protected Overrides Sub OnBeforeLabelEdit(e As NodeLabelEditEventArgs)
            e.CancelEdit = Not _editAsked AndAlso Not DirectCast(e.Node.Tag, UltraTreeNode).LabelEditAllowed
        End Sub

        Protected Overrides Sub OnAfterLabelEdit(e As NodeLabelEditEventArgs)
            e.CancelEdit = True
            If e.Label IsNot Nothing Then CommitLabelEdit(DirectCast(e.Node.Tag, UltraTreeNode), e.Label)
        End Sub

        Protected Overrides Sub OnDrawNode(e As DrawTreeNodeEventArgs)
            MyBase.OnDrawNode(e)
            If _drawFilter Is Nothing OrElse e.Bounds.IsEmpty Then
                e.DrawDefault = True
                Return
            End If
            Dim selected = (e.State And TreeNodeStates.Selected) <> 0
            If selected Then e.Graphics.FillRectangle(SystemBrushes.Highlight, e.Bounds)
            Dim fore = If(selected, SystemColors.HighlightText, If(e.Node.ForeColor.IsEmpty, ForeColor, e.Node.ForeColor))
            TextRenderer.DrawText(e.Graphics, e.Node.Text, If(e.Node.NodeFont, Font), e.Bounds, fore, TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix)
            Dim params As New UIElementDrawParams(New UIElement(Nothing) With {.Rect = e.Bounds, .PrimaryContext = e.Node.Tag}, e.Graphics)
            If (_drawFilter.GetPhasesToFilter(params) And DrawPhase.BeforeDrawElement) <> 0 Then _drawFilter.DrawElement(DrawPhase.BeforeDrawElement, params)
        End Sub

        Protected Overrides Sub OnItemDrag(e As ItemDragEventArgs)
            Dim node = TryCast(TryCast(e.Item, TreeNode)?.Tag, UltraTreeNode)
            If node IsNot Nothing AndAlso Not node.Selected Then ChangeSelection({node})
            RaiseEvent SelectionDragStart(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' A node of the model. It has a TreeNode (View) only while it is shown: it is in a tree, Visible, and its parent
    ''' is shown.
    ''' </summary>
    Public Class UltraTreeNode
        Private Shared _lastHandle As Integer
        Private _text As String = ""
        Private _key As String
        Private _visible As Boolean = True
        Private _expanded As Boolean
        Private WithEvents _override As New Override
        Friend Owner As TreeNodesCollection
        Friend View As TreeNode

        Public Sub New()
            Nodes = New TreeNodesCollection(Nothing, Me)
            _lastHandle += 1
            Handle = New IntPtr(_lastHandle)
        End Sub

        Public Sub New(key As String)
            Me.New()
            _key = key
        End Sub

        Public Sub New(key As String, text As String)
            Me.New(key)
            Me.Text = text
        End Sub

        Public ReadOnly Property Nodes As TreeNodesCollection
        ''' <summary>A number that tells this node from every other one.</summary>
        Public ReadOnly Property Handle As IntPtr
        Public Property Tag As Object
        Public Property DataKey As Object
        ''' <summary>Images left of the text: the first shows when the NodeAppearance has no Image.</summary>
        Public ReadOnly Property LeftImages As New NodeImagesCollection(Me)

        ''' <summary>The key; unique in a tree (GetNodeByKey).</summary>
        Public Property Key As String
            Get
                Return _key
            End Get
            Set(value As String)
                If value <> _key AndAlso value <> "" AndAlso Control IsNot Nothing AndAlso Control.GetNodeByKey(value) IsNot Nothing Then
                    Throw New ArgumentException("Key already exists in the tree: " & value)
                End If
                _key = value
            End Set
        End Property

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                If View IsNot Nothing Then View.Text = _text
            End Set
        End Property

        ''' <summary>The node's own settings; its NodeAppearance shows at once.</summary>
        Public ReadOnly Property Override As Override
            Get
                Return _override
            End Get
        End Property

        Private Sub OverrideChanged(sender As Object, e As EventArgs) Handles _override.Changed
            ApplyLook()
        End Sub

        ''' <summary>The collection that holds the node, or Nothing.</summary>
        Public ReadOnly Property ParentNodesCollection As TreeNodesCollection
            Get
                Return Owner
            End Get
        End Property

        Public ReadOnly Property Parent As UltraTreeNode
            Get
                Return If(Owner Is Nothing, Nothing, Owner.ParentNode)
            End Get
        End Property

        ''' <summary>The tree that holds the node, or Nothing.</summary>
        Public ReadOnly Property Control As UltraTree
            Get
                Return If(Owner Is Nothing, Nothing, Owner.Tree)
            End Get
        End Property

        Public ReadOnly Property Index As Integer
            Get
                Return If(Owner Is Nothing, -1, Owner.IndexOf(Me))
            End Get
        End Property

        Public ReadOnly Property IsRootLevelNode As Boolean
            Get
                Return Owner IsNot Nothing AndAlso Owner.ParentNode Is Nothing
            End Get
        End Property

        ''' <summary>0 for a root node, 1 for its children...</summary>
        Friend ReadOnly Property Level As Integer
            Get
                Return If(Parent Is Nothing, 0, Parent.Level + 1)
            End Get
        End Property

        ''' <summary>The texts from the root down to this node, joined by the tree's PathSeparator.</summary>
        Public ReadOnly Property FullPath As String
            Get
                If Parent Is Nothing Then Return _text
                Return Parent.FullPath & If(Control Is Nothing, "\", Control.PathSeparator) & _text
            End Get
        End Property

        ''' <summary>Where the node is drawn, in the tree's client coordinates (empty when not shown).</summary>
        Public ReadOnly Property Bounds As Rectangle
            Get
                Return If(View Is Nothing, Rectangle.Empty, View.Bounds)
            End Get
        End Property

        ''' <summary>A hidden node stays in its collection (and GetNodeByKey finds it) but is not drawn.</summary>
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                If value = _visible Then Return
                _visible = value
                If Not value Then
                    RemoveView()
                ElseIf Owner IsNot Nothing Then
                    Owner.SyncView()
                End If
            End Set
        End Property

        Public Property Expanded As Boolean
            Get
                Return If(View Is Nothing, _expanded, View.IsExpanded)
            End Get
            Set(value As Boolean)
                _expanded = value
                If View Is Nothing Then Return
                If value Then View.Expand() Else View.Collapse()
            End Set
        End Property

        ''' <summary>Whether the node is in the tree's SelectedNodes; setting it raises the tree's AfterSelect.</summary>
        Public Property Selected As Boolean
            Get
                Return Control IsNot Nothing AndAlso Control.SelectedNodes.Items.Contains(Me)
            End Get
            Set(value As Boolean)
                Dim tree = Control
                If tree Is Nothing OrElse value = Selected Then Return
                Dim list = tree.SelectedNodes.Items.ToList()
                If value Then
                    If tree.Override.SelectionType <> SelectType.Extended Then list.Clear()
                    list.Add(Me)
                Else
                    list.Remove(Me)
                End If
                tree.ChangeSelection(list)
            End Set
        End Property

        ''' <summary>Whether the user may edit the text: the first setting made among node, collection, level, tree.</summary>
        Friend ReadOnly Property LabelEditAllowed As Boolean
            Get
                For Each o In AppliedOverrides()
                    If o.LabelEdit <> DefaultableBoolean.Default Then Return o.LabelEdit = DefaultableBoolean.True
                Next
                Return False
            End Get
        End Property

        ''' <summary>The settings that apply to the node, nearest first.</summary>
        Friend Iterator Function AppliedOverrides() As IEnumerable(Of Override)
            Yield _override
            If Owner Is Nothing Then Return
            Yield Owner.Override
            Dim tree = Control
            If tree Is Nothing Then Return
            Dim lvl = tree.LevelOverride(Level)
            If lvl IsNot Nothing Then Yield lvl
            Yield tree.Override
        End Function

        Public Sub BringIntoView()
            If View IsNot Nothing Then View.EnsureVisible()
        End Sub

        ''' <summary>Puts the node's text in edit mode, when its label edit setting allows it.</summary>
        Public Sub BeginEdit()
            If Control IsNot Nothing Then Control.EditNode(Me)
        End Sub

        Public Sub ExpandAll()
            Expanded = True
            For Each child As UltraTreeNode In Nodes
                child.ExpandAll()
            Next
        End Sub

        ''' <summary>Takes the node (and its descendants) out of its collection; the tree raises AfterDelete.</summary>
        Public Sub Remove()
            Dim tree = Control
            If Owner IsNot Nothing Then Owner.Remove(Me)
            If tree IsNot Nothing Then tree.OnNodesDeleted()
        End Sub

        ''' <summary>Moves the node to the end of a collection (sorted there if it sorts).</summary>
        Public Sub Reposition(nodes As TreeNodesCollection)
            nodes.Add(Me)
        End Sub

        ''' <summary>Moves the node just before or after another node.</summary>
        Public Sub Reposition(node As UltraTreeNode, position As NodePosition)
            If node Is Me Then Return
            Dim target = node.Owner
            Detach()
            target.Place(target.IndexOf(node) + If(position = NodePosition.Next, 1, 0), Me)
        End Sub

        ''' <summary>A copy of the node and its descendants (key, text, tag, data key, look, visibility), in no tree.</summary>
        Public Function Clone() As UltraTreeNode
            Dim copy As New UltraTreeNode(_key, _text) With {.Tag = Tag, .DataKey = DataKey, .Visible = _visible, ._expanded = Expanded}
            If _override.NodeAppearanceIfSet IsNot Nothing Then copy.Override.NodeAppearance = _override.NodeAppearanceIfSet
            copy.Override.LabelEdit = _override.LabelEdit
            copy.LeftImages.AddRange(LeftImages)
            For Each child As UltraTreeNode In Nodes
                copy.Nodes.Add(child.Clone())
            Next
            Return copy
        End Function

        ''' <summary>Takes the node out of its collection, without events.</summary>
        Friend Sub Detach()
            If Owner IsNot Nothing Then Owner.Remove(Me)
        End Sub

        ''' <summary>The node's TreeNode, made (with its shown children) when first needed.</summary>
        Friend Function GetView() As TreeNode
            If View Is Nothing Then
                View = New TreeNode(_text) With {.Tag = Me, .Name = _key}
                ApplyLook()
                Nodes.SyncView()
                If _expanded Then View.Expand()
            End If
            Return View
        End Function

        ''' <summary>Takes the node's TreeNode (and so its descendants') out of the TreeView.</summary>
        Friend Sub RemoveView()
            If View Is Nothing Then Return
            _expanded = View.IsExpanded
            Dim tree = Control
            If tree IsNot Nothing Then tree.Syncing += 1
            Try
                View.Remove()
            Finally
                If tree IsNot Nothing Then tree.Syncing -= 1
            End Try
            ForgetViews()
        End Sub

        Private Sub ForgetViews()
            View = Nothing
            For Each child As UltraTreeNode In Nodes
                child.ForgetViews()
            Next
        End Sub

        ''' <summary>Shows the nearest NodeAppearance: fore and back colours, and its Image as an index into the tree's ImageList.</summary>
        Friend Sub ApplyLook()
            If View Is Nothing Then Return
            Dim fore = Color.Empty, back = Color.Empty, image As Object = Nothing
            For Each o In AppliedOverrides()
                Dim app = o.NodeAppearanceIfSet
                If app Is Nothing Then Continue For
                If fore.IsEmpty Then fore = app.ForeColor
                If back.IsEmpty Then back = app.BackColor
                If image Is Nothing AndAlso app.Image IsNot Nothing AndAlso IsNumeric(app.Image) Then image = app.Image
            Next
            View.ForeColor = fore
            View.BackColor = back
            Dim tree = Control
            If image Is Nothing AndAlso tree IsNot Nothing AndAlso (LeftImages.Count > 0 OrElse tree.ImageList IsNot Nothing) Then image = tree.ImageIndexOf(If(LeftImages.Count > 0, LeftImages(0), Nothing))
            View.ImageIndex = If(image Is Nothing, -1, CInt(image))
            View.SelectedImageIndex = View.ImageIndex
        End Sub

        Public Overrides Function ToString() As String
            Return _text
        End Function
    End Class

    ''' <summary>A node's left images; adding one shows it.</summary>
    Public Class NodeImagesCollection
        Inherits List(Of Image)
        Private ReadOnly _node As UltraTreeNode

        Friend Sub New(node As UltraTreeNode)
            _node = node
        End Sub

        Public Shadows Sub Add(image As Image)
            MyBase.Add(image)
            _node.ApplyLook()
        End Sub
    End Class

    ''' <summary>The children of a node, or the root nodes of a tree; kept in sort order when a sort applies.</summary>
    Public Class TreeNodesCollection
        Implements IEnumerable

        Private ReadOnly _list As New List(Of UltraTreeNode)
        Private ReadOnly _tree As UltraTree
        Friend ReadOnly ParentNode As UltraTreeNode

        Friend Sub New(tree As UltraTree, parentNode As UltraTreeNode)
            _tree = tree
            Me.ParentNode = parentNode
        End Sub

        ''' <summary>Settings for the nodes of this collection.</summary>
        Public ReadOnly Property Override As New Override

        Friend ReadOnly Property Tree As UltraTree
            Get
                Return If(ParentNode Is Nothing, _tree, ParentNode.Control)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As UltraTreeNode
            Get
                Return _list(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(key As String) As UltraTreeNode
            Get
                Return _list.FirstOrDefault(Function(n) n.Key = key)
            End Get
        End Property

        Friend Function IndexOf(node As UltraTreeNode) As Integer
            Return _list.IndexOf(node)
        End Function

        Public Function Add() As UltraTreeNode
            Return Add(New UltraTreeNode)
        End Function

        Public Function Add(key As String) As UltraTreeNode
            Return Add(New UltraTreeNode(key))
        End Function

        Public Function Add(key As String, text As String) As UltraTreeNode
            Return Add(New UltraTreeNode(key, text))
        End Function

        ''' <summary>Adds a node (taken out of its former collection), at its sort place or last.</summary>
        Public Function Add(node As UltraTreeNode) As UltraTreeNode
            Dim tree = Me.Tree
            If node.Key <> "" AndAlso tree IsNot Nothing Then
                Dim same = tree.GetNodeByKey(node.Key)
                If same IsNot Nothing AndAlso same IsNot node Then Throw New ArgumentException("Key already exists in the tree: " & node.Key)
            End If
            node.Detach()
            Dim comparer = SortComparer()
            Dim index = _list.Count
            If comparer IsNot Nothing Then
                index = 0
                While index < _list.Count AndAlso comparer.Compare(_list(index), node) <= 0
                    index += 1
                End While
            End If
            Place(index, node)
            Return node
        End Function

        Public Sub AddRange(nodes As UltraTreeNode())
            For Each n In nodes
                Add(n)
            Next
        End Sub

        ''' <summary>Puts a node (in no collection) at an index, and shows it.</summary>
        Friend Sub Place(index As Integer, node As UltraTreeNode)
            _list.Insert(index, node)
            node.Owner = Me
            SyncView()
        End Sub

        ''' <summary>Takes a node out (with its descendants), forgetting it as active or selected node.</summary>
        Friend Sub Remove(node As UltraTreeNode)
            Dim tree = Me.Tree
            If tree IsNot Nothing Then
                Dim active = tree.ActiveNode
                While active IsNot Nothing AndAlso active IsNot node
                    active = active.Parent
                End While
                If active IsNot Nothing Then tree.DropActive()
                tree.SelectedNodes.Items.RemoveAll(Function(n) n Is node OrElse n.Control Is Nothing)
            End If
            node.RemoveView()
            _list.Remove(node)
            node.Owner = Nothing
            If tree IsNot Nothing Then tree.SelectedNodes.Items.RemoveAll(Function(n) n.Control IsNot tree)
        End Sub

        Public Sub RemoveAt(index As Integer)
            Dim tree = Me.Tree
            Remove(_list(index))
            If tree IsNot Nothing Then tree.OnNodesDeleted()
        End Sub

        Public Sub Clear()
            For Each n In _list.ToArray()
                Remove(n)
            Next
        End Sub

        ''' <summary>The node with this key in this collection or below it, or Nothing.</summary>
        Friend Function Find(key As String) As UltraTreeNode
            For Each n In _list
                If n.Key = key Then Return n
                Dim below = n.Nodes.Find(key)
                If below IsNot Nothing Then Return below
            Next
            Return Nothing
        End Function

        ''' <summary>The comparison that orders this collection, or Nothing when it does not sort.</summary>
        Friend Function SortComparer() As IComparer
            Dim chain As New List(Of Override) From {Override}
            Dim tree = Me.Tree
            If tree IsNot Nothing Then
                Dim lvl = tree.LevelOverride(If(ParentNode Is Nothing, 0, ParentNode.Level + 1))
                If lvl IsNot Nothing Then chain.Add(lvl)
                chain.Add(tree.Override)
            End If
            Dim sort = chain.Select(Function(o) o.Sort).FirstOrDefault(Function(s) s <> SortType.Default)
            If sort = SortType.Default OrElse sort = SortType.None Then Return Nothing
            Dim custom = chain.Select(Function(o) o.SortComparer).FirstOrDefault(Function(c) c IsNot Nothing)
            Return New NodeComparer(custom, custom Is Nothing AndAlso sort = SortType.Descending)
        End Function

        ''' <summary>Sorts this collection and the ones below it again (a stable sort), and shows the new order.</summary>
        Friend Sub SortAll()
            Dim comparer = SortComparer()
            If comparer IsNot Nothing Then
                Dim sorted = _list.Select(Function(n, i) New KeyValuePair(Of Integer, UltraTreeNode)(i, n)).ToList()
                sorted.Sort(Function(a, b)
                                Dim c = comparer.Compare(a.Value, b.Value)
                                Return If(c <> 0, c, a.Key.CompareTo(b.Key))
                            End Function)
                _list.Clear()
                _list.AddRange(sorted.Select(Function(p) p.Value))
                SyncView(True)
            End If
            For Each n In _list
                n.Nodes.SortAll()
            Next
        End Sub

        ''' <summary>Makes the TreeView show the visible nodes of this collection in order (when its parent is shown).</summary>
        Friend Sub SyncView(Optional reorder As Boolean = False)
            Dim tree = Me.Tree
            If tree Is Nothing OrElse (ParentNode IsNot Nothing AndAlso ParentNode.View Is Nothing) Then Return
            Dim target = If(ParentNode Is Nothing, tree.ViewNodes, ParentNode.View.Nodes)
            Dim wanted = _list.Where(Function(n) n.Visible).Select(Function(n) n.GetView()).ToList()
            Dim prefix = Not reorder AndAlso target.Count <= wanted.Count
            For i = 0 To Math.Min(target.Count, wanted.Count) - 1
                If target(i) IsNot wanted(i) Then prefix = False
            Next
            tree.Syncing += 1
            Try
                If Not prefix Then target.Clear()
                For i = target.Count To wanted.Count - 1
                    target.Add(wanted(i))
                Next
            Finally
                tree.Syncing -= 1
            End Try
            tree.ShowActive()
        End Sub

        Public Function GetEnumerator() As NodeEnumerator
            Return New NodeEnumerator(_list.ToArray())
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ''' <summary>Orders nodes by a given comparison (by text when none), reversed when asked.</summary>
    Friend Class NodeComparer
        Implements IComparer

        Private ReadOnly _inner As IComparer
        Private ReadOnly _descending As Boolean

        Public Sub New(inner As IComparer, descending As Boolean)
            _inner = inner
            _descending = descending
        End Sub

        Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
            Dim c = If(_inner Is Nothing, String.Compare(DirectCast(x, UltraTreeNode).Text, DirectCast(y, UltraTreeNode).Text, StringComparison.CurrentCulture), _inner.Compare(x, y))
            Return If(_descending, -c, c)
        End Function
    End Class

    ''' <summary>Walks a snapshot of a nodes collection.</summary>
    Public Class NodeEnumerator
        Implements IEnumerator

        Private ReadOnly _nodes As UltraTreeNode()
        Private _index As Integer = -1

        Friend Sub New(nodes As UltraTreeNode())
            _nodes = nodes
        End Sub

        Public ReadOnly Property Current As UltraTreeNode
            Get
                Return _nodes(_index)
            End Get
        End Property

        Private ReadOnly Property Current1 As Object Implements IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            _index += 1
            Return _index < _nodes.Length
        End Function

        Public Sub Reset() Implements IEnumerator.Reset
            _index = -1
        End Sub
    End Class

    ''' <summary>The selected nodes of a tree, in selection order; also the payload of a drag.</summary>
    Public Class SelectedNodesCollection
        Implements IEnumerable

        Friend ReadOnly Items As New List(Of UltraTreeNode)

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As UltraTreeNode
            Get
                Return Items(index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.ToArray().GetEnumerator()
        End Function
    End Class

    Public Class NodeEventArgs
        Inherits EventArgs

        Public Sub New(node As UltraTreeNode)
            TreeNode = node
        End Sub

        Public ReadOnly Property TreeNode As UltraTreeNode
    End Class

    Public Class CancelableNodeEventArgs
        Inherits CancelEventArgs

        Public Sub New(node As UltraTreeNode)
            TreeNode = node
        End Sub

        Public ReadOnly Property TreeNode As UltraTreeNode
    End Class

    ''' <summary>The arguments of AfterSelect: the nodes selected now.</summary>
    Public Class SelectEventArgs
        Inherits EventArgs

        Public Sub New(newSelections As SelectedNodesCollection)
            Me.NewSelections = newSelections
        End Sub

        Public ReadOnly Property NewSelections As SelectedNodesCollection
    End Class

    ''' <summary>
    ''' The arguments of ValidateLabelEdit: Cancel throws the new text away, LabelEditText may be changed,
    ''' StayInEditMode keeps the node in edit mode.
    ''' </summary>
    Public Class ValidateLabelEditEventArgs
        Inherits CancelEventArgs

        Public Sub New(node As UltraTreeNode, labelEditText As String)
            Me.Node = node
            OriginalText = node.Text
            Me.LabelEditText = labelEditText
        End Sub

        Public ReadOnly Property Node As UltraTreeNode
        Public ReadOnly Property OriginalText As String
        Public Property LabelEditText As String
        Public Property StayInEditMode As Boolean
    End Class

End Namespace
