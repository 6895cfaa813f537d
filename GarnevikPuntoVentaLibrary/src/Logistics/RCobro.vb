' Remote counterpart for payment records: the single-record read, the single-record save and
' validation go to the pos proxy's VentaCobro methods at the Url given on construction. No branch
' or user state is held.
Imports Garnevik.PuntoVenta.Library.proxy
Namespace Logistics
Public Class RCobro
    Implements IDataClass, IValidation

    Private ws As pos

    Public Sub New(url As String)
        Try
            ' A failure while creating the proxy is rethrown unchanged.
            ws = New pos With {.Url = url}
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Function GetDataSet(FilterCriteria As String) As System.Data.DataSet Implements Design.IDataClass.GetDataSet
        Return Nothing
    End Function

    Public Function GetRecord(PrimaryKey As String) As System.Data.DataSet Implements Design.IDataClass.GetRecord
        ' PrimaryKey travels as the string the caller gave, and the service's dataset is returned.
        Return ws.VentaCobroGetRecord(PrimaryKey)
    End Function

    Public Function SaveDataSet(ByRef ds As System.Data.DataSet) As Integer Implements Design.IDataClass.SaveDataSet
        Return Nothing
    End Function

    Public Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean Implements Design.IDataClass.SaveRecord
        ' Both the key and the dataset are sent; the Boolean result is the service's.
        Return ws.VentaCobroSaveRecord(PrimaryKey, ds)
    End Function

    Public Function Validate(ID As Integer, ByRef Mensaje As String, Optional Sucursal As Integer = 0, Optional clv_usuario As Long = -1) As Boolean Implements IValidation.Validate
        ' Only ID and Mensaje are sent; Sucursal and clv_usuario are accepted to satisfy
        ' IValidation and dropped.
        Return ws.VentaCobroValidate(ID, Mensaje)
    End Function

End Class
End Namespace
