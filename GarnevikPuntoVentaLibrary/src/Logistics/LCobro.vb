' Exposes payment records through IDataClass and IValidation. The single-record read, the
' single-record save and validation are forwarded to the VentaCobro helper, and reads use
' "VentaCobro" as the table name. No branch or user state is held, so each call depends only on
' its own arguments.
Imports Garnevik.PuntoVenta.Library.Common.Logistics

Namespace Logistics
Public Class LCobro
    Implements IDataClass, IValidation


    Function GetDataSet(FilterCriteria As String) As System.Data.DataSet Implements Design.IDataClass.GetDataSet
        Return Nothing
    End Function

    Function GetRecord(PrimaryKey As String) As System.Data.DataSet Implements Design.IDataClass.GetRecord
        Return VentaCobro.GetRecord(PrimaryKey, "VentaCobro", True)
    End Function

    Function SaveDataSet(ByRef ds As System.Data.DataSet) As Integer Implements Design.IDataClass.SaveDataSet
        Return Nothing
    End Function

    Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean Implements IDataClass.SaveRecord
        Return VentaCobro.SaveRecord(PrimaryKey, ds)
    End Function

    ''' <summary>
    ''' Only ID and Mensaje reach VentaCobro.Validate; Sucursal and clv_usuario are accepted to
    ''' satisfy IValidation and are dropped.
    ''' </summary>
    Function Validate(ID As Integer, ByRef Mensaje As String, Optional Sucursal As Integer = 0, Optional clv_usuario As Long = -1) As Boolean Implements IValidation.Validate
        Return VentaCobro.Validate(ID, Mensaje)
    End Function
End Class
End Namespace
