' Declares two parameterless DataSet queries: GetResumen and a default chart source.
Imports System.Data.SqlClient

Public Interface IDashboard

    Function GetResumen() As DataSet

    Function GetDefaultChartDataSource() As DataSet

End Interface
