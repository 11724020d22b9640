' Stand-in for Infragistics' UltraCalcManager (not to be had here): a component that computes formulas over named
' references, controls (through their CalcSettings) and grid columns, with the evaluator of CalcEngine.vb.
Imports System.ComponentModel
Imports System.Globalization
Imports Infragistics.Win.CalcEngine

Namespace Infragistics.Win.UltraWinCalcManager

    ''' <summary>Where a control's error icon would go; the stand-in shows none.</summary>
    Public Enum CalcErrorIconAlignment
        [Default] = 0
    End Enum

    ''' <summary>Raised when a formula given to the manager does not parse; DisplayErrorMessage = False hides its message box.</summary>
    Public Class FormulaSyntaxErrorEventArgs
        Inherits EventArgs

        Public Property DisplayErrorMessage As Boolean = True
    End Class

    ''' <summary>
    ''' Computes formulas. References in brackets name a named reference ([//_Hauteur]; its formula is computed in turn,
    ''' a cycle gives an error) or a control registered with a CalcSettings name (its formula's result, else the value
    ''' of its property). ReCalc writes each control's formula result into its CalcSettings property.
    ''' </summary>
    Public Class UltraCalcManager
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly _settings As New Dictionary(Of Control, CalcSettings)
        ''' <summary>Names being computed, to catch a reference that leads back to itself.</summary>
        Private ReadOnly _computing As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

        Public Event FormulaSyntaxError As EventHandler(Of FormulaSyntaxErrorEventArgs)

        Public Sub New()
            NamedReferences = New NamedReferencesCollection(Me)
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public Property ContainingControl As ContainerControl
        Public ReadOnly Property NamedReferences As NamedReferencesCollection

        ''' <summary>The control's settings; a control not yet registered gets empty ones.</summary>
        Public Function GetCalcSettings(control As Control) As CalcSettings
            If Not _settings.ContainsKey(control) Then SetCalcSettings(control, New CalcSettings("", Nothing, "", "", CalcErrorIconAlignment.Default, Nothing))
            Return _settings(control)
        End Function

        Public Sub SetCalcSettings(control As Control, settings As CalcSettings)
            _settings(control) = settings
            settings.Manager = Me
            CheckSyntax(settings.Formula)
        End Sub

        ''' <summary>Values are read afresh at each calculation, so there is nothing cached to drop.</summary>
        Public Sub NotifyValueChanged(control As Control)
        End Sub

        ''' <summary>
        ''' Computes every control's formula and writes the result (as the settings' data type) into the control's
        ''' property; a formula that gives an error writes the settings' default value, if any.
        ''' </summary>
        Public Sub ReCalc()
            For Each pair In _settings.ToList()
                Dim s = pair.Value
                If String.IsNullOrEmpty(s.Formula) Then Continue For
                Dim result = ComputeName(s.Name, s.Formula)
                Dim value = If(result.IsError, s.DefaultValue, result.Value)
                If value Is Nothing Then Continue For
                If s.DataType IsNot Nothing Then value = Convert.ChangeType(value, s.DataType, CultureInfo.InvariantCulture)
                CallByName(pair.Key, s.ValueProperty, CallType.Let, value)
            Next
        End Sub

        Public Function Calculate(formula As String) As UltraCalcValue
            Dim v = EvaluateFormula(formula, AddressOf Resolve)
            Return If(TypeOf v Is UltraCalcValue, CType(v, UltraCalcValue), New UltraCalcValue(v))
        End Function

        ''' <summary>
        ''' Computes a formula whose references (the text inside the brackets) are given by resolve: a number or text,
        ''' Nothing/DBNull/blank for 0; a resolve that throws means an unknown name. Returns the Double result, or an
        ''' UltraCalcValue with IsError for a syntax or value error. Grids compute their column formulas with it.
        ''' </summary>
        Public Shared Function EvaluateFormula(formula As String, resolve As Func(Of String, Object)) As Object
            Try
                Return FormulaEvaluator.Evaluate(formula, resolve)
            Catch ex As FormatException
                Return New UltraCalcValue(ex.Message, True)
            End Try
        End Function

        ''' <summary>Raises FormulaSyntaxError (then shows the message unless a handler hid it) when the formula does not parse.</summary>
        Friend Sub CheckSyntax(formula As String)
            Dim message = FormulaEvaluator.SyntaxErrorOf(formula)
            If message Is Nothing Then Return
            Dim e As New FormulaSyntaxErrorEventArgs()
            RaiseEvent FormulaSyntaxError(Me, e)
            If e.DisplayErrorMessage Then MessageBox.Show(message, "Formula")
        End Sub

        ''' <summary>The controls registered with a name, for the formula builder.</summary>
        Friend Function NamedControls() As IEnumerable(Of String)
            Return _settings.Values.Select(Function(s) s.Name).Where(Function(n) Not String.IsNullOrEmpty(n))
        End Function

        Private Function Resolve(name As String) As Object
            Dim r = NamedReferences.Find(name)
            If r IsNot Nothing Then Return ComputeName(r.Name, r.Formula)
            For Each pair In _settings
                If Not String.Equals(pair.Value.Name, name, StringComparison.OrdinalIgnoreCase) Then Continue For
                If String.IsNullOrEmpty(pair.Value.Formula) Then Return CallByName(pair.Key, pair.Value.ValueProperty, CallType.Get)
                Return ComputeName(name, pair.Value.Formula)
            Next
            Return New UltraCalcValue("#REF!", True)
        End Function

        ''' <summary>Computes the formula of the named item; an item met again while it is being computed is a cycle.</summary>
        Private Function ComputeName(name As String, formula As String) As UltraCalcValue
            If Not _computing.Add(If(name, "")) Then Return New UltraCalcValue("#CIRCULARITY!", True)
            Try
                Return Calculate(formula)
            Finally
                _computing.Remove(If(name, ""))
            End Try
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
