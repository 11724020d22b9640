' Stand-in for the Infragistics calc manager's and formula builder's resource customizers (not to be had here): texts
' that the program puts in place of the built-in ones, by key.
Namespace Infragistics.Win.UltraWinCalcManager

    ''' <summary>Texts set by key in place of the built-in ones.</summary>
    Public Class ResourceCustomizer
        Private ReadOnly _strings As New Dictionary(Of String, String)

        Public Sub SetCustomizedString(name As String, value As String)
            _strings(name) = value
        End Sub

        ''' <summary>The text set for the key, else the built-in one.</summary>
        Friend Function GetString(name As String, builtIn As String) As String
            Dim s As String = Nothing
            Return If(_strings.TryGetValue(name, s), s, builtIn)
        End Function
    End Class

    ''' <summary>The calc manager's texts (operand categories of the formula builder).</summary>
    Public NotInheritable Class Resources
        Private Sub New()
        End Sub

        Public Shared ReadOnly Property Customizer As New ResourceCustomizer()
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinCalcManager.FormulaBuilder

    ''' <summary>The formula builder dialog's texts.</summary>
    Public NotInheritable Class Resources
        Private Sub New()
        End Sub

        Public Shared ReadOnly Property Customizer As New ResourceCustomizer()
    End Class

End Namespace
