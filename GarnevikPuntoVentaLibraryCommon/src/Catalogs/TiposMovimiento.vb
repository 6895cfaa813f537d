' Loads the movement-type catalog from the POSSPTiposMovimientoGet stored procedure and exposes
' the column and table names that callers bind to. The Function overload creates a new DataSet,
' lets the Sub overload fill it, then passes it to Utility.UnspecifyDataSet. That call resets
' DateTime columns to Unspecified mode. The Sub overload can optionally add a primary key on
' clv_tipomovimiento. Errors in either overload go to the "Exception Policy" handler.
Imports System.Data.SqlClient

Namespace Catalogs
''' <summary>
''' Contains all the functionality for TiposMovimiento
''' </summary>
Public Class TiposMovimiento

    Private Const cValueMember As String = "tipo_movimiento"
    Private Const cDisplayMember As String = "descripcion"
    Private Const cTableName As String = "TiposMovimiento"
    ''' <summary>
    ''' Column that the Sub overload makes the table's primary key when blnPrimaryKey is True.
    ''' </summary>
    Private Const cPrimaryKey As String = "clv_tipomovimiento"

    Public Shared ReadOnly Property DisplayMember() As String
        Get
            Return cDisplayMember
        End Get
    End Property

    Public Shared ReadOnly Property ValueMember() As String
        Get
            Return cValueMember
        End Get
    End Property

    Public Shared ReadOnly Property TableName() As String
        Get
            Return cTableName
        End Get
    End Property

    Public Shared ReadOnly Property PrimaryKeyName() As String
        Get
            Return cPrimaryKey
        End Get
    End Property

    Public Shared Function GetTableDataSet(Optional ByVal criteria As String = "", Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
        Try
            'Initialize dataset
            Dim ds As New DataSet
            'Load Data Tables
            GetTableDataSet(ds, criteria, tableName, blnPrimaryKey)

            'Return
            Return Utilities.Utility.UnspecifyDataSet(ds)
        Catch ex As Exception
            ' HandleException returns True when the policy asks for a rethrow; otherwise callers
            ' get Nothing and must check for it.
            If (Microsoft.Practices.EnterpriseLibrary.ExceptionHandling.ExceptionPolicy.HandleException(ex, "Exception Policy")) Then
                Throw
            Else
                Return Nothing
            End If
        End Try
    End Function

    Public Shared Sub GetTableDataSet(ByRef ds As DataSet, Optional ByVal criteria As String = "", Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True)
        Try

            'Get Database
            Dim db As Microsoft.Practices.EnterpriseLibrary.Data.Database = _
                Microsoft.Practices.EnterpriseLibrary.Data.DatabaseFactory.CreateDatabase()

            ' No parameters are added, so the procedure returns its full result set.
            Dim commandWrapper As System.Data.Common.DbCommand = db.GetStoredProcCommand("POSSPTiposMovimientoGet")

            'Load dataset
            db.LoadDataSet(commandWrapper, ds, tableName)

            If blnPrimaryKey Then
                ' The name check lets the same DataSet be loaded again without a
                ' duplicate-constraint error. Adding the key throws if the column is absent or its
                ' loaded values repeat.
                If Not ds.Tables(tableName).Constraints.Contains("pkclv_tipomovimiento") Then _
                    ds.Tables(tableName).Constraints.Add("pkclv_tipomovimiento", ds.Tables(tableName).Columns(cPrimaryKey), True)
            End If


        Catch ex As Exception
            ' When the policy does not rethrow, the caller's DataSet is left as far as loading
            ' got.
            If (Microsoft.Practices.EnterpriseLibrary.ExceptionHandling.ExceptionPolicy.HandleException(ex, "Exception Policy")) Then
                Throw
            End If
        End Try
    End Sub
End Class
End Namespace
