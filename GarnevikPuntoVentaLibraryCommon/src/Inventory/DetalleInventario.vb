' Loads and saves the DetalleInventario rows for one ID through stored procedures on the default
' database. GetTableDataSet fills a new or caller-supplied DataSet. Save lets a DataAdapter send
' Added and Modified rows to the insert-or-update procedure and Deleted rows to the delete
' procedure, using commands built by InsertUpdateCommand and DeleteCommand. Save can run in its
' own transaction or in the caller's.
Imports System.Data.Common
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling


Namespace Inventory

    Public Class DetalleInventario

#Region "Definitions"

        Private Const cTableName As String = "DetalleInventario"
        Private Const cReportName As String = "crDetalleInventario.rpt"
        Private Const cPrimaryKey As String = "ID"


#End Region

#Region "Properties"

        Public Shared ReadOnly Property TableName() As String
            Get
                Return cTableName
            End Get
        End Property


        Public Shared ReadOnly Property ReportName() As String
            Get
                Return cReportName
            End Get
        End Property

        Public Shared ReadOnly Property PrimaryKeyName() As String
            Get
                Return cPrimaryKey
            End Get
        End Property

#End Region

#Region "Enumerations"

#End Region

#Region "Methods"

        Public Shared Function GetTableDataSet(ByVal ID As Integer, Optional ByVal tableName As String = cTableName) As DataSet

            Try
                Dim ds As New DataSet()
                GetTableDataSet(ds, ID, tableName)
				Return Utilities.Utility.UnspecifyDataSet(ds)

            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                    Throw
                Else
                    Return Nothing
                End If
            End Try

        End Function

        ''' <summary>
        ''' No primary key constraint is added here. Loading twice into the same table therefore
        ''' appends the rows a second time instead of merging them.
        ''' </summary>
        Public Shared Sub GetTableDataSet(ByRef ds As DataSet, _
                                          ByVal ID As Integer, _
                                          Optional ByVal tableName As String = cTableName)

            Try

                Dim db As Database = DatabaseFactory.CreateDatabase()
                Dim Command As DbCommand = db.GetStoredProcCommand("POSSPDetalleInventarioSelect")

                db.AddInParameter(Command, "@ID", DbType.Int32, ID)
                db.LoadDataSet(Command, ds, tableName)

            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw

            End Try

        End Sub

        Public Shared Function Save(ByRef ds As DataSet, Optional ByVal tableName As String = cTableName) As Integer

            Dim db As Database = DatabaseFactory.CreateDatabase()

            Try

                Dim ret As Integer = 0
                ' InsertUpdateCommand is called twice, so inserts and updates each get their own
                ' command for the same procedure. The whole batch runs in one transaction and
                ' returns the number of rows affected.
                ret = db.UpdateDataSet(ds, tableName, InsertUpdateCommand, InsertUpdateCommand, DeleteCommand, UpdateBehavior.Transactional)
                Return ret

            Catch ex As Exception

                ExceptionPolicy.HandleException(ex, "Exception Policy")
                Throw ex

            Finally

            End Try

        End Function

        Public Shared Function Save(ByRef ds As DataSet, ByRef db As Database, ByRef dbt As DbTransaction, Optional ByVal tableName As String = cTableName) As Integer

            Try

                ' Runs in the caller's transaction. Committing or rolling back is left to whoever
                ' opened dbt.
                Return db.UpdateDataSet(ds, tableName, InsertUpdateCommand, InsertUpdateCommand, DeleteCommand, dbt)

            Catch ex As Exception

                ExceptionPolicy.HandleException(ex, "Exception Policy")
                Throw ex

            End Try

        End Function

        Public Shared Function InsertUpdateCommand() As DbCommand

            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPDetalleInventarioInsertUpdate")
            ' Every value, the key included, is read from the Current row version. An edited ID is
            ' therefore sent as its new value, and the procedure gets no original key.
            db.AddInParameter(cmd, "@" & cPrimaryKey, DbType.Int32, cPrimaryKey, DataRowVersion.Current)

            db.AddInParameter(cmd, "@Renglon", DbType.Double, "Renglon", DataRowVersion.Current)
            db.AddInParameter(cmd, "@RenglonID", DbType.Int32, "RenglonID", DataRowVersion.Current)
            db.AddInParameter(cmd, "@Cantidad", DbType.Double, "Cantidad", DataRowVersion.Current)
            db.AddInParameter(cmd, "@CantidadA", DbType.Double, "CantidadA", DataRowVersion.Current)
            db.AddInParameter(cmd, "@Articulo", DbType.AnsiStringFixedLength, "Articulo", DataRowVersion.Current)

            Return cmd


        End Function

        Public Shared Function DeleteCommand() As DbCommand

            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPDetalleInventarioDelete")

            ' The delete procedure receives ID and Renglon together for each Deleted row.
            db.AddInParameter(cmd, "@" & cPrimaryKey, DbType.Int32, cPrimaryKey, DataRowVersion.Current)

            db.AddInParameter(cmd, "@Renglon", DbType.Double, "Renglon", DataRowVersion.Current)

            Return cmd

        End Function

#End Region

    End Class
End Namespace
