' Maps coupon listing, lookup, bulk save, search, application and cancellation onto the Cupones
' helper. GetDataSet, GetRecord, SaveDataSet and Search all use the table name "Cupones". No
' branch state is kept, so every call depends only on its arguments.
Imports Garnevik.PuntoVenta.Library.Common.Logistics

Namespace Logistics
Public Class LCupon
    Implements IDataClass, ISearchable, IPromociones

    Function GetDataSet(FilterCriteria As String) As System.Data.DataSet Implements Design.IDataClass.GetDataSet
        ' The trailing True is passed the same way LCliente and LVenta pass it on their list
        ' reads.
        Return Cupones.GetTableDataSet(FilterCriteria, "Cupones", True)
    End Function

    Function GetRecord(PrimaryKey As String) As System.Data.DataSet Implements Design.IDataClass.GetRecord
        Return Cupones.GetRecord(PrimaryKey, "Cupones", True)
    End Function

    Function SaveDataSet(ByRef ds As System.Data.DataSet) As Integer Implements Design.IDataClass.SaveDataSet
        Return Cupones.Save(ds, "Cupones")
    End Function

    Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean Implements IDataClass.SaveRecord
        Return Nothing
    End Function

    ''' <summary>
    ''' Sucursal is ignored, so the result is whatever Cupones.Search returns for Criteria alone,
    ''' with no branch filter applied here.
    ''' </summary>
    Function Search(Criteria As String, Optional Sucursal As Integer = 0) As DataSet Implements ISearchable.Search
        Return Cupones.Search(Criteria, "Cupones")
    End Function

    Function Exists(Criteria As String, ByRef ID As String, ByRef Mensaje As String, Optional Sucursal As Integer = 0) As Boolean Implements ISearchable.Exists
        Return False
    End Function

    ''' <summary>
    ''' Sends the coupon key, the target key and Message unchanged to Cupones.Aplicar and returns
    ''' its Boolean outcome.
    ''' </summary>
    Function AplicarCupon(clv_cupon As Long, PrimaryKey As Integer, ByRef Message As String) As Boolean Implements IPromociones.AplicarCupon
        Return Cupones.Aplicar(clv_cupon, PrimaryKey, Message)
    End Function

    ''' <summary>
    ''' Mirrors AplicarCupon with the same argument order, going to Cupones.Cancelar instead.
    ''' </summary>
    Function CancelarCupon(clv_cupon As Long, PrimaryKey As Integer, ByRef Message As String) As Boolean Implements IPromociones.CancelarCupon
        Return Cupones.Cancelar(clv_cupon, PrimaryKey, Message)
    End Function
End Class
End Namespace
