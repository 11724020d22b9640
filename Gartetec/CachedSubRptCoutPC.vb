Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

''' <summary>
''' Lets a report server cache SubRptCoutPC output. CreateReport reads Site from the Component base,
''' so that line depends on the inheritance.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedSubRptCoutPC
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
            ' The setter ignores values, so the timeout is always the library's default constant.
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
        ' Creates a new instance per call, never a shared one.
        Dim rpt As SubRptCoutPC = New SubRptCoutPC()
        rpt.Site = Site
        Return rpt
    End Function

    '''<summary>
    ''' This method is added for customizing the cache key by the users
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' Returning Nothing provides no custom cache key, so the server's default keying applies.
        Return Nothing
    End Function
End Class
