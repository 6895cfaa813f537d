''' <summary>
''' Read and save contract. SaveRecord takes PrimaryKey ByRef, so the implementation can return a
''' changed key.
''' </summary>
Public Interface IDataClass

    Function GetDataSet(ByVal FilterCriteria As String) As DataSet

    Function GetRecord(ByVal PrimaryKey As String) As DataSet

    Function SaveDataSet(ByRef ds As DataSet) As Integer

    Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean

End Interface
