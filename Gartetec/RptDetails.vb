Imports CrystalDecisions.CrystalReports.Engine
''' <summary>
''' Typed wrapper for the report RptDetails.rpt, the detailed cost estimate (menu key EvalCouts and its
''' variants): rooms and levels in tree order with their activities and cost lines.
''' </summary>
Public Class RptDetails
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "RptDetails.rpt"
        End Get
        Set(ByVal Value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Must match the embedded resource's namespace-qualified name.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Gartetec.RptDetails.rpt"
        End Get
        Set(ByVal Value As String)
            ' Do nothing
        End Set
    End Property

End Class
