Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data.Common
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling

Namespace Catalogs
    ''' <summary>
    ''' Lookup catalog of warehouses; Almacen is the value and key, Nombre the display text, and
    ''' Sucursal the branch that holds it.
    ''' </summary>
    Public Class Almacenes
        ''' <summary>
        ''' Value, display and key constants all point at columns of the loaded table, so binding
        ''' code and the primary-key constraint share one spelling; value and key are the same
        ''' column, Almacen.
        ''' </summary>
        Const cValueMember As String = "Almacen"
        Const cDisplayMember As String = "Nombre"
        Const cPrimaryKey As String = "Almacen"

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

        Public Shared ReadOnly Property PrimaryKeyName() As String
            Get
                Return cPrimaryKey
            End Get
        End Property

        ''' <summary>
        ''' Loads the catalog into the caller's DataSet under tableName, keyed on Almacen when asked.
        ''' </summary>
        Public Shared Sub GetTableDataSet(ByRef ds As DataSet, ByVal Sucursal As Integer, Optional ByVal criteria As String = "", Optional ByVal tableName As String = "Almacenes", Optional ByVal blnPrimaryKey As Boolean = True)
            ' Errors from the factory, the procedure or the constraint step all land in the single
            ' Catch below.
            Try
                Dim db As Database = DatabaseFactory.CreateDatabase()
                Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPAlmacenesGet")
                ' The branch number goes to the procedure as @Sucursal, so the table holds the
                ' warehouses that the procedure returns for that branch.
                db.AddInParameter(cmd, "@Sucursal", DbType.Int32, Sucursal)
                db.LoadDataSet(cmd, ds, tableName)
                If blnPrimaryKey Then
                    ' The Contains check makes a reload into the same DataSet safe: a second Add
                    ' under pkAlmacen would throw a duplicate-name error.
                    If Not ds.Tables(tableName).Constraints.Contains("pkAlmacen") Then
                        ds.Tables(tableName).Constraints.Add("pkAlmacen", ds.Tables(tableName).Columns(cPrimaryKey), True)
                    End If
                End If
            Catch ex As Exception
                ' When the configured policy asks for a rethrow the caller sees the error;
                ' otherwise it is absorbed and ds keeps whatever was loaded before the failure.
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                    Throw
                End If
            End Try
        End Sub
    End Class
End Namespace
