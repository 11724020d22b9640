Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

''' <summary>
''' Report-server factory for SubRptDimensions. The toolbox icon is taken from the assembly that
''' defines ExportOptions.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedSubRptDimensions
    Inherits Component     'Remove the base class if you do not want to have this report cached on the server
    Implements ICachedReport

    Public Sub New()
    End Sub

    '''<summary>
    ''' This property is used by the server to determine
    ''' if results can be cached.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(Value As Boolean)
            ' do nothing
        End Set
    End Property

    '''<summary>
    ''' Return true if DBLogon info should be shared
    ''' with all instances on the report
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' Each report instance keeps its own database logon. Sharing is off, and the setter
            ' cannot turn it on.
            Return False
        End Get
        Set(Value As Boolean)
            ' do nothing
        End Set
    End Property

    '''<summary>
    ''' This property indicates how long the report cache results would be kept on the server.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(Value As TimeSpan)
            'do nothing
        End Set
    End Property

    '''<summary>
    ''' This returns an instance of report which is thread safe.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        ' Built fresh on every call, so no two callers hold the same report.
        Dim rpt As SubRptDimensions = New SubRptDimensions()
        ' Site is inherited from Component; if the base class is removed, this line no longer
        ' compiles.
        rpt.Site = Site
        Return rpt
    End Function

    '''<summary>
    ''' This method is added for customizing the cache key by the users
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Return Nothing
    End Function
End Class
