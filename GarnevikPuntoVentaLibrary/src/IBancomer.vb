''' <summary>
''' Contract for building a record DataSet, saving it by reference, and fetching a report by key.
''' </summary>
Public Interface IBancomer

    Function CreateRecord(ByVal PrimaryKey As Long, ByVal Sucursal As Integer, ByVal Usuario As Long, ByVal TipoTransaccion As Long) As DataSet
    Function Save(ByRef ds As DataSet) As Integer
    Function GetReporte(ByVal PrimaryKey As Long) As DataSet

End Interface
