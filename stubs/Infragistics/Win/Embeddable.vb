' Stand-in for the outside control library's embeddable editors (its root namespace, declared below; not to be
' had here): an editor that a control or a grid cell hosts, and the element that draws its value.

Namespace Infragistics.Win

    ''' <summary>Whatever hosts an embeddable editor (a control, a grid column).</summary>
    Partial Public MustInherit Class EmbeddableEditorOwnerBase
    End Class

    ''' <summary>A control that hands an editor to whatever embeds it (a grid column's EditorControl).</summary>
    Public Interface IProvidesEmbeddableEditor
        ReadOnly Property Editor As EmbeddableEditorBase
    End Interface

    ''' <summary>
    ''' An editor of values: it says which types it edits and renders, makes the element that draws a value, and
    ''' enters and leaves edit mode. A bare editor never edits; the editor controls' own editor does.
    ''' </summary>
    Partial Public Class EmbeddableEditorBase

        ''' <summary>What GetSize is asked for (plain).</summary>
        Public Structure EditorSizeInfo
            Public Owner As EmbeddableEditorOwnerBase
            Public OwnerContext As Object
        End Structure

        Public Overridable Function CanEditType(type As Type) As Boolean
            Return False
        End Function

        Public Overridable Function CanRenderType(type As Type) As Boolean
            Return True
        End Function

        Public Overridable ReadOnly Property CanFocus As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overridable Function Clone(defaultOwner As EmbeddableEditorOwnerBase) As EmbeddableEditorBase
            Return DirectCast(MemberwiseClone(), EmbeddableEditorBase)
        End Function

        ''' <summary>The text being edited ("" when not in edit mode).</summary>
        Public Overridable ReadOnly Property CurrentEditText As String
            Get
                Return ""
            End Get
        End Property

        Public Overridable Function Focus() As Boolean
            Return False
        End Function

        Public Overridable ReadOnly Property Focused As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overridable ReadOnly Property IsInEditMode As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>Leaves edit mode, applying the edit or not; False when the exit was cancelled.</summary>
        Public Overridable Function ExitEditMode(forceExit As Boolean, applyChanges As Boolean) As Boolean
            Return True
        End Function

        ''' <summary>The element that draws a value of the owner's context inside parentElement.</summary>
        Public Overridable Function GetEmbeddableElement(parentElement As UIElement, owner As EmbeddableEditorOwnerBase, ownerContext As Object, includeEditElements As Boolean, reserveSpaceForEditElements As Boolean, drawOuterBorders As Boolean, isToolTip As Boolean, previousElement As EmbeddableUIElementBase) As EmbeddableUIElementBase
            Return New EditorWithTextUIElement(parentElement, owner, Me, ownerContext, includeEditElements, reserveSpaceForEditElements, drawOuterBorders, isToolTip)
        End Function

        Public Overridable Function GetEmbeddableElementType() As Type
            Return GetType(EditorWithTextUIElement)
        End Function

        Public Overridable Function IsInputKey(keyData As Keys) As Boolean
            Return False
        End Function

        ''' <summary>The size the editor needs for a value.</summary>
        Protected Overridable Function GetSize(ByRef sizeInfo As EditorSizeInfo) As Size
            Return Size.Empty
        End Function

        Protected Overridable Sub OnDispose()
        End Sub
    End Class

    ''' <summary>The element an embeddable editor draws a value with; OwnerContext is what the owner gave it (a cell's element).</summary>
    Partial Public Class EmbeddableUIElementBase
        Inherits UIElement

        Public Sub New(parentElement As UIElement, owner As EmbeddableEditorOwnerBase, editor As EmbeddableEditorBase, ownerContext As Object, includeEditElements As Boolean, reserveSpaceForEditElements As Boolean, drawOuterBorders As Boolean, isToolTip As Boolean)
            MyBase.New(parentElement)
            Me.Owner = owner
            Me.Editor = editor
            Me.OwnerContext = ownerContext
            If parentElement IsNot Nothing Then
                Rect = parentElement.Rect
                Appearance = parentElement.Appearance
            End If
        End Sub

        Public ReadOnly Property Owner As EmbeddableEditorOwnerBase
        Public ReadOnly Property Editor As EmbeddableEditorBase
        Public ReadOnly Property OwnerContext As Object
    End Class

    ''' <summary>An editor element that draws a text in its rectangle (a grid cell's value).</summary>
    Partial Public Class EditorWithTextUIElement
        Inherits EmbeddableUIElementBase

        Public Sub New(parentElement As UIElement, owner As EmbeddableEditorOwnerBase, editor As EmbeddableEditorBase, ownerContext As Object, includeEditElements As Boolean, reserveSpaceForEditElements As Boolean, drawOuterBorders As Boolean, isToolTip As Boolean)
            MyBase.New(parentElement, owner, editor, ownerContext, includeEditElements, reserveSpaceForEditElements, drawOuterBorders, isToolTip)
        End Sub

        ''' <summary>The text drawn.</summary>
        Public Property Text As String

        ''' <summary>The font the text is drawn with (a default font when Nothing).</summary>
        Public Property Font As Font

        Protected Overrides Sub DrawForeground(ByRef drawParams As UIElementDrawParams)
            If String.IsNullOrEmpty(Text) Then Return
            Dim app = Appearance
            Dim fore = If(app Is Nothing OrElse app.ForeColor.IsEmpty, SystemColors.WindowText, app.ForeColor)
            Dim f = If(Font, SystemFonts.DefaultFont)
            If app IsNot Nothing Then f = app.FontData.ToFont(f)
            Dim flags = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix Or
                If(app IsNot Nothing AndAlso app.TextHAlign = HAlign.Right, TextFormatFlags.Right, If(app IsNot Nothing AndAlso app.TextHAlign = HAlign.Center, TextFormatFlags.HorizontalCenter, TextFormatFlags.Left))
            TextRenderer.DrawText(drawParams.Graphics, Text, f, Rect, fore, flags)
        End Sub
    End Class

End Namespace
