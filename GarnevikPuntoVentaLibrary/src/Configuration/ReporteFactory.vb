' Creates the report object for one report key, backed by local data in Local mode or by the web
' service at url in Web mode.
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Common.Configuration

Namespace Configuration
Public Class ReporteFactory
    Public Shared Function Create(ByVal OperationMode As OperationMode, ByVal clv_reporte As Long, ByVal url As String) As IReporte
        Select Case OperationMode
            Case Common.Utilities.OperationMode.Local
                Return New LReportes(clv_reporte)
            Case Common.Utilities.OperationMode.Web
                ' A blank url throws here; modes other than Local and Web return Nothing.
                If url.Trim() = "" Then Throw New Exception("Para el modo remoto se debe de establecer una URL válida")

                Return New RReportes(clv_reporte, url)
            Case Else
                Return Nothing
        End Select
    End Function

End Class

End Namespace
