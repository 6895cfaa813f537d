' Fetches the sales summary and default chart data for one date and branch from the pos web
' service. The date and branch are fixed when the instance is created, so another day needs a new
' instance.
Imports Garnevik.PuntoVenta.Library.proxy

Namespace Logistics
Public Class RDashboard
    Implements IDashboard

    Private ws As pos
    Private _Fecha As Date
    Private _Sucursal As Integer

    Public Sub New(url As String, fecha As Date, sucursal As Integer)
        Try
            ' If creating the proxy fails, the exception is rethrown and the date and branch are
            ' never stored.
            ws = New pos With {.Url = url}
            _Fecha = fecha
            _Sucursal = sucursal
        Catch ex As Exception
            Throw
        End Try

    End Sub

    Public Function GetResumen() As System.Data.DataSet Implements Design.IDashboard.GetResumen
        Return ws.VentasGetResumen(_Fecha, _Sucursal)
    End Function

    Public Function GetDefaultChartDataSource() As System.Data.DataSet Implements Design.IDashboard.GetDefaultChartDataSource
        ' The chart call raises the proxy Timeout to 120000 first. Because ws is kept, that value
        ' also applies to any later GetResumen call on this instance.
        ws.Timeout = 120000
        Return ws.VentasGetChartDefaultDataSource(_Fecha, _Sucursal)
    End Function
End Class
End Namespace
