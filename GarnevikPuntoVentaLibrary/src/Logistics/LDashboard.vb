' Builds the sales dashboard for one date and branch by passing the values fixed at construction
' to the Ventas summary and chart queries.
Imports Garnevik.PuntoVenta.Library.Common.Logistics

Namespace Logistics
Public Class LDashboard
    Implements IDashboard

    ''' <summary>
    ''' Both fields are set once in the constructor, so showing another day or branch requires a new
    ''' instance.
    ''' </summary>
    Private _Fecha As Date
    Private _Sucursal As Integer

    Public Sub New(fecha As Date, sucursal As Integer)
        _Fecha = fecha
        _Sucursal = sucursal
    End Sub

    Function GetResumen() As System.Data.DataSet Implements Design.IDashboard.GetResumen
        Return Ventas.GetResumen(_Fecha, _Sucursal)
    End Function

    Public Function GetDefaultChartDataSource() As System.Data.DataSet Implements Design.IDashboard.GetDefaultChartDataSource
        Return Ventas.GetDefaultChartDataSource(_Fecha, _Sucursal)
    End Function
End Class
End Namespace
