' Declares fetching a DataSet by key and saving one passed ByRef.
Imports System.Data.SqlClient

Public Interface IAsociado

    Function GetAsociado(PrimaryKey As String) As DataSet

    Function EnrolaAsociadio(ByRef ds As DataSet) As Integer

End Interface
