' Stand-in for the outside control library's calculator namespace (declared below; not to be had here): a working
' four-operation calculator control, and a drop-down button that opens one.
Imports System.ComponentModel
Imports System.Globalization
Imports Infragistics.Win.UltraWinEditors

Namespace Infragistics.Win.UltraWinEditors.UltraWinCalc

    ''' <summary>A calculator key: Key is what it does ("0".."9", ".", "+", "-", "*", "/", "=", "C", "CE", "Back"), Text what it shows.</summary>
    Partial Public Class CalculatorButton
        Public Sub New()
        End Sub

        Public Sub New(buttonType As Integer)
        End Sub

        Friend Sub New(key As String, text As String)
            Me.Key = key
            Me.Text = text
        End Sub

        Public Property Key As String
        Public Property Text As String
        ''' <summary>A keyboard key (a Keys value) that pushes the button; 0 for none.</summary>
        Public Property KeyCodeValue As Integer
        Public Property KeyCodeAlternateValue As Integer
    End Class

    ''' <summary>A calculator's keys; adding one whose Key is already there replaces that one.</summary>
    Partial Public Class CalculatorButtonsCollection
        Inherits System.Collections.ObjectModel.Collection(Of CalculatorButton)

        Friend Event Changed As EventHandler

        Public Sub AddRange(buttons As CalculatorButton())
            For Each b In buttons
                Dim i = IndexOf(Me.FirstOrDefault(Function(x) x.Key = b.Key))
                If i >= 0 Then Me(i) = b Else Add(b)
            Next
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class CalculatorButtonEventArgs
        Inherits EventArgs

        Public Sub New(button As CalculatorButton)
            Me.Button = button
        End Sub

        Public ReadOnly Property Button As CalculatorButton
    End Class

    Public Delegate Sub CalculatorButtonEventHandler(sender As Object, e As CalculatorButtonEventArgs)

    ''' <summary>
    ''' A calculator: a display over a pad of keys, worked with the mouse or the keyboard (digits, . or ,, + - * /,
    ''' = or Enter, Backspace, Escape clears, Delete clears the entry). DisplayValue is the number shown.
    ''' AfterButtonClicked follows every key pushed.
    ''' </summary>
    Partial Public Class UltraCalculator
        Inherits UltraControlBase
        Implements ISupportInitialize

        Private ReadOnly _display As New Label With {.Dock = DockStyle.Top, .TextAlign = ContentAlignment.MiddleRight, .BorderStyle = BorderStyle.FixedSingle}
        Private ReadOnly _pad As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 5, .RowCount = 4}
        Private ReadOnly _appearance As New AppearanceLink(Sub() _appearance.ApplyTo(Me))
        Private _entry As String = "0"
        Private _acc As Decimal
        Private _op As String
        Private _newEntry As Boolean = True

        Public Event AfterButtonClicked As CalculatorButtonEventHandler

        Public Sub New()
            For Each k In {"7", "8", "9", "/", "C", "4", "5", "6", "*", "CE", "1", "2", "3", "-", "Back", "0", ".", "=", "+"}
                Buttons.Add(New CalculatorButton(k, If(k = "Back", "←", k)))
            Next
            For i = 0 To 4
                _pad.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 20))
                If i < 4 Then _pad.RowStyles.Add(New RowStyle(SizeType.Percent, 25))
            Next
            AddHandler Buttons.Changed, Sub() BuildPad()
            _display.Height = Font.Height * 2
            Controls.Add(_pad)
            Controls.Add(_display)
            BuildPad()
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Buttons As New CalculatorButtonsCollection

        Public Property Appearance As AppearanceBase
            Get
                Return _appearance.Value
            End Get
            Set(value As AppearanceBase)
                _appearance.Value = value
            End Set
        End Property

        ''' <summary>The number shown.</summary>
        Public ReadOnly Property DisplayValue As Decimal
            Get
                Return Decimal.Parse(_entry, CultureInfo.InvariantCulture)
            End Get
        End Property

        ''' <summary>Clears the entry, the pending operation and the display.</summary>
        Public Sub Clear()
            _entry = "0"
            _acc = 0
            _op = Nothing
            _newEntry = True
            ShowEntry()
        End Sub

        ''' <summary>Pushes the key with the given Key, as a click on it does.</summary>
        Public Sub PushButton(key As String)
            Dim b = Buttons.FirstOrDefault(Function(x) x.Key = key)
            If b IsNot Nothing Then Push(b)
        End Sub

        Private Sub Push(b As CalculatorButton)
            Select Case b.Key
                Case "0" To "9"
                    If _newEntry Then _entry = "0"
                    _newEntry = False
                    _entry = If(_entry = "0", b.Key, _entry & b.Key)
                Case "."
                    If _newEntry Then _entry = "0"
                    _newEntry = False
                    If Not _entry.Contains(".") Then _entry &= "."
                Case "+", "-", "*", "/"
                    If _op IsNot Nothing AndAlso Not _newEntry Then Compute()
                    _acc = DisplayValue
                    _op = b.Key
                    _newEntry = True
                Case "="
                    If _op IsNot Nothing Then Compute()
                    _op = Nothing
                    _newEntry = True
                Case "C"
                    Clear()
                Case "CE"
                    _entry = "0"
                    _newEntry = True
                Case "Back"
                    If Not _newEntry Then _entry = If(_entry.Length > 1, _entry.Substring(0, _entry.Length - 1), "0")
                    If _entry = "-" Then _entry = "0"
            End Select
            ShowEntry()
            RaiseEvent AfterButtonClicked(Me, New CalculatorButtonEventArgs(b))
        End Sub

        ''' <summary>Applies the pending operation to the accumulator and the entry (a division by zero gives 0).</summary>
        Private Sub Compute()
            Dim v = DisplayValue
            Dim r As Decimal
            Select Case _op
                Case "+" : r = _acc + v
                Case "-" : r = _acc - v
                Case "*" : r = _acc * v
                Case "/" : r = If(v = 0, 0, _acc / v)
            End Select
            _entry = Math.Round(r, 10).ToString("0.##########", CultureInfo.InvariantCulture)
        End Sub

        Private Sub ShowEntry()
            Dim sep = Buttons.FirstOrDefault(Function(x) x.Key = ".")?.Text
            _display.Text = _entry.Replace(".", If(sep, "."))
        End Sub

        Private Sub BuildPad()
            _pad.Controls.Clear()
            For Each b In Buttons
                Dim cb = b
                Dim btn As New NoFocusButton With {.Text = b.Text, .Dock = DockStyle.Fill, .FlatStyle = FlatStyle.Standard}
                AddHandler btn.Click, Sub() Push(cb)
                _pad.Controls.Add(btn)
            Next
            ShowEntry()
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled Then Return
            Dim b = Buttons.FirstOrDefault(Function(x) x.KeyCodeValue <> 0 AndAlso (x.KeyCodeValue = e.KeyCode OrElse x.KeyCodeAlternateValue = e.KeyCode))
            If b IsNot Nothing Then
                Push(b)
                e.SuppressKeyPress = True
            Else
                Dim key = If(e.KeyCode = Keys.Enter, "=", If(e.KeyCode = Keys.Back, "Back", If(e.KeyCode = Keys.Escape, "C", If(e.KeyCode = Keys.Delete, "CE", Nothing))))
                If key IsNot Nothing Then PushButton(key)
            End If
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled Then Return
            If "0123456789+-*/=".Contains(e.KeyChar) Then PushButton(e.KeyChar) Else If e.KeyChar = "."c OrElse e.KeyChar = ","c Then PushButton(".")
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A drop-down button that opens a calculator under itself (DropDown); its keys are the calculator's.</summary>
    Partial Public Class UltraCalculatorDropDown
        Inherits UltraControlBase
        Implements ISupportInitialize

        Private ReadOnly _calc As New UltraCalculator With {.Size = New Size(200, 180)}
        Private ReadOnly _drop As New ToolStripDropDown With {.Padding = Padding.Empty}
        Private ReadOnly _appearance As New AppearanceLink(Sub() _appearance.ApplyTo(Me))

        Public Sub New()
            Dim b As New NoFocusButton With {.Text = "▼", .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericSansSerif, 6)}
            AddHandler b.Click, Sub() DropDown()
            Controls.Add(b)
            _drop.Items.Add(New ToolStripControlHost(_calc) With {.Margin = Padding.Empty, .Padding = Padding.Empty})
            AddHandler _calc.KeyDown, Sub(s, e) OnKeyDown(e)
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Buttons As CalculatorButtonsCollection
            Get
                Return _calc.Buttons
            End Get
        End Property

        Public Property Appearance As AppearanceBase
            Get
                Return _appearance.Value
            End Get
            Set(value As AppearanceBase)
                _appearance.Value = value
            End Set
        End Property

        ''' <summary>
        ''' In this stub the value is only stored, and the drop-down button always fills the whole
        ''' control; in the library it sets which side of the control the button sits on.
        ''' </summary>
        Public Property DropDownButtonAlignment As ButtonAlignment

        ''' <summary>Opens the calculator under the control, with the focus in it.</summary>
        Public Sub DropDown()
            _drop.Show(Me, New Point(0, Height))
            _calc.Focus()
        End Sub

        Public Sub PushButton(key As String)
            _calc.PushButton(key)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
