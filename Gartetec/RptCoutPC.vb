Imports CrystalDecisions.CrystalReports.Engine
''' <summary>
''' Typed wrapper for the report RptCoutPC.rpt, the costs per room and level (menu key CoutPC), read
''' after facade.calculeCoutPC has written each node's totals.
''' </summary>
Public Class RptCoutPC
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "RptCoutPC.rpt"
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
            Return "Gartetec.RptCoutPC.rpt"
        End Get
        Set(ByVal Value As String)
            ' Do nothing
        End Set
    End Property

End Class
