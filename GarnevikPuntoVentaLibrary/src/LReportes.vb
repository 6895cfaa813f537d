' Supplies report metadata and report data either from the local Reportes helpers (LReportes) or
' from the web service (RReportes). Both sit behind IReporte and are bound to one report key fixed
' at construction.
Imports Garnevik.PuntoVenta.Library.Common.Configuration

Public Class LReportes
    Implements IReporte

    Private _clv_reporte As Long

    Public Sub New(ByVal clv_reporte As Long)
        _clv_reporte = clv_reporte
    End Sub

    Public Function GetReportInfo() As DataSet Implements IReporte.GetReportInfo
        Dim ds As DataSet
        ' The filter is the key column name, "=", and the key, so key 12 gives "<key column>=12".
        ' The same DataSet then goes to ReporteParametros.GetTableDataSet with that key.
        ds = Reportes.GetTableDataSet(Reportes.PrimaryKeyName & "=" & _clv_reporte, "Reportes", True)
        ReporteParametros.GetTableDataSet(ds, _clv_reporte, "ReporteParametros")
        Return ds
    End Function

    Public Function GetReportSource(ByVal procedure As String, ByRef strMensaje As String) As DataSet Implements IReporte.GetReportSource
        Return Reportes.GetDataSource(procedure, strMensaje)
    End Function

End Class

Public Class RReportes
    Implements IReporte

    Private ws As proxy.pos
    Private _clv_reporte As Long

    Public Sub New(ByVal clv_reporte As Long, ByVal url As String)
        Try
            ws = New proxy.pos With {.Url = url}
            _clv_reporte = clv_reporte
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The remote counterpart gets the report info from a single service call with the key.
    ''' </summary>
    Public Function GetReportInfo() As DataSet Implements IReporte.GetReportInfo
        Return ws.GetReportInfo(_clv_reporte)
    End Function

    Public Function GetReportSource(ByVal procedure As String, ByRef strMensaje As String) As DataSet Implements IReporte.GetReportSource
        Return ws.GetReportSource(procedure, strMensaje)
    End Function

End Class
