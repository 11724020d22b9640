Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

''' <summary>
''' Report-server factory for SubRptActivites. The Component base provides the Site that is copied
''' onto each new report.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedSubRptActivites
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
            ' Always True; the setter ignores assignments, so caching cannot be switched off
            ' through this property.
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
        ' Builds a fresh SubRptActivites on every call, so its three parameters can be set per
        ' request without touching another caller's instance.
        Dim rpt As SubRptActivites = New SubRptActivites()
        rpt.Site = Site
        Return rpt
    End Function

    '''<summary>
    ''' This method is added for customizing the cache key by the users
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' Returning Nothing leaves the cache key uncustomized.
        Return Nothing
    End Function
End Class
