' Returns an IDataClass for sales bound to a branch and price list: LVenta in local mode, RVenta
' with the given url in remote mode, and Nothing for any other mode.
Option Explicit On
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Common.Logistics
Imports Garnevik.PuntoVenta.Library.proxy

Namespace Logistics

    Public Class VentaFactory

        Public Shared Function Create(ByVal OperationMode As Utilities.OperationMode, ByVal Sucursal As Integer, ByVal ListaPrecios As Integer, ByVal url As String) As IDataClass
            Select Case OperationMode
                Case Utilities.OperationMode.LocalMode
                    Return New LVenta(Sucursal, ListaPrecios)
                Case Utilities.OperationMode.RemoteMode
                    ' The blank-url check runs only in remote mode, and local mode never reads
                    ' url.
                    If url.Trim = "" Then Throw New System.Exception("Para el modo remoto se debe de establecer una URL válida")
                    Return New RVenta(url, Sucursal, ListaPrecios)
                Case Else
                    Return Nothing
            End Select
        End Function

    End Class

End Namespace
