' Returns an IDataClass for customers of one branch: LCliente in local mode, RCliente with the
' given url in remote mode (where a blank url throws), and Nothing for any other mode.
Option Explicit On
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.proxy

Namespace Logistics

    Public Class ClienteFactory

        Public Shared Function Create(ByVal OperationMode As Utilities.OperationMode, ByVal Sucursal As Integer, ByVal url As String) As IDataClass
            Select Case OperationMode
                Case Utilities.OperationMode.LocalMode
                    Return New LCliente(Sucursal)
                Case Utilities.OperationMode.RemoteMode
                    ' Whitespace-only text such as "  " also fails this check.
                    If url.Trim = "" Then Throw New System.Exception("Para el modo remoto se debe de establecer una URL válida")
                    Return New RCliente(url, Sucursal)
                Case Else
                    Return Nothing
            End Select
        End Function

    End Class

End Namespace
