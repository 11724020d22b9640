Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTree

''' <summary>
''' The tree's twin of UltraGrid_DropHightLight_DrawFilter_Class: while a node is dragged over the
''' project tree, it keeps the node under the mouse and where the drop would land (on the node,
''' above it or below it), draws that mark, and raises Invalidate when it changes so the owner
''' repaints the tree.
''' </summary>
Public Class UltraTree_DropHightLight_DrawFilter_Class
    Implements IUIElementDrawFilter

    ''' <summary>
    ''' Lets the owner say which drop positions the hovered node accepts.
    ''' </summary>
    Public Class QueryStateAllowedForNodeEventArgs
        Inherits EventArgs
        Public Node As UltraTreeNode
        Public StatesAllowed As DropLinePositionEnum

        Public Sub New(ByVal node As UltraTreeNode, ByVal statesAllowed As DropLinePositionEnum)
            Me.Node = node
            Me.StatesAllowed = statesAllowed
        End Sub
    End Class

    Public Event Invalidate(ByVal sender As Object, ByVal e As EventArgs)
    Public Event QueryStateAllowedForNode(ByVal sender As Object, ByVal e As QueryStateAllowedForNodeEventArgs)

    Public DropHightLightNode As UltraTreeNode
    Public DropLinePosition As DropLinePositionEnum = DropLinePositionEnum.None

    ''' <summary>
    ''' Height in pixels of the bands at the top and bottom of a node that mean "above" and
    ''' "below"; the rest of the node means "on". 0 makes the whole node mean "on".
    ''' </summary>
    Public EdgeSensitivity As Integer

    Public Sub SetDropHighlightNode(ByVal node As UltraTreeNode, ByVal pointInTree As Point)
        Dim e As New QueryStateAllowedForNodeEventArgs(node, DropLinePositionEnum.All)
        RaiseEvent QueryStateAllowedForNode(Me, e)

        Dim bounds As Rectangle = node.Bounds
        Dim position As DropLinePositionEnum = DropLinePositionEnum.OnNode
        If EdgeSensitivity > 0 Then
            If pointInTree.Y < bounds.Top + EdgeSensitivity Then
                position = DropLinePositionEnum.AboveNode
            ElseIf pointInTree.Y >= bounds.Bottom - EdgeSensitivity Then
                position = DropLinePositionEnum.BelowNode
            End If
        End If
        If (e.StatesAllowed And position) = 0 Then
            ClearDropHighlight()
            Exit Sub
        End If

        If node IsNot DropHightLightNode Or position <> DropLinePosition Then
            DropHightLightNode = node
            DropLinePosition = position
            RaiseEvent Invalidate(Me, EventArgs.Empty)
        End If
    End Sub

    Public Sub ClearDropHighlight()
        DropHightLightNode = Nothing
        DropLinePosition = DropLinePositionEnum.None
        RaiseEvent Invalidate(Me, EventArgs.Empty)
    End Sub

    Public Function GetPhasesToFilter(ByRef drawParams As UIElementDrawParams) As DrawPhase Implements IUIElementDrawFilter.GetPhasesToFilter
        Return DrawPhase.BeforeDrawElement
    End Function

    ''' <summary>
    ''' Draws a line above or below the highlighted node, or a frame around it for a drop on it.
    ''' Never returns True, so the tree still draws the node normally.
    ''' </summary>
    Public Function DrawElement(ByVal drawPhase As DrawPhase, ByRef drawParams As UIElementDrawParams) As Boolean Implements IUIElementDrawFilter.DrawElement
        If DropHightLightNode Is Nothing Then Return False
        Dim node As UltraTreeNode = TryCast(drawParams.Element.GetContext(GetType(UltraTreeNode)), UltraTreeNode)
        If node IsNot DropHightLightNode Then Return False

        Dim bounds As Rectangle = node.Bounds
        Using pen As New Pen(Color.Black, 2.0F)
            Select Case DropLinePosition
                Case DropLinePositionEnum.AboveNode
                    drawParams.Graphics.DrawLine(pen, bounds.Left, bounds.Top, bounds.Right, bounds.Top)
                Case DropLinePositionEnum.BelowNode
                    drawParams.Graphics.DrawLine(pen, bounds.Left, bounds.Bottom, bounds.Right, bounds.Bottom)
                Case DropLinePositionEnum.OnNode
                    drawParams.Graphics.DrawRectangle(pen, bounds)
            End Select
        End Using
        Return False
    End Function

End Class
