''' <summary>
''' Read-only data contract: a filtered DataSet query and a single-record fetch by key.
''' </summary>
Public Interface IDataCatalog

    Function GetDataSet(ByVal FilterCriteria As String) As DataSet

    Function GetRecord(ByVal PrimaryKey As String) As DataSet

End Interface
