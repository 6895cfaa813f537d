' Declares a report metadata query and a source DataSet fetched by procedure name.
Imports System.Data.SqlClient

Public Interface IReporte

    Function GetReportInfo() As DataSet

    Function GetReportSource(ByVal procedure As String, ByRef strMensaje As String) As DataSet

End Interface
