Imports CrystalDecisions.CrystalReports.Engine
''' <summary>
''' Typed wrapper for the report RptCategsDivs.rpt, the costs by category, room by room (menu key
''' CategDivRpt).
''' </summary>
Public Class RptCategsDivs
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "RptCategsDivs.rpt"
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
            Return "Gartetec.RptCategsDivs.rpt"
        End Get
        Set(ByVal Value As String)
            ' Do nothing
        End Set
    End Property

End Class
