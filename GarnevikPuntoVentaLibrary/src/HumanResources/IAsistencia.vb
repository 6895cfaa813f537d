' Declares a single query returning a DataSet for a date and person.
Imports System.Data.SqlClient

Namespace HumanResources

  Public Interface IAsistencia

    Function GetAsistenciasXFecha(ByVal fecha As Date, ByVal person As Integer) As DataSet
  End Interface
End Namespace
