Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Inventory

Namespace Inventory

    ''' <summary>
    ''' Picks LArticulo or RArticulo and hands it back as IDataClass; both receive the same almacen,
    ''' price list, categoria, sucursal and Total.
    ''' </summary>
    Public Class ArticuloFactory

        ''' <summary>
        ''' listaprecios must be numeric text, since CInt throws otherwise. Total defaults to 0, and
        ''' unknown modes return Nothing.
        ''' </summary>
        Public Shared Function Create(ByVal OperationMode As Common.Utilities.OperationMode, ByVal almacen As String, ByVal listaprecios As String, ByVal categoria As String, ByVal sucursal As Integer, ByVal url As String, Optional Total As Double = 0) As IDataClass
            Select Case OperationMode
                Case Common.Utilities.OperationMode.Standalone
                    ' listaprecios is converted before construction, so "3" reaches LArticulo as
                    ' 3; url is not read in this mode.
                    Return New LArticulo(almacen, CInt(listaprecios), categoria, sucursal, Total)
                Case Common.Utilities.OperationMode.WebService
                    ' The URL check runs before CInt, so a blank url throws this message even when
                    ' listaprecios is not numeric.
                    If url.Trim = "" Then Throw New Exception("Para el modo remoto se debe de establecer una URL válida")
                    Return New RArticulo(url, almacen, CInt(listaprecios), categoria, sucursal, Total)
                Case Else
                    Return Nothing
            End Select
        End Function

    End Class

End Namespace
