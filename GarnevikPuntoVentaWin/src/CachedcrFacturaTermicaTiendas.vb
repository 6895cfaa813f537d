' Supplies the crFacturaTermicaTiendas report to Crystal's cache through ICachedReport, creating a
' fresh report on each call and answering the cache settings with fixed values.
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.ComponentModel

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedcrFacturaTermicaTiendas
	Inherits Component
	Implements ICachedReport
	
	Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
		Dim key As String = Nothing

		Return key
	End Function
	
	Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
		Dim report As New crFacturaTermicaTiendas()
		' Each call builds a new report that takes on this component's Site.
		report.Site= Me.Site
		Return report
	End Function
	
	''' <summary>
	''' The getters return constants and the empty setters discard assignments, so callers cannot
	''' turn caching off.
	''' </summary>
	Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
		Get
			return true
		End Get
		Set
		End Set
	End Property
	
	Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
		Get
			return false
		End Get
		Set
		End Set
	End Property
	
	''' <summary>
	''' The timeout comes from CachedReportConstants.DEFAULT_TIMEOUT, the same value every cached
	''' report here uses.
	''' </summary>
	Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
		Get
			return CachedReportConstants.DEFAULT_TIMEOUT
		End Get
		Set
		End Set
	End Property
	
End Class
