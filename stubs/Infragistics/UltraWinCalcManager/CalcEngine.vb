' Stand-in for the Infragistics calculation engine (Infragistics.Win.CalcEngine, not to be had here): the value type,
' the formula provider interface and a small recursive-descent evaluator.
Imports System.Globalization
Imports System.Text
Imports Infragistics.Win.UltraWinCalcManager

Namespace Infragistics.Win.CalcEngine

    ''' <summary>
    ''' The result of a calculation: a value (a Double for arithmetic), or an error (IsError) whose Value is the error's
    ''' text (e.g. "#REF!", "#DIV/0!" or a syntax error's message).
    ''' </summary>
    Public Class UltraCalcValue
        Public Sub New(value As Object, Optional isError As Boolean = False)
            Me.Value = value
            Me.IsError = isError
        End Sub

        Public ReadOnly Property Value As Object
        Public ReadOnly Property IsError As Boolean
    End Class

    ''' <summary>Something that holds a formula: a named reference or a control's CalcSettings.</summary>
    Public Interface IFormulaProvider
        Property Formula As String
        ''' <summary>The calc manager the formula belongs to (Nothing while it belongs to none).</summary>
        ReadOnly Property CalcManager As UltraCalcManager
    End Interface

    ''' <summary>
    ''' Evaluates one formula by recursive descent: sum = product {(+|-) product}; product = factor {(*|/) factor};
    ''' factor = (+|-) factor | number | [reference] | (sum). Numbers take '.' as decimal separator. A reference's text
    ''' (backslash escapes removed, a leading "//" dropped) goes to the resolve function. A syntax error throws a
    ''' FormatException; a value error (unknown reference, text that is no number, division by zero) gives an error
    ''' UltraCalcValue, which carries through the arithmetic.
    ''' </summary>
    Friend Class FormulaEvaluator
        Private ReadOnly _text As String
        Private ReadOnly _resolve As Func(Of String, Object)
        Private _pos As Integer

        Private Sub New(text As String, resolve As Func(Of String, Object))
            _text = text
            _resolve = resolve
        End Sub

        ''' <summary>Returns a Double, or an UltraCalcValue with IsError.</summary>
        Friend Shared Function Evaluate(formula As String, resolve As Func(Of String, Object)) As Object
            Dim ev As New FormulaEvaluator(If(formula, ""), resolve)
            Dim result = ev.ParseSum()
            ev.SkipSpaces()
            If ev._pos < ev._text.Length Then Throw ev.SyntaxError()
            Return result
        End Function

        ''' <summary>The syntax error's message, or Nothing when the formula is empty or well formed.</summary>
        Friend Shared Function SyntaxErrorOf(formula As String) As String
            If String.IsNullOrWhiteSpace(formula) Then Return Nothing
            Try
                Evaluate(formula, Function(name) 0.0)
                Return Nothing
            Catch ex As FormatException
                Return ex.Message
            End Try
        End Function

        ''' <summary>A number, Nothing, DBNull or blank text (0) as a Double; anything else gives a #VALUE! error.</summary>
        Friend Shared Function ToNumber(v As Object) As Object
            If TypeOf v Is UltraCalcValue Then
                If CType(v, UltraCalcValue).IsError Then Return v
                v = CType(v, UltraCalcValue).Value
            End If
            If v Is Nothing OrElse v Is DBNull.Value OrElse (TypeOf v Is String AndAlso CStr(v).Trim() = "") Then Return 0.0
            Dim d As Double
            If TypeOf v Is String Then
                If Double.TryParse(CStr(v), NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return d
            ElseIf TypeOf v Is IConvertible AndAlso Not TypeOf v Is DateTime Then
                Return Convert.ToDouble(v, CultureInfo.InvariantCulture)
            End If
            Return New UltraCalcValue("#VALUE!", True)
        End Function

        Private Function ParseSum() As Object
            Dim left = ParseProduct()
            Do
                Dim op = NextOperator("+-")
                If op = Nothing Then Return left
                left = Apply(op, left, ParseProduct())
            Loop
        End Function

        Private Function ParseProduct() As Object
            Dim left = ParseFactor()
            Do
                Dim op = NextOperator("*/")
                If op = Nothing Then Return left
                left = Apply(op, left, ParseFactor())
            Loop
        End Function

        Private Function ParseFactor() As Object
            SkipSpaces()
            If _pos >= _text.Length Then Throw SyntaxError()
            Dim c = _text(_pos)
            If c = "-"c OrElse c = "+"c Then
                _pos += 1
                Dim v = ParseFactor()
                Return If(c = "+"c, v, Apply("-"c, 0.0, v))
            ElseIf c = "("c Then
                _pos += 1
                Dim v = ParseSum()
                SkipSpaces()
                If _pos >= _text.Length OrElse _text(_pos) <> ")"c Then Throw SyntaxError()
                _pos += 1
                Return v
            ElseIf c = "["c Then
                Return Resolve(ReadReference())
            ElseIf Char.IsDigit(c) OrElse c = "."c Then
                Dim start = _pos
                Do While _pos < _text.Length AndAlso (Char.IsDigit(_text(_pos)) OrElse _text(_pos) = "."c)
                    _pos += 1
                Loop
                Dim d As Double
                If Double.TryParse(_text.Substring(start, _pos - start), NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture, d) Then Return d
                _pos = start
            End If
            Throw SyntaxError()
        End Function

        ''' <summary>Reads "[name]" from the current '[': a backslash takes the next character as it is.</summary>
        Private Function ReadReference() As String
            Dim name As New StringBuilder()
            _pos += 1
            Do
                If _pos >= _text.Length Then Throw SyntaxError()
                Dim c = _text(_pos)
                _pos += 1
                If c = "]"c Then Exit Do
                If c = "\"c AndAlso _pos < _text.Length Then c = _text(_pos) : _pos += 1
                name.Append(c)
            Loop
            Dim s = name.ToString().Trim()
            If s.StartsWith("//") Then s = s.Substring(2)
            If s = "" Then Throw SyntaxError()
            Return s
        End Function

        ''' <summary>The reference's value as a number; a resolve that fails means the name is unknown (#REF!).</summary>
        Private Function Resolve(name As String) As Object
            Dim v As Object
            Try
                v = _resolve(name)
            Catch ex As Exception
                Return New UltraCalcValue("#REF!", True)
            End Try
            Return ToNumber(v)
        End Function

        Private Shared Function Apply(op As Char, a As Object, b As Object) As Object
            If TypeOf a Is UltraCalcValue Then Return a
            If TypeOf b Is UltraCalcValue Then Return b
            Dim x = CDbl(a), y = CDbl(b)
            Select Case op
                Case "+"c : Return x + y
                Case "-"c : Return x - y
                Case "*"c : Return x * y
            End Select
            If y = 0 Then Return New UltraCalcValue("#DIV/0!", True)
            Return x / y
        End Function

        Private Function NextOperator(ops As String) As Char
            SkipSpaces()
            If _pos < _text.Length AndAlso ops.IndexOf(_text(_pos)) >= 0 Then _pos += 1 : Return _text(_pos - 1)
            Return Nothing
        End Function

        Private Sub SkipSpaces()
            Do While _pos < _text.Length AndAlso Char.IsWhiteSpace(_text(_pos))
                _pos += 1
            Loop
        End Sub

        Private Function SyntaxError() As FormatException
            If _pos >= _text.Length Then Return New FormatException("Syntax error: the formula """ & _text & """ ends too soon.")
            Return New FormatException("Syntax error at character " & (_pos + 1) & " of """ & _text & """: '" & _text(_pos) & "'.")
        End Function
    End Class

End Namespace
