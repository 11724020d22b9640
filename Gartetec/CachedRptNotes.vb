Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

''' <summary>
''' Factory component that lets a report server cache RptNotes results. It inherits Component for
''' the Site that CreateReport forwards.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedRptNotes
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
            ' False, so each report instance keeps its own database logon instead of sharing one.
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
        ' Each call builds a new RptNotes, so callers never share an instance.
        Dim rpt As RptNotes = New RptNotes()
        rpt.Site = Site
        Return rpt
    End Function

    '''<summary>
    ''' This method is added for customizing the cache key by the users
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' Returning Nothing adds no custom cache key, so caching relies on the server's default
        ' key.
        Return Nothing
    End Function
End Class
