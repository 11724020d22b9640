' Stand-in for Infragistics' CalcSettings (not to be had here): a control's formula and where its result goes.
Imports Infragistics.Win.CalcEngine

Namespace Infragistics.Win.UltraWinCalcManager

    ''' <summary>
    ''' A control's part in the calc manager: the name formulas reference it by, its formula, the property that receives
    ''' the result (Text when none is named), the result's type and the value written when the formula gives an error.
    ''' </summary>
    Public Class CalcSettings
        Implements IFormulaProvider

        Private _formula As String

        Public Sub New(name As String, defaultValue As Object, formula As String, propertyName As String, errorIconAlignment As CalcErrorIconAlignment, dataType As Type)
            Me.Name = name
            Me.DefaultValue = defaultValue
            _formula = formula
            Me.PropertyName = propertyName
            Me.DataType = dataType
        End Sub

        Friend ReadOnly Property Name As String
        Friend ReadOnly Property DefaultValue As Object
        Friend ReadOnly Property PropertyName As String
        Friend ReadOnly Property DataType As Type
        Friend Property Manager As UltraCalcManager

        Friend ReadOnly Property ValueProperty As String
            Get
                Return If(String.IsNullOrEmpty(PropertyName), "Text", PropertyName)
            End Get
        End Property

        ''' <summary>Setting it on registered settings checks its syntax (FormulaSyntaxError).</summary>
        Public Property Formula As String Implements IFormulaProvider.Formula
            Get
                Return _formula
            End Get
            Set(value As String)
                _formula = value
                If Manager IsNot Nothing Then Manager.CheckSyntax(value)
            End Set
        End Property

        Public ReadOnly Property CalcManager As UltraCalcManager Implements IFormulaProvider.CalcManager
            Get
                Return Manager
            End Get
        End Property
    End Class

End Namespace
