' Loads the UsoCFDI catalog from the POSSPUsoCFDIGet stored procedure and publishes its binding
' names, where value, table and key names are all UsoCFDI. The Function overload builds a fresh
' DataSet, delegates to the Sub overload, then sets DateTime columns to Unspecified through
' Utility.UnspecifyDataSet. The Sub fills the named table and, by default, adds a primary key on
' the UsoCFDI column. Failures pass through the "Exception Policy" handler, which decides whether
' to rethrow.
Imports System.Data.SqlClient

Namespace Catalogs
''' <summary>
''' Contains all the functionality for UsoCFDI
''' </summary>
Public Class UsoCFDI

    Private Const cValueMember As String = "UsoCFDI"
    Private Const cDisplayMember As String = "Descripcion"
    Private Const cTableName As String = "UsoCFDI"
    Private Const cPrimaryKey As String = "UsoCFDI"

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
            ' A True result means rethrow; otherwise the Function yields Nothing instead of a
            ' DataSet.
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

            ' The procedure is called without parameters, so the whole catalog is loaded.
            Dim commandWrapper As System.Data.Common.DbCommand = db.GetStoredProcCommand("POSSPUsoCFDIGet")

            'Load dataset
            db.LoadDataSet(commandWrapper, ds, tableName)

            If blnPrimaryKey Then
                ' Skipping an existing pkUsoCFDI lets a reused DataSet reload without a
                ' duplicate-name error. A repeated UsoCFDI value would make the Add throw.
                If Not ds.Tables(tableName).Constraints.Contains("pkUsoCFDI") Then _
                    ds.Tables(tableName).Constraints.Add("pkUsoCFDI", ds.Tables(tableName).Columns("UsoCFDI"), True)
            End If


        Catch ex As Exception
            ' A swallowed error returns normally, with the table possibly unfilled or keyless.
            If (Microsoft.Practices.EnterpriseLibrary.ExceptionHandling.ExceptionPolicy.HandleException(ex, "Exception Policy")) Then
                Throw
            End If
        End Try
    End Sub
End Class
End Namespace
