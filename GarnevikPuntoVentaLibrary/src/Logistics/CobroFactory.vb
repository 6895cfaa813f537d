' Returns an IDataClass for collections: an argument-free LCobro locally, an RCobro bound to the
' given url remotely, and Nothing for any other mode.
Option Explicit On
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Common.Logistics
Imports Garnevik.PuntoVenta.Library.proxy

Namespace Logistics

    Public Class CobroFactory

        Public Shared Function Create(ByVal OperationMode As Utilities.OperationMode, ByVal url As String) As IDataClass
            Select Case OperationMode
                Case Utilities.OperationMode.LocalMode
                    Return New LCobro
                Case Utilities.OperationMode.RemoteMode
                    ' Only remote mode reads url, and a blank or whitespace-only value throws
                    ' here.
                    If url.Trim = "" Then Throw New System.Exception("Para el modo remoto se debe de establecer una URL válida")
                    Return New RCobro(url)
                Case Else
                    Return Nothing
            End Select
        End Function

    End Class

End Namespace
