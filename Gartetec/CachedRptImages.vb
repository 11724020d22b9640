Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

''' <summary>
''' Hands out RptImages instances so a report server can cache the results. The toolbox icon is read
''' from the assembly that defines ExportOptions.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedRptImages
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
        ' Builds a new report on every call, so no instance is shared between requests.
        Dim rpt As RptImages = New RptImages()
        ' Site comes from the Component base, which passes this component's container context to
        ' the report.
        rpt.Site = Site
        Return rpt
    End Function

    '''<summary>
    ''' This method is added for customizing the cache key by the users
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' Returning Nothing adds no custom cache key, so the server keeps its own key.
        Return Nothing
    End Function
End Class
