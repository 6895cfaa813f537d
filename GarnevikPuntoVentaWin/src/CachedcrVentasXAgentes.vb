''' <summary>
''' Exposes a Crystal Reports report class as a component implementing ICachedReport, so a cache can
''' build and key report documents. Its policy properties are constants, and each CreateReport call
''' returns a separate new report instance.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedcrVentasXAgentes
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    ''' <summary>
    ''' Caching is always reported as allowed, and values written to the setter are dropped.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Uses the library's default timeout, and the setter cannot change it.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(value As TimeSpan)
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim oReport As crVentasXAgentes
        oReport = New crVentasXAgentes
        ' Hands the component's Site to the report so both share one container.
        oReport.Site = Me.Site
        Return oReport
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String

        ' A null key means this class adds no request-specific cache key.
        key = Nothing
        Return key
    End Function


End Class
