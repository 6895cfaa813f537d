' Declares one DataSet lookup by a postal code string.
Imports System.Data.SqlClient

Namespace Logistics

  Public Interface IPostalCode
    Function GetCodigoPostal(ByVal CodigoPostal As String) As DataSet
  End Interface

End Namespace
