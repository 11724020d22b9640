Imports CrystalDecisions.CrystalReports.Engine
''' <summary>
''' Typed wrapper for the report RptDetailsSansCoutsNiQt.rpt, the detailed estimate without costs or
''' quantities (menu key EvalCoutsSansCoutsNiQt): rooms and the description of their activities.
''' </summary>
Public Class RptDetailsSansCoutsNiQt
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "RptDetailsSansCoutsNiQt.rpt"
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
            Return "Gartetec.RptDetailsSansCoutsNiQt.rpt"
        End Get
        Set(ByVal Value As String)
            ' Do nothing
        End Set
    End Property

End Class
