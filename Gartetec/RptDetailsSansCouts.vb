Imports CrystalDecisions.CrystalReports.Engine
''' <summary>
''' Typed wrapper for the report RptDetailsSansCouts.rpt, the detailed estimate without costs (menu key
''' EvalCoutsSansCouts): rooms and activities with their quantities only.
''' </summary>
Public Class RptDetailsSansCouts
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "RptDetailsSansCouts.rpt"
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
            Return "Gartetec.RptDetailsSansCouts.rpt"
        End Get
        Set(ByVal Value As String)
            ' Do nothing
        End Set
    End Property

End Class
