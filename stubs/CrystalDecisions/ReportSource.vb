' Stand-in for the report renderer's report-caching contract (CrystalDecisions.ReportSource), which the
' project's Cached*.vb classes implement. Nothing caches here: the members only have to exist.
Namespace CrystalDecisions.ReportSource

    ''' <summary>A component that creates a report on request and says how long it may be cached.</summary>
    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(request As RequestContext) As String
    End Interface

    ''' <summary>The request a cache key is made for.</summary>
    Public Class RequestContext
    End Class

    Public Class CachedReportConstants
        ''' <summary>The cache time-out the cached report classes give (the stand-in's own choice).</summary>
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromMinutes(10)
    End Class

End Namespace
