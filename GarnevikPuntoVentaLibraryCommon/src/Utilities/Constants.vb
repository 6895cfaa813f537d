Imports System.Data.SqlClient

Namespace Utilities
''' <summary>
''' Defines constants used in this library
''' </summary>
Public Class Constants
    'Filters
    Public Const AllFilter As String = "1=1"
    ''' <summary>
    ''' This condition is always false, so it matches no rows, while AllFilter matches every row.
    ''' </summary>
    Public Const NoneFilter As String = "1=-1"

    Public Const CodigosPostalesTableName As String = "CodigoPostal"
End Class
End Namespace
