' Stand-in for the outside control library's editors namespace (declared below; not to be had here):
' the text editor (a TextBox with editor and spin buttons), the combo editor (a ComboBox), the check editor
' (a CheckBox) and the option set (a panel of radio buttons), with the edit-mode events the code handles.
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinEditors

    ''' <summary>Which spin arrow was clicked: the up arrow gives PreviousItem, the down arrow NextItem (Next and Previous name the same arrows).</summary>
    Public Enum SpinButtonItem
        NextItem
        PreviousItem
        [Next] = NextItem
        Previous = PreviousItem
    End Enum

    Public Class EditorButtonEventArgs
        Inherits EventArgs

        Public Sub New(button As EditorButtonBase, context As Object)
            Me.Button = button
            Me.Context = context
        End Sub

        Public ReadOnly Property Button As EditorButtonBase
        ''' <summary>What the editor was editing when the button was clicked (the grid cell, for an editor embedded in a grid).</summary>
        Public ReadOnly Property Context As Object
    End Class

    Public Delegate Sub EditorButtonEventHandler(sender As Object, e As EditorButtonEventArgs)

    Public Class SpinButtonClickEventArgs
        Inherits EventArgs

        Public Sub New(button As SpinEditorButton, buttonType As SpinButtonItem)
            Me.Button = button
            Me.ButtonType = buttonType
        End Sub

        Public ReadOnly Property Button As SpinEditorButton
        Public ReadOnly Property ButtonType As SpinButtonItem
    End Class

    Public Delegate Sub SpinButtonClickEventHandler(sender As Object, e As SpinButtonClickEventArgs)

    ''' <summary>A WinForms button that a click does not focus, so the editor it sits in keeps its edit mode.</summary>
    Friend Class NoFocusButton
        Inherits Button

        Public Sub New()
            SetStyle(ControlStyles.Selectable, False)
            FlatStyle = FlatStyle.Flat
            FlatAppearance.BorderSize = 0
        End Sub
    End Class

    ''' <summary>
    ''' A button shown beside an editor's text. It makes its own WinForms control when added to an editor;
    ''' Visible shows or hides it, and its appearance gives its colours and image (an index into the editor's ImageList).
    ''' </summary>
    Partial Public MustInherit Class EditorButtonBase
        Private _visible As Boolean = True
        Private ReadOnly _appearance As New AppearanceLink(AddressOf Apply)
        Friend Owner As UltraTextEditor
        Friend ButtonControl As Control

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If ButtonControl IsNot Nothing Then ButtonControl.Visible = value
            End Set
        End Property

        Public Property Appearance As AppearanceBase
            Get
                Return _appearance.Value
            End Get
            Set(value As AppearanceBase)
                _appearance.Value = value
            End Set
        End Property

        Public Property ButtonStyle As UIElementButtonStyle

        ''' <summary>Makes the WinForms control of the button for its editor.</summary>
        Friend MustOverride Function CreateControl() As Control

        ''' <summary>Gives the button's control(s) the appearance's colours and image.</summary>
        Friend Sub Apply()
            If ButtonControl Is Nothing OrElse Not _appearance.HasValue Then Return
            Dim app = _appearance.Value
            For Each b In If(TypeOf ButtonControl Is Button, {ButtonControl}, ButtonControl.Controls.Cast(Of Control)().ToArray())
                If Not app.BackColor.IsEmpty Then b.BackColor = app.BackColor
                If Not app.ForeColor.IsEmpty Then b.ForeColor = app.ForeColor
                If TypeOf b Is Button AndAlso app.Image IsNot Nothing Then DirectCast(b, Button).Image = app.GetImage(Owner?.ImageList)
            Next
        End Sub
    End Class

    ''' <summary>A push button beside the text; a click raises the editor's EditorButtonClick.</summary>
    Partial Public Class EditorButton
        Inherits EditorButtonBase

        Public Property Text As String

        Friend Overrides Function CreateControl() As Control
            Dim b As New NoFocusButton With {.Text = Text, .Width = 18}
            AddHandler b.Click, Sub() Owner.PerformEditorButtonClick(Me, Owner)
            Return b
        End Function
    End Class

    ''' <summary>Up and down arrows beside the text; a click raises the editor's EditorSpinButtonClick.</summary>
    Partial Public Class SpinEditorButton
        Inherits EditorButtonBase

        Friend Overrides Function CreateControl() As Control
            Dim p As New Panel With {.Width = 16}
            Dim up As New NoFocusButton With {.Text = "▲", .Dock = DockStyle.Top, .Font = New Font(FontFamily.GenericSansSerif, 5)}
            Dim down As New NoFocusButton With {.Text = "▼", .Dock = DockStyle.Fill, .Font = up.Font}
            AddHandler p.Resize, Sub() up.Height = p.Height \ 2
            AddHandler up.Click, Sub() Owner.PerformSpinButtonClick(Me, SpinButtonItem.PreviousItem)
            AddHandler down.Click, Sub() Owner.PerformSpinButtonClick(Me, SpinButtonItem.NextItem)
            p.Controls.Add(down)
            p.Controls.Add(up)
            Return p
        End Function
    End Class

    ''' <summary>The buttons on one side of a text editor; adding one puts its control in the editor.</summary>
    Partial Public Class EditorButtonsCollection
        Inherits System.Collections.ObjectModel.Collection(Of EditorButtonBase)

        Private ReadOnly _owner As UltraTextEditor

        Friend Sub New(owner As UltraTextEditor)
            _owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, button As EditorButtonBase)
            MyBase.InsertItem(index, button)
            button.Owner = _owner
            button.ButtonControl = button.CreateControl()
            button.ButtonControl.Dock = DockStyle.Right
            button.ButtonControl.Visible = button.Visible
            _owner.Controls.Add(button.ButtonControl)
            button.Apply()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            _owner.Controls.Remove(Me(index).ButtonControl)
            MyBase.RemoveItem(index)
        End Sub
    End Class

    ''' <summary>
    ''' The base of the editors that host a WinForms edit control: Text is the inner control's text, and the
    ''' focus drives edit mode. Focus arriving raises BeforeEnterEditMode (Cancel leaves it out of edit mode)
    ''' and AfterEnterEditMode; focus leaving (or Editor.ExitEditMode) raises BeforeExitEditMode, whose Cancel
    ''' keeps the focus and the edit mode, then AfterExitEditMode. Keys, clicks and text changes of the inner
    ''' control are raised as the editor's own.
    ''' </summary>
    Partial Public MustInherit Class TextEditorControlBase
        Inherits UltraControlBase
        Implements ISupportInitialize, IProvidesEmbeddableEditor

        Friend ReadOnly Inner As Control
        Private _inEditMode As Boolean
        Private ReadOnly _appearance As New AppearanceLink(AddressOf ApplyAppearance)
        Private _editor As EmbeddableEditorBase

        Public Event BeforeEnterEditMode As CancelEventHandler
        Public Event AfterEnterEditMode As EventHandler
        Public Event BeforeExitEditMode As BeforeExitEditModeEventHandler
        Public Event AfterExitEditMode As EventHandler
        Public Event ValueChanged As EventHandler

        Protected Sub New(inner As Control)
            Me.Inner = inner
            inner.Dock = DockStyle.Fill
            Controls.Add(inner)
            MyBase.TabStop = False
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            AddHandler inner.Enter, Sub() EnterEditMode()
            AddHandler inner.MouseDown, Sub(s, e) If Not _inEditMode Then EnterEditMode()
            AddHandler inner.KeyPress, Sub(s, e)
                                           If Not _inEditMode Then EnterEditMode()
                                           OnKeyPress(e)
                                       End Sub
            AddHandler inner.Validating, Sub(s, e) If _inEditMode AndAlso Not ExitEditMode(False, True) Then e.Cancel = True
            AddHandler inner.TextChanged, Sub(s, e)
                                              OnTextChanged(e)
                                              RaiseEvent ValueChanged(Me, EventArgs.Empty)
                                          End Sub
            AddHandler inner.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler inner.KeyUp, Sub(s, e) OnKeyUp(e)
            AddHandler inner.Click, Sub(s, e) OnClick(e)
            AddHandler inner.DoubleClick, Sub(s, e) OnDoubleClick(e)
        End Sub

        Public Overrides Property Text As String
            Get
                Return If(Inner Is Nothing, MyBase.Text, Inner.Text)
            End Get
            Set(value As String)
                If Inner Is Nothing Then MyBase.Text = value Else Inner.Text = value
            End Set
        End Property

        ''' <summary>The back colour, given to the inner control too (a text box does not take its parent's).</summary>
        Public Overrides Property BackColor As Color
            Get
                Return MyBase.BackColor
            End Get
            Set(value As Color)
                MyBase.BackColor = value
                If Inner IsNot Nothing AndAlso value <> Color.Transparent Then Inner.BackColor = value
            End Set
        End Property

        Public Property BackColorInternal As Color
            Get
                Return BackColor
            End Get
            Set(value As Color)
                BackColor = value
            End Set
        End Property

        Public Property Appearance As AppearanceBase
            Get
                Return _appearance.Value
            End Get
            Set(value As AppearanceBase)
                _appearance.Value = value
            End Set
        End Property

        Protected Overridable Sub ApplyAppearance()
            _appearance.ApplyTo(Me)
        End Sub

        Public ReadOnly Property IsInEditMode As Boolean
            Get
                Return _inEditMode
            End Get
        End Property

        ''' <summary>The editor of the control: ExitEditMode leaves edit mode as leaving the control does.</summary>
        Public ReadOnly Property Editor As EmbeddableEditorBase Implements IProvidesEmbeddableEditor.Editor
            Get
                If _editor Is Nothing Then _editor = New ControlEditor(Me)
                Return _editor
            End Get
        End Property

        Private Sub EnterEditMode()
            If _inEditMode Then Return
            Dim e As New CancelEventArgs
            RaiseEvent BeforeEnterEditMode(Me, e)
            If e.Cancel Then Return
            _inEditMode = True
            RaiseEvent AfterEnterEditMode(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Leaves edit mode; False when BeforeExitEditMode cancelled it (and forceExit is False).</summary>
        Friend Function ExitEditMode(forceExit As Boolean, applyChanges As Boolean) As Boolean
            If Not _inEditMode Then Return True
            Dim e As New BeforeExitEditModeEventArgs(forceExit, Not applyChanges)
            RaiseEvent BeforeExitEditMode(Me, e)
            If e.Cancel AndAlso Not forceExit Then Return False
            _inEditMode = False
            RaiseEvent AfterExitEditMode(Me, EventArgs.Empty)
            Return True
        End Function

        Public Shadows Function Focus() As Boolean
            Return Inner.Focus()
        End Function

        ''' <summary>Whether tabbing stops in the editor (its inner control).</summary>
        Public Shadows Property TabStop As Boolean
            Get
                Return Inner.TabStop
            End Get
            Set(value As Boolean)
                Inner.TabStop = value
            End Set
        End Property

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Inner.Focus()
        End Sub

        Public Property UseFlatMode As DefaultableBoolean
        Public Property UseOsThemes As DefaultableBoolean

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>The editor an editor control hands out: it edits through the control itself.</summary>
        Private Class ControlEditor
            Inherits EmbeddableEditorBase

            Private ReadOnly _owner As TextEditorControlBase

            Public Sub New(owner As TextEditorControlBase)
                _owner = owner
            End Sub

            Public Overrides Function ExitEditMode(forceExit As Boolean, applyChanges As Boolean) As Boolean
                Return _owner.ExitEditMode(forceExit, applyChanges)
            End Function

            Public Overrides ReadOnly Property IsInEditMode As Boolean
                Get
                    Return _owner.IsInEditMode
                End Get
            End Property

            Public Overrides ReadOnly Property CurrentEditText As String
                Get
                    Return If(_owner.IsInEditMode, _owner.Text, "")
                End Get
            End Property

            Public Overrides Function CanEditType(type As Type) As Boolean
                Return True
            End Function

            Public Overrides ReadOnly Property CanFocus As Boolean
                Get
                    Return True
                End Get
            End Property

            Public Overrides Function Focus() As Boolean
                Return _owner.Focus()
            End Function

            Public Overrides ReadOnly Property Focused As Boolean
                Get
                    Return _owner.Inner.Focused
                End Get
            End Property
        End Class
    End Class

    ''' <summary>A text box with buttons on its right (editor buttons, spin arrows) and the edit-mode events.</summary>
    Partial Public Class UltraTextEditor
        Inherits TextEditorControlBase

        Public Event EditorButtonClick As EditorButtonEventHandler
        Public Event EditorSpinButtonClick As SpinButtonClickEventHandler

        Public Sub New()
            MyBase.New(New TextBox With {.BorderStyle = Windows.Forms.BorderStyle.FixedSingle})
            ButtonsRight = New EditorButtonsCollection(Me)
        End Sub

        Private ReadOnly Property Box As TextBox
            Get
                Return DirectCast(Inner, TextBox)
            End Get
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property ButtonsRight As EditorButtonsCollection

        ''' <summary>Raises EditorButtonClick; context is what is being edited (the editor itself, or a grid cell).</summary>
        Friend Sub PerformEditorButtonClick(button As EditorButtonBase, context As Object)
            RaiseEvent EditorButtonClick(Me, New EditorButtonEventArgs(button, context))
        End Sub

        Friend Sub PerformSpinButtonClick(button As SpinEditorButton, buttonType As SpinButtonItem)
            RaiseEvent EditorSpinButtonClick(Me, New SpinButtonClickEventArgs(button, buttonType))
        End Sub

        ''' <summary>The text as a value (Nothing and DBNull give an empty text).</summary>
        Public Property Value As Object
            Get
                Return Text
            End Get
            Set(value As Object)
                Text = If(value Is Nothing OrElse IsDBNull(value), "", value.ToString())
            End Set
        End Property

        Protected Overrides Sub ApplyAppearance()
            MyBase.ApplyAppearance()
            Dim a = Appearance.TextHAlign
            If a <> HAlign.Default Then Box.TextAlign = If(a = HAlign.Right, HorizontalAlignment.Right, If(a = HAlign.Center, HorizontalAlignment.Center, HorizontalAlignment.Left))
        End Sub

        ''' <summary>The image list that the buttons' appearances index.</summary>
        Public Property ImageList As ImageList
            Get
                Return _imageList
            End Get
            Set(value As ImageList)
                _imageList = value
                For Each b In ButtonsRight
                    b.Apply()
                Next
            End Set
        End Property
        Private _imageList As ImageList

        Public Sub SelectAll()
            Box.SelectAll()
        End Sub

        Public Property SelectedText As String
            Get
                Return Box.SelectedText
            End Get
            Set(value As String)
                Box.SelectedText = value
            End Set
        End Property

        Public Property SelectionStart As Integer
            Get
                Return Box.SelectionStart
            End Get
            Set(value As Integer)
                Box.SelectionStart = value
            End Set
        End Property

        Public Property SelectionLength As Integer
            Get
                Return Box.SelectionLength
            End Get
            Set(value As Integer)
                Box.SelectionLength = value
            End Set
        End Property

        Public ReadOnly Property TextLength As Integer
            Get
                Return Box.TextLength
            End Get
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return Box.ReadOnly
            End Get
            Set(value As Boolean)
                Box.ReadOnly = value
            End Set
        End Property

        Public Property Multiline As Boolean
            Get
                Return Box.Multiline
            End Get
            Set(value As Boolean)
                Box.Multiline = value
            End Set
        End Property

        Public Property WordWrap As Boolean
            Get
                Return Box.WordWrap
            End Get
            Set(value As Boolean)
                Box.WordWrap = value
            End Set
        End Property

        Public Property AcceptsReturn As Boolean
            Get
                Return Box.AcceptsReturn
            End Get
            Set(value As Boolean)
                Box.AcceptsReturn = value
            End Set
        End Property

        Public Property AcceptsTab As Boolean
            Get
                Return Box.AcceptsTab
            End Get
            Set(value As Boolean)
                Box.AcceptsTab = value
            End Set
        End Property

        Public Property Scrollbars As ScrollBars
            Get
                Return Box.ScrollBars
            End Get
            Set(value As ScrollBars)
                Box.ScrollBars = value
            End Set
        End Property

        Public Property PasswordChar As Char
            Get
                Return Box.PasswordChar
            End Get
            Set(value As Char)
                Box.PasswordChar = value
            End Set
        End Property

        Public Property BorderStyle As UIElementBorderStyle
    End Class

    ''' <summary>
    ''' A combo box whose Items are value-list items (the text shown is DisplayText); Value is the chosen
    ''' item's DataValue, or the typed text. AfterCloseUp follows the closing of the list.
    ''' </summary>
    Partial Public Class UltraComboEditor
        Inherits TextEditorControlBase

        Public Event AfterCloseUp As EventHandler

        Public Sub New()
            MyBase.New(New ComboBox With {.FlatStyle = FlatStyle.Flat})
            AddHandler Items.ListChanged, Sub()
                                              Box.Items.Clear()
                                              Box.Items.AddRange(Items.ToArray())
                                          End Sub
            AddHandler Box.DropDownClosed, Sub() RaiseEvent AfterCloseUp(Me, EventArgs.Empty)
        End Sub

        Private ReadOnly Property Box As ComboBox
            Get
                Return DirectCast(Inner, ComboBox)
            End Get
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Items As New ValueListItemsCollection

        Public Property Value As Object
            Get
                Dim item = TryCast(Box.SelectedItem, ValueListItem)
                Return If(item IsNot Nothing AndAlso item.DisplayText = Text, item.DataValue, Text)
            End Get
            Set(value As Object)
                Dim item = Items.FirstOrDefault(Function(i) Equals(i.DataValue, value))
                If item IsNot Nothing Then
                    Box.SelectedItem = item
                Else
                    Box.SelectedIndex = -1
                    Text = If(value Is Nothing OrElse IsDBNull(value), "", value.ToString())
                End If
            End Set
        End Property

        Public Sub SelectAll()
            Box.SelectAll()
        End Sub

        Public Property ButtonAppearance As AppearanceBase
        Public Property DropDownButtonDisplayStyle As ButtonDisplayStyle
    End Class

    ''' <summary>A check box; BeforeCheckStateChanged, raised before a click changes it, may cancel the change.</summary>
    Partial Public Class UltraCheckEditor
        Inherits CheckBox
        Implements ISupportInitialize

        Public Event BeforeCheckStateChanged As CancelEventHandler

        Protected Overrides Sub OnClick(e As EventArgs)
            Dim c As New CancelEventArgs
            RaiseEvent BeforeCheckStateChanged(Me, c)
            If Not c.Cancel Then MyBase.OnClick(e)
        End Sub

        Public Property BackColorInternal As Color
            Get
                Return BackColor
            End Get
            Set(value As Color)
                BackColor = value
            End Set
        End Property

        Public Property UseFlatMode As DefaultableBoolean
        Public Property UseOsThemes As DefaultableBoolean

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' A set of radio buttons, one per item, stacked in rows as tall as their text and as wide as the set.
    ''' CheckedIndex/CheckedItem/Text give the chosen one (-1/Nothing for none); ValueChanged follows a change
    ''' made after initialization.
    ''' </summary>
    Partial Public Class UltraOptionSet
        Inherits Panel
        Implements ISupportInitialize

        Private _checkedIndex As Integer = -1
        Private _initializing As Boolean
        Private ReadOnly _radios As New List(Of RadioButton)

        Public Event ValueChanged As EventHandler

        Public Sub New()
            AddHandler Items.ListChanged, Sub() BuildRadios()
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Items As New ValueListItemsCollection

        Public Property CheckedIndex As Integer
            Get
                Return _checkedIndex
            End Get
            Set(value As Integer)
                If value = _checkedIndex Then Return
                _checkedIndex = value
                For i = 0 To _radios.Count - 1
                    _radios(i).Checked = (i = value)
                Next
                If Not _initializing Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>The checked item's text; setting it checks the item with that text.</summary>
        Public Overrides Property Text As String
            Get
                Return If(CheckedItem?.DisplayText, "")
            End Get
            Set(value As String)
                CheckedIndex = Items.ToList().FindIndex(Function(i) i.DisplayText = value)
            End Set
        End Property

        Public Property CheckedItem As ValueListItem
            Get
                Return If(_checkedIndex >= 0 AndAlso _checkedIndex < Items.Count, Items(_checkedIndex), Nothing)
            End Get
            Set(value As ValueListItem)
                CheckedIndex = Items.IndexOf(value)
            End Set
        End Property

        Private Sub BuildRadios()
            For Each r In _radios
                Controls.Remove(r)
                r.Dispose()
            Next
            _radios.Clear()
            For i = 0 To Items.Count - 1
                Dim index = i
                Dim r As New RadioButton With {.Text = Items(i).DisplayText, .Checked = (i = _checkedIndex)}
                AddHandler r.CheckedChanged, Sub() If r.Checked Then CheckedIndex = index
                _radios.Add(r)
                Controls.Add(r)
            Next
            PlaceRadios()
        End Sub

        Private Sub PlaceRadios()
            Dim y = 2
            For Each r In _radios
                r.SetBounds(2, y, ClientSize.Width - 2, TextRenderer.MeasureText(r.Text, Font).Height)
                y += r.Height + ItemSpacingVertical
            Next
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            PlaceRadios()
        End Sub

        Public Property ItemSpacingVertical As Integer
        Public Property ItemAppearance As AppearanceBase
        Public Shadows Property BorderStyle As UIElementBorderStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
        End Sub
    End Class

End Namespace
