Option Explicit On
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.proxy

Namespace Logistics

    Public Class DashboardFactory

        ''' <summary>
        ''' Creates the sales dashboard for one date and branch, both fixed per instance.
        ''' </summary>
        Public Shared Function Create(ByVal OperationMode As OperationMode, ByVal fecha As Date, ByVal sucursal As Integer, ByVal url As String) As Garnevik.PuntoVenta.Library.Common.Utilities.IDashboard
            Select Case OperationMode
                Case Utilities.OperationMode.LocalMode
                    Return New LDashboard(fecha, sucursal)
                Case Utilities.OperationMode.RemoteMode
                    If url.Trim = "" Then Throw New System.Exception("Para el modo remoto se debe de establecer una URL válida")
                    Return New RDashboard(url, fecha, sucursal)
                Case Else
                    Return Nothing

            End Select
        End Function

    End Class

    ''' <summary>
    ''' Declared Friend, so code outside this assembly can reach it only through the factory, as
    ''' IDashboard.
    ''' </summary>
    Friend Class LDashboard
        Implements Common.Utilities.IDashboard

        Private _Fecha As Date
        Private _Sucursal As Integer

        Public Sub New(ByVal fecha As Date, ByVal sucursal As Integer)
            _Fecha = fecha
            _Sucursal = sucursal
        End Sub

        Public Function GetResumen() As DataSet Implements Common.Utilities.IDashboard.GetResumen
            Return Common.Logistics.Ventas.GetResumen(_Fecha, _Sucursal)
        End Function

        Public Function GetDefaultChartDataSource() As DataSet Implements Common.Utilities.IDashboard.GetDefaultChartDataSource
            Return Common.Logistics.Ventas.GetDefaultChartDataSource(_Fecha, _Sucursal)
        End Function

    End Class

    ''' <summary>
    ''' Also Friend, so it is reachable from outside only through the factory.
    ''' </summary>
    Friend Class RDashboard
        Implements Common.Utilities.IDashboard
        Private ws As pos
        Private _Fecha As Date
        Private _Sucursal As Integer

        Public Sub New(ByVal url As String, ByVal fecha As Date, ByVal sucursal As Integer)
            Try
                ws = New pos
                ws.Url = url
                _Fecha = fecha
                _Sucursal = sucursal
            Catch ex As Exception

            End Try

        End Sub

        Public Function GetResumen() As DataSet Implements Common.Utilities.IDashboard.GetResumen
            ' The date and branch from construction are sent with each call.
            Return ws.VentasGetResumen(_Fecha, _Sucursal)
        End Function

        Public Function GetDefaultChartDataSource() As DataSet Implements Common.Utilities.IDashboard.GetDefaultChartDataSource
            Return ws.VentasGetChartDefaultDataSource(_Fecha, _Sucursal)
        End Function

    End Class

End Namespace
