' Stand-in for the outside control library's root Win namespace (declared below; not to be had here): appearances,
' fonts, value lists, the shared enums, UI elements with their draw filters, the embeddable-editor bases and
' tooltip items, written from the project's callers on top of WinForms.
Imports System.ComponentModel

Namespace Infragistics.Win

    ''' <summary>A Boolean that may also be left to its default.</summary>
    Public Enum DefaultableBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Enum GradientStyle
        None
        Vertical
        Horizontal
        BackwardDiagonal
        ForwardDiagonal
        Elliptical
        Rectangular
        VerticalBump
    End Enum

    Public Enum GradientAlignment
        [Default]
        Element
    End Enum

    Public Enum UIElementBorderStyle
        [Default]
        None
        Solid
        Dashed
        Dotted
        Inset
    End Enum

    Public Enum UIElementButtonStyle
        [Default]
        Borderless
        Button3D
        ButtonSoft
        FlatBorderless
        HotTrackFlat
        Office2003ToolbarButton
        Office2007RibbonButton
        OfficeXPToolbarButton
        VisualStudio2005Button
        WindowsVista
    End Enum

    Public Enum AutoCompleteMode
        [Default]
        None
        Append
        Suggest
    End Enum

    Public Enum HAlign
        [Default]
        Left
        Center
        Right
    End Enum

    Public Enum VAlign
        [Default]
        Top
        Middle
        Bottom
    End Enum

    Public Enum Alpha
        [Default]
        Opaque
        Transparent
        UseAlphaLevel
    End Enum

    Public Enum TextTrimming
        [Default]
        None
        Character
        EllipsisCharacter
        Word
    End Enum

    Public Enum ToolTipImage
        [Default]
        None
        Info
    End Enum

    Public Enum HeaderStyle
        [Default]
        Standard
        WindowsVista
        WindowsXPCommand
        XPThemed
    End Enum

    Public Enum ButtonDisplayStyle
        Always
        OnFocus
    End Enum

    Public Enum ToolTipDisplayStyle
        [Default]
        Standard
    End Enum

    Public Enum ButtonAlignment
        Left
        Right
    End Enum

    Public Enum ScaleImage
        [Default]
        Never
        Always
    End Enum

    ''' <summary>The drawing steps a draw filter may take over (flags).</summary>
    <Flags>
    Public Enum DrawPhase
        None = 0
        BeforeDrawElement = 1
        BeforeDrawBackColor = 2
    End Enum

    ''' <summary>
    ''' The font settings of an appearance; unset parts fall back to the control's font (see <see cref="ToFont"/>).
    ''' </summary>
    <TypeConverter(GetType(ExpandableObjectConverter))>
    Partial Public Class FontData
        Private _bold, _italic As DefaultableBoolean
        Private _name As String
        Private _size As Single

        ''' <summary>Raised when a part changes, so the owning appearance can tell its control.</summary>
        Friend Event Changed As EventHandler

        Public Property Bold As DefaultableBoolean
            Get
                Return _bold
            End Get
            Set(value As DefaultableBoolean)
                _bold = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Italic As DefaultableBoolean
            Get
                Return _italic
            End Get
            Set(value As DefaultableBoolean)
                _italic = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>Bold as "True", "False" or "Default".</summary>
        Public Property BoldAsString As String
            Get
                Return _bold.ToString()
            End Get
            Set(value As String)
                Bold = CType([Enum].Parse(GetType(DefaultableBoolean), value, True), DefaultableBoolean)
            End Set
        End Property

        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>The size in points; 0 keeps the base font's size.</summary>
        Public Property SizeInPoints As Single
            Get
                Return _size
            End Get
            Set(value As Single)
                _size = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>True when no part is set.</summary>
        Friend ReadOnly Property IsDefault As Boolean
            Get
                Return _bold = DefaultableBoolean.Default AndAlso _italic = DefaultableBoolean.Default AndAlso String.IsNullOrEmpty(_name) AndAlso _size = 0
            End Get
        End Property

        ''' <summary>The base font with the parts that are set here applied.</summary>
        Friend Function ToFont(baseFont As Font) As Font
            If IsDefault OrElse baseFont Is Nothing Then Return baseFont
            Dim style = baseFont.Style
            If _bold <> DefaultableBoolean.Default Then style = If(_bold = DefaultableBoolean.True, style Or FontStyle.Bold, style And Not FontStyle.Bold)
            If _italic <> DefaultableBoolean.Default Then style = If(_italic = DefaultableBoolean.True, style Or FontStyle.Italic, style And Not FontStyle.Italic)
            Return New Font(If(String.IsNullOrEmpty(_name), baseFont.FontFamily.Name, _name), If(_size > 0, _size, baseFont.SizeInPoints), style, GraphicsUnit.Point)
        End Function
    End Class

    ''' <summary>
    ''' The look of an element: colours, gradient, image (an Image or an index into the owner's ImageList) and font.
    ''' Raises <see cref="Changed"/> when a part that a control shows changes.
    ''' </summary>
    <TypeConverter(GetType(ExpandableObjectConverter))>
    Partial Public MustInherit Class AppearanceBase
        Private _foreColor, _backColor, _backColor2, _borderColor As Color
        Private _image As Object
        Private _textHAlign As HAlign
        Private _textVAlign As VAlign
        Private WithEvents _fontData As New FontData

        ''' <summary>Raised when a colour, the image, the text alignment or the font changes.</summary>
        Public Event Changed As EventHandler

        Protected Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Private Sub FontDataChanged(sender As Object, e As EventArgs) Handles _fontData.Changed
            OnChanged()
        End Sub

        Public Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(value As Color)
                _foreColor = value
                OnChanged()
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value
                OnChanged()
            End Set
        End Property

        ''' <summary>The second colour of a gradient.</summary>
        Public Property BackColor2 As Color
            Get
                Return _backColor2
            End Get
            Set(value As Color)
                _backColor2 = value
                OnChanged()
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return _borderColor
            End Get
            Set(value As Color)
                _borderColor = value
                OnChanged()
            End Set
        End Property

        ''' <summary>An Image, or an Integer index into the owning control's ImageList.</summary>
        Public Property Image As Object
            Get
                Return _image
            End Get
            Set(value As Object)
                _image = value
                OnChanged()
            End Set
        End Property

        Public Property TextHAlign As HAlign
            Get
                Return _textHAlign
            End Get
            Set(value As HAlign)
                _textHAlign = value
                OnChanged()
            End Set
        End Property

        Public Property TextVAlign As VAlign
            Get
                Return _textVAlign
            End Get
            Set(value As VAlign)
                _textVAlign = value
                OnChanged()
            End Set
        End Property

        Public Property TextHAlignAsString As String
            Get
                Return _textHAlign.ToString()
            End Get
            Set(value As String)
                TextHAlign = CType([Enum].Parse(GetType(HAlign), value, True), HAlign)
            End Set
        End Property

        Public Property TextVAlignAsString As String
            Get
                Return _textVAlign.ToString()
            End Get
            Set(value As String)
                TextVAlign = CType([Enum].Parse(GetType(VAlign), value, True), VAlign)
            End Set
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property FontData As FontData
            Get
                Return _fontData
            End Get
        End Property

        Public Property BackGradientStyle As GradientStyle
        Public Property BackGradientAlignment As GradientAlignment
        Public Property BorderAlpha As Alpha
        Public Property AlphaLevel As Short
        Public Property ThemedElementAlpha As Alpha
        Public Property TextTrimming As TextTrimming
        Public Property BorderColor3DBase As Color
        Public Property ImageHAlign As HAlign
        Public Property ImageVAlign As VAlign
        Public Property ForeColorDisabled As Color
        Public Property BackColorDisabled As Color

        ''' <summary>The image itself: an Image as is, an index looked up in the given list (Nothing when out of range).</summary>
        Friend Function GetImage(imageList As ImageList) As Image
            If TypeOf _image Is Image Then Return DirectCast(_image, Image)
            If _image Is Nothing OrElse imageList Is Nothing OrElse Not IsNumeric(_image) Then Return Nothing
            Dim i = CInt(_image)
            Return If(i >= 0 AndAlso i < imageList.Images.Count, imageList.Images(i), Nothing)
        End Function

        ''' <summary>The horizontal text alignment as a ContentAlignment on the given row (Middle when unset).</summary>
        Friend Function TextAlign(fallback As ContentAlignment) As ContentAlignment
            If _textHAlign = HAlign.Default AndAlso _textVAlign = VAlign.Default Then Return fallback
            Dim row = If(_textVAlign = VAlign.Top, 0, If(_textVAlign = VAlign.Bottom, 2, 1))
            Dim col = If(_textHAlign = HAlign.Left, 0, If(_textHAlign = HAlign.Right, 2, If(_textHAlign = HAlign.Center, 1, If(fallback.ToString().EndsWith("Left"), 0, If(fallback.ToString().EndsWith("Right"), 2, 1)))))
            Return CType(1 << (row * 4 + col), ContentAlignment)
        End Function
    End Class

    ''' <summary>
    ''' A control's link to its appearance: creates one when first read, and calls the control back when the
    ''' appearance is replaced or changes.
    ''' </summary>
    Friend Class AppearanceLink
        Private WithEvents _app As AppearanceBase
        Private ReadOnly _apply As Action

        Public Sub New(apply As Action)
            _apply = apply
        End Sub

        Public Property Value As AppearanceBase
            Get
                If _app Is Nothing Then _app = New Appearance
                Return _app
            End Get
            Set(value As AppearanceBase)
                _app = value
                _apply()
            End Set
        End Property

        ''' <summary>
        ''' Gives the control the colours and font that the appearance sets; one that an earlier appearance set
        ''' and this one does not goes back to the control's default.
        ''' </summary>
        Public Sub ApplyTo(ctl As Control)
            Dim app = Value
            If Not app.ForeColor.IsEmpty OrElse _setFore Then ctl.ForeColor = app.ForeColor
            If Not app.BackColor.IsEmpty OrElse _setBack Then ctl.BackColor = app.BackColor
            If Not app.FontData.IsDefault Then
                ctl.Font = app.FontData.ToFont(If(ctl.Parent IsNot Nothing, ctl.Parent.Font, Control.DefaultFont))
            ElseIf _setFont Then
                ctl.Font = Nothing
            End If
            _setFore = Not app.ForeColor.IsEmpty
            _setBack = Not app.BackColor.IsEmpty
            _setFont = Not app.FontData.IsDefault
        End Sub
        Private _setFore, _setBack, _setFont, _setImage As Boolean

        ''' <summary>Sets image to the appearance's image; one that an earlier appearance set and this one does not is removed.</summary>
        Public Sub ApplyImage(imageList As ImageList, ByRef image As Image)
            Dim app = Value
            If app.Image IsNot Nothing OrElse _setImage Then image = app.GetImage(imageList)
            _setImage = app.Image IsNot Nothing
        End Sub

        ''' <summary>True when an appearance was given or made.</summary>
        Public ReadOnly Property HasValue As Boolean
            Get
                Return _app IsNot Nothing
            End Get
        End Property

        Private Sub AppChanged(sender As Object, e As EventArgs) Handles _app.Changed
            _apply()
        End Sub
    End Class

    ''' <summary>An appearance that code and designer files create and hand to elements.</summary>
    Partial Public Class Appearance
        Inherits AppearanceBase
    End Class

    ''' <summary>One entry of a value list: the value kept and the text shown.</summary>
    Partial Public Class ValueListItem
        Public Property DataValue As Object

        Private _displayText As String

        ''' <summary>The text shown; the data value's text when none is set.</summary>
        Public Property DisplayText As String
            Get
                Return If(String.IsNullOrEmpty(_displayText), Convert.ToString(DataValue), _displayText)
            End Get
            Set(value As String)
                _displayText = value
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return DisplayText
        End Function
    End Class

    ''' <summary>The items of a value list or of a list control (raises ListChanged so a control can follow).</summary>
    Partial Public Class ValueListItemsCollection
        Inherits System.Collections.ObjectModel.Collection(Of ValueListItem)

        Public Event ListChanged As EventHandler

        Public Sub AddRange(newItems As ValueListItem())
            For Each one In newItems
                Add(one)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As ValueListItem)
            MyBase.InsertItem(index, item)
            RaiseEvent ListChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent ListChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As ValueListItem)
            MyBase.SetItem(index, item)
            RaiseEvent ListChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent ListChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>A list of value/text pairs that a combo tool or column offers.</summary>
    Partial Public Class ValueList
        Public Sub New(contextID As Integer)
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property ValueListItems As New ValueListItemsCollection
    End Class

    ''' <summary>The arguments of BeforeExitEditMode: Cancel keeps the editor in edit mode.</summary>
    Partial Public Class BeforeExitEditModeEventArgs
        Inherits CancelEventArgs

        Public Sub New(forceExit As Boolean, cancellingEditOperation As Boolean)
            Me.ForceExit = forceExit
            Me.CancellingEditOperation = cancellingEditOperation
        End Sub

        ''' <summary>True when the exit cannot be cancelled.</summary>
        Public ReadOnly Property ForceExit As Boolean
        ''' <summary>True when the edit is being thrown away rather than applied.</summary>
        Public ReadOnly Property CancellingEditOperation As Boolean
    End Class

    Public Delegate Sub BeforeExitEditModeEventHandler(sender As Object, e As BeforeExitEditModeEventArgs)

    ''' <summary>
    ''' A rectangle of a control that is drawn on its own: it knows its parent, its children and the object it
    ''' stands for (PrimaryContext), and draws itself in phases that a draw filter may take over.
    ''' </summary>
    Partial Public Class UIElement
        ''' <summary>The element that contains this one.</summary>
        Protected parentElement As UIElement
        Private _disposed As Boolean

        Public Sub New(parent As UIElement)
            parentElement = parent
            If parent IsNot Nothing Then parent.ChildElements.Add(Me)
        End Sub

        Public ReadOnly Property Parent As UIElement
            Get
                Return parentElement
            End Get
        End Property

        Public ReadOnly Property ChildElements As New List(Of UIElement)

        ''' <summary>The element's bounds in the control's client coordinates.</summary>
        Public Property Rect As Rectangle

        ''' <summary>The visible part of Rect: Rect clipped by every parent's.</summary>
        Public ReadOnly Property ClipRect As Rectangle
            Get
                Return If(parentElement Is Nothing, Rect, Rectangle.Intersect(Rect, parentElement.ClipRect))
            End Get
        End Property

        ''' <summary>The object this element shows (a row, a cell, a control...).</summary>
        Public Property PrimaryContext As Object

        ''' <summary>The appearance the element is drawn with (back colour, fore colour, font).</summary>
        Public Property Appearance As AppearanceBase

        ''' <summary>The nearest context, on this element or a parent, that is of the given type.</summary>
        Public Overridable Function GetContext(type As Type) As Object
            Dim e = Me
            While e IsNot Nothing
                If e.PrimaryContext IsNot Nothing AndAlso type.IsInstanceOfType(e.PrimaryContext) Then Return e.PrimaryContext
                e = e.parentElement
            End While
            Return Nothing
        End Function

        ''' <summary>The deepest element under the point (this one if no child holds it; Nothing if outside).</summary>
        Public Function ElementFromPoint(point As Point) As UIElement
            If Not Rect.Contains(point) Then Return Nothing
            For i = ChildElements.Count - 1 To 0 Step -1
                Dim hit = ChildElements(i).ElementFromPoint(point)
                If hit IsNot Nothing Then Return hit
            Next
            Return Me
        End Function

        ''' <summary>
        ''' Draws the element then its children. The filter may take over a whole element (BeforeDrawElement) or its
        ''' back colour (BeforeDrawBackColor) by returning True.
        ''' </summary>
        Public Sub Draw(graphics As Graphics, filter As IUIElementDrawFilter)
            Dim p As New UIElementDrawParams(Me, graphics)
            Dim phases = If(filter Is Nothing, DrawPhase.None, filter.GetPhasesToFilter(p))
            If (phases And DrawPhase.BeforeDrawElement) = 0 OrElse Not filter.DrawElement(DrawPhase.BeforeDrawElement, p) Then
                If (phases And DrawPhase.BeforeDrawBackColor) = 0 OrElse Not filter.DrawElement(DrawPhase.BeforeDrawBackColor, p) Then DrawBackColor(p)
                DrawBorders(p)
                DrawForeground(p)
            End If
            For Each child In ChildElements.ToArray()
                child.Draw(graphics, filter)
            Next
        End Sub

        Protected Overridable Sub DrawBackColor(ByRef drawParams As UIElementDrawParams)
            drawParams.DrawBackColor(Rect)
        End Sub

        Protected Overridable Sub DrawBorders(ByRef drawParams As UIElementDrawParams)
        End Sub

        Protected Overridable Sub DrawForeground(ByRef drawParams As UIElementDrawParams)
        End Sub

        ''' <summary>Frees the element once (OnDispose is called a single time even if it calls Dispose again).</summary>
        Public Sub Dispose()
            If _disposed Then Return
            _disposed = True
            OnDispose()
        End Sub

        Protected Overridable Sub OnDispose()
        End Sub
    End Class

    ''' <summary>What an element draws with: the Graphics and the element itself.</summary>
    Partial Public Structure UIElementDrawParams
        Public Sub New(element As UIElement, graphics As Graphics)
            Me.Element = element
            Me.Graphics = graphics
        End Sub

        Public ReadOnly Property Element As UIElement
        Public ReadOnly Property Graphics As Graphics

        ''' <summary>Fills the rectangle with the element's back colour (and its gradient to BackColor2, if set).</summary>
        Public Sub DrawBackColor(rect As Rectangle)
            Dim app = Element?.Appearance
            If app Is Nothing OrElse app.BackColor.IsEmpty OrElse rect.Width <= 0 OrElse rect.Height <= 0 Then Return
            If app.BackColor2.IsEmpty OrElse app.BackGradientStyle = GradientStyle.None Then
                Using b As New SolidBrush(app.BackColor)
                    Graphics.FillRectangle(b, rect)
                End Using
            Else
                Dim mode = If(app.BackGradientStyle = GradientStyle.Horizontal, Drawing2D.LinearGradientMode.Horizontal,
                           If(app.BackGradientStyle = GradientStyle.BackwardDiagonal, Drawing2D.LinearGradientMode.BackwardDiagonal,
                           If(app.BackGradientStyle = GradientStyle.ForwardDiagonal, Drawing2D.LinearGradientMode.ForwardDiagonal, Drawing2D.LinearGradientMode.Vertical)))
                Using b As New Drawing2D.LinearGradientBrush(rect, app.BackColor, app.BackColor2, mode)
                    Graphics.FillRectangle(b, rect)
                End Using
            End If
        End Sub
    End Structure

    ''' <summary>Takes over phases of the drawing of elements (a control's DrawFilter).</summary>
    Public Interface IUIElementDrawFilter
        Function GetPhasesToFilter(ByRef drawParams As UIElementDrawParams) As DrawPhase
        ''' <summary>Returns True when the filter has done the phase's drawing itself.</summary>
        Function DrawElement(drawPhase As DrawPhase, ByRef drawParams As UIElementDrawParams) As Boolean
    End Interface

    ''' <summary>
    ''' The base of the library's controls that are not a plain WinForms control: a container that the editors
    ''' build on (Text is the control's text).
    ''' </summary>
    Partial Public Class UltraControlBase
        Inherits Control
    End Class

    ''' <summary>Where a tooltip shows, and its text.</summary>
    Partial Public Class ToolTipInfo
        Public Sub New(location As Point)
            Me.Location = location
        End Sub

        Public Property Location As Point
        Public Property ToolTipText As String
    End Class

    ''' <summary>Gives the tooltip to show over an element.</summary>
    Public Interface IToolTipItem
        Function GetToolTipInfo(mousePosition As Point, element As UIElement, previousToolTipElement As UIElement, toolTipInfoDefault As ToolTipInfo) As ToolTipInfo
    End Interface

End Namespace
