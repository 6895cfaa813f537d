' Sends coupon listing, lookup, saving, searching, application and cancellation to the pos web
' service at the Url given on construction. No branch is stored and Search sends only Criteria, so
' coupon queries are not filtered by branch here.
Imports Garnevik.PuntoVenta.Library.proxy

Namespace Logistics
Public Class RCupon
    Implements IDataClass, ISearchable, IPromociones

    ''' <summary>
    ''' One proxy per instance, reused for every coupon call.
    ''' </summary>
    Private ws As pos

    Public Sub New(url As String)
        Try
            ' Proxy construction errors propagate to the caller unchanged.
            ws = New pos With {.Url = url}
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Function GetDataSet(FilterCriteria As String) As System.Data.DataSet Implements Design.IDataClass.GetDataSet
        Return ws.CuponesGetDataSet(FilterCriteria)
    End Function

    Public Function GetRecord(PrimaryKey As String) As System.Data.DataSet Implements Design.IDataClass.GetRecord
        Return ws.CuponesGetRecord(PrimaryKey)
    End Function

    Public Function SaveDataSet(ByRef ds As System.Data.DataSet) As Integer Implements Design.IDataClass.SaveDataSet
        ' SaveDataSet returns the service's Integer and SaveRecord its Boolean; both pass the
        ' caller's dataset as it is.
        Return ws.CuponesSaveDataSet(ds)
    End Function

    Public Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean Implements Design.IDataClass.SaveRecord
        Return ws.CuponesSaveRecord(PrimaryKey, ds)
    End Function

    Public Function Search(Criteria As String, Optional Sucursal As Integer = 0) As DataSet Implements ISearchable.Search
        ' The Sucursal argument is not sent.
        Return ws.CuponesSearch(Criteria)
    End Function

    Public Function Exists(Criteria As String, ByRef ID As String, ByRef Mensaje As String, Optional Sucursal As Integer = 0) As Boolean Implements ISearchable.Exists
        Return False
    End Function

    Public Function AplicarCupon(clv_cupon As Long, PrimaryKey As Integer, ByRef Message As String) As Boolean Implements IPromociones.AplicarCupon
        ' The coupon key, target key and Message go to ws.CuponesAplicar; the outcome and any
        ' message come from the service.
        Return ws.CuponesAplicar(clv_cupon, PrimaryKey, Message)
    End Function

    Public Function CancelarCupon(clv_cupon As Long, PrimaryKey As Integer, ByRef Message As String) As Boolean Implements IPromociones.CancelarCupon
        ' Same arguments as AplicarCupon, sent to the cancel method instead.
        Return ws.CuponesCancelar(clv_cupon, PrimaryKey, Message)
    End Function
End Class
End Namespace
