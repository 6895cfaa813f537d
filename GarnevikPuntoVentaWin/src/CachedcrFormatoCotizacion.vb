' Exposes the crFormatoCotizacion report to Crystal's caching layer: CreateReport produces the
' instances and the properties report constant cache settings.
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.ComponentModel

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedcrFormatoCotizacion
	Inherits Component
	Implements ICachedReport
	
	''' <summary>
	''' No custom key is built, and Nothing is returned whatever the request holds.
	''' </summary>
	Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
		Dim key As String = Nothing

		Return key
	End Function
	
	Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
		Dim report As New crFormatoCotizacion()
		report.Site= Me.Site
		Return report
	End Function
	
	Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
		Get
			return true
		End Get
		Set
		End Set
	End Property
	
	''' <summary>
	''' False keeps database logon details from being shared between cached instances of this
	''' report.
	''' </summary>
	Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
		Get
			return false
		End Get
		Set
		End Set
	End Property
	
	''' <summary>
	''' Writes are ignored, and the getter always yields the shared default timeout.
	''' </summary>
	Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
		Get
			return CachedReportConstants.DEFAULT_TIMEOUT
		End Get
		Set
		End Set
	End Property
	
End Class
