' Implements IPinpadIntegration through the pos web service, sending record creation, dataset save
' and report reads to the proxy's matching methods.
Imports Garnevik.PuntoVenta.Library.proxy

Namespace Logistics
Public Class RFirstData
    Implements IPinpadIntegration
    ''' <summary>
    ''' ReadOnly, so ws can be assigned only in the constructor and its Url stays the same for the
    ''' instance's life.
    ''' </summary>
    Private ReadOnly ws As pos

    Public Sub New(url As String)
        Try
            ' An exception while building the proxy is rethrown unchanged.
            ws = New pos With {.Url = url}
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Function CreateRecord(PrimaryKey As Long, Sucursal As Integer, Usuario As Long, TipoTransaccion As Long) As DataSet Implements IPinpadIntegration.CreateRecord
        ' All identifiers, branch included, come from the caller each time; nothing is cached
        ' between calls.
        Return ws.FirstDataCreateRecord(PrimaryKey, Sucursal, Usuario, TipoTransaccion)
    End Function

    Public Function Save(ByRef ds As DataSet) As Integer Implements IPinpadIntegration.Save
        Return ws.FirstDataSaveDataSet(ds)
    End Function

    Public Function GetReporte(PrimaryKey As Long) As DataSet Implements IPinpadIntegration.GetReporte
        Return ws.FirstDataGetReporte(PrimaryKey)
    End Function
End Class
End Namespace
