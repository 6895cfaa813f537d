Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Logistics

    ''' <summary>
    ''' Picks the coupon data class by mode; LCupon takes no arguments and RCupon only the url.
    ''' </summary>
    Public Class CuponFactory

        ''' <summary>
        ''' Coupon data class. Neither implementation is given a branch or any other scope.
        ''' </summary>
        Public Shared Function Create(ByVal OperationMode As Utilities.OperationMode, ByVal url As String) As IDataClass
            Select Case OperationMode
                Case Utilities.OperationMode.LocalMode
                    Return New LCupon
                Case Utilities.OperationMode.RemoteMode
                    ' Trim is applied to url directly, so a Nothing url throws there instead of
                    ' reaching this message.
                    If url.Trim = "" Then Throw New System.Exception("Para el modo remoto se debe de establecer una URL válida")
                    Return New RCupon(url)
                Case Else
                    ' Unknown modes yield Nothing, which callers must check.
                    Return Nothing
            End Select
        End Function

    End Class

End Namespace
