' Returns the IPinpadIntegration implementation for the chosen OperationMode: LFirstData locally,
' RFirstData with the url remotely, and Nothing otherwise.
Option Explicit On
Imports System.Data.SqlClient
Imports Garnevik.PuntoVenta.Library.Common

Namespace Logistics

    Public Class FirstDataFactory

        Public Shared Function Create(ByVal OperationMode As Common.Utilities.OperationMode, ByVal url As String) As IPinpadIntegration
            Select Case OperationMode
                Case Utilities.OperationMode.LocalMode
                    Return New LFirstData
                Case Utilities.OperationMode.RemoteMode
                    ' A Nothing url is tested before Trim, so it gets the same message as a blank
                    ' one instead of a null reference error.
                    If url Is Nothing OrElse url.Trim() = "" Then Throw New System.Exception("Para el modo remoto se debe de establecer una URL válida")
                    Return New RFirstData(url)
                Case Else
                    Return Nothing
            End Select
        End Function

    End Class

End Namespace
