' Declares CreateRecord from a key, Sucursal, user and transaction type; a Save taking a DataSet
' ByRef; and GetReporte.
Imports System.Data.SqlClient

Public Interface IPinpadIntegration

    Function GetReporte(PrimaryKey As Long) As DataSet

    Function CreateRecord(ByVal PrimaryKey As Long, ByVal Sucursal As Integer, ByVal Usuario As Long, ByVal TipoTransaccion As Long) As DataSet

    Function Save(ByRef ds As DataSet) As Integer

End Interface
