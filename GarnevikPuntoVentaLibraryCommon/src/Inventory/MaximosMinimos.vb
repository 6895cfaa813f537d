Imports System.Data.Common
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling

Namespace Inventory

    ''' <summary>
    ''' Minimum and maximum stock of each article in one warehouse: listed with the article's data and stock, and
    ''' saved row by row (one procedure inserts or updates).
    ''' </summary>
    Public Class MaximosMinimos

        Private Const cTableName As String = "MaximosMinimos"

        Public Shared ReadOnly Property TableName() As String
            Get
                Return cTableName
            End Get
        End Property

        ''' <summary>
        ''' criteria is the filter the articles' filter control builds; the key is the article.
        ''' </summary>
        Public Shared Function GetTableDataSet(ByVal criteria As String, ByVal Almacen As String, Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
            Try
                Dim ds As New DataSet()
                Dim db As Database = DatabaseFactory.CreateDatabase()
                Dim dbCmd As DbCommand = db.GetStoredProcCommand("POSSPMaximosMinimosSelectDynamic")
                db.AddInParameter(dbCmd, "@WhereCondition", DbType.String, criteria)
                db.AddInParameter(dbCmd, "@Almacen", DbType.AnsiString, Almacen)
                db.LoadDataSet(dbCmd, ds, tableName)
                If blnPrimaryKey Then
                    ds.Tables(tableName).Constraints.Add("pkArticulo", ds.Tables(tableName).Columns("Articulo"), True)
                End If
                Return ds
            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Added and modified rows are saved together; a minimum over the maximum refuses the whole save.
        ''' </summary>
        Public Shared Function Save(ByRef ds As DataSet, Optional ByVal tableName As String = cTableName) As Integer
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Try
                Return db.UpdateDataSet(ds, tableName, InsertUpdateCommand, InsertUpdateCommand, Nothing, UpdateBehavior.Transactional)
            Catch ex As Exception
                ExceptionPolicy.HandleException(ex, "Exception Policy")
                Throw ex
            End Try
        End Function

        Private Shared Function InsertUpdateCommand() As DbCommand
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPMaximosMinimosInsertUpdate")
            db.AddInParameter(cmd, "@Almacen", DbType.AnsiString, "Almacen", DataRowVersion.Current)
            db.AddInParameter(cmd, "@Articulo", DbType.AnsiString, "Articulo", DataRowVersion.Current)
            db.AddInParameter(cmd, "@Minimo", DbType.Double, "Minimo", DataRowVersion.Current)
            db.AddInParameter(cmd, "@Maximo", DbType.Double, "Maximo", DataRowVersion.Current)
            Return cmd
        End Function

    End Class
End Namespace
