' Builds an IDashboard that returns two DataSets, a summary and a default chart source, for one
' date and branch. The data comes either from the local Common.Inventory.Inventarios layer or from
' the pos web service. DashboardFactory.Create picks the implementation from OperationMode.
' LDashboard and RDashboard then hold the date and branch given at construction and pass them
' unchanged to every call, so a new instance is needed to view another day or branch.
Option Explicit On
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.proxy

Namespace Inventory

    Public Class DashboardFactory

        ''' <summary>
        ''' The url is only read in remote mode. A blank or whitespace-only value such as "  " trims
        ''' to "" and raises an exception before any proxy is built. Any other mode value returns
        ''' Nothing, so callers must check the result.
        ''' </summary>
        Public Shared Function Create(ByVal OperationMode As OperationMode, ByVal fecha As Date, ByVal sucursal As Integer, ByVal url As String) As IDashboard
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

    Public Class LDashboard
        Implements IDashboard

        Private _Fecha As Date
        Private _Sucursal As Integer

        Public Sub New(ByVal fecha As Date, ByVal sucursal As Integer)
            _Fecha = fecha
            _Sucursal = sucursal
        End Sub

        Public Function GetResumen() As DataSet Implements IDashboard.GetResumen
            Return Common.Inventory.Inventarios.GetResumen(_Fecha, _Sucursal)
        End Function

        Public Function GetDefaultChartDataSource() As DataSet Implements IDashboard.GetDefaultChartDataSource
            Return Common.Inventory.Inventarios.GetDefaultChartDataSource(_Fecha, _Sucursal)
        End Function

    End Class

    Public Class RDashboard
        Implements IDashboard
        Private ws As pos
        Private _Fecha As Date
        Private _Sucursal As Integer

        Public Sub New(ByVal url As String, ByVal fecha As Date, ByVal sucursal As Integer)
            Try
                ' The proxy's Url is set once here and is reused by both query methods.
                ws = New pos
                ws.Url = url
                _Fecha = fecha
                _Sucursal = sucursal
            Catch ex As Exception
                Throw
            End Try

        End Sub

        Public Function GetResumen() As DataSet Implements IDashboard.GetResumen
            Return ws.InventariosGetResumen(_Fecha, _Sucursal)
        End Function

        Public Function GetDefaultChartDataSource() As DataSet Implements IDashboard.GetDefaultChartDataSource
            Return ws.InventariosGetChartDefaultDataSource(_Fecha, _Sucursal)
        End Function

    End Class

End Namespace
