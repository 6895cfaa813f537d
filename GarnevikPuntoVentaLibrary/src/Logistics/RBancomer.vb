' Implements IPinpadIntegration over the pos web-service proxy, forwarding record creation,
' dataset save and report reads to the proxy's matching methods at the Url given on construction.
Imports Garnevik.PuntoVenta.Library.proxy

Namespace Logistics
Public Class RBancomer
    Implements IPinpadIntegration

    ''' <summary>
    ''' One proxy per instance, pointed at the constructor's Url for every call.
    ''' </summary>
    Private ws As pos

    Public Sub New(url As String)
        Try
            ' A failure while creating the proxy is rethrown unchanged to the caller.
            ws = New pos With {.Url = url}
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Function CreateRecord(PrimaryKey As Long, Sucursal As Integer, Usuario As Long, TipoTransaccion As Long) As System.Data.DataSet Implements IPinpadIntegration.CreateRecord
        ' All four identifiers travel to the service. No branch is stored here, so the caller
        ' supplies Sucursal each time.
        Return ws.BancomerCreateRecord(PrimaryKey, Sucursal, Usuario, TipoTransaccion)
    End Function

    Public Function Save(ByRef ds As System.Data.DataSet) As Integer Implements IPinpadIntegration.Save
        Return ws.BancomerSaveDataSet(ds)
    End Function

    Public Function GetReporte(PrimaryKey As Long) As DataSet Implements IPinpadIntegration.GetReporte
        Return ws.BancomerGetReporte(PrimaryKey)
    End Function
End Class
End Namespace
