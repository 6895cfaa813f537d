' Wraps the Promociones table's stored procedures through the Enterprise Library data block. Two
' select paths fill a DataSet table and can mark clv_promocion as its primary key, and two Save
' overloads push the table's pending row changes back through the three command factories. Each
' read method comes as a function that builds a fresh DataSet and as a Sub that fills one the
' caller supplies, so several tables can share one set. Read errors go to the "Exception Policy"
' handler and may be swallowed, while Save always rethrows.
Imports System.Data.Common
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Logistics
    Public Class Promociones
        ''' <summary>
        ''' Column, table and report names used by the shared accessors below and by the command
        ''' factories, which bind their parameters to these column names.
        ''' </summary>
        Const cValueMember As String = "clv_promocion"
        Const cDisplayMember As String = "descripcion"
        Const cTableName As String = "Promociones"
        Const cReportName As String = "crPromociones.rpt"
        Const cPrimaryKey As String = "clv_promocion"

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

        ''' <summary>
        ''' Fills a new DataSet through the Sub overload and passes it through
        ''' Utility.UnspecifyDataSet. If the policy asks for a rethrow, the original exception
        ''' propagates; otherwise the caller gets Nothing.
        ''' </summary>
        Public Shared Function GetRecord(ByVal PrimaryKey As Long, Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
            Try
                Dim ds As New DataSet
                GetRecord(ds, PrimaryKey, tableName, blnPrimaryKey)
                Return Utility.UnspecifyDataSet(ds)
            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Loads the rows for PrimaryKey into tableName, adding to whatever ds already holds.
        ''' </summary>
        Public Shared Sub GetRecord(ByRef ds As DataSet, ByVal PrimaryKey As Long, Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True)
            Try
                Dim db As Database = DatabaseFactory.CreateDatabase()
                Dim dbcSelectCommand As DbCommand = db.GetStoredProcCommand("POSSPPromocionesSelect")
                db.AddInParameter(dbcSelectCommand, "@clv_promocion", DbType.String, PrimaryKey)
                db.LoadDataSet(dbcSelectCommand, ds, tableName)
                ' The name check lets the same DataSet be filled again, since adding a second
                ' constraint named pkclv_promocion would throw. Passing True makes the unique
                ' constraint the table's primary key, so Rows.Find by clv_promocion works.
                If blnPrimaryKey AndAlso Not ds.Tables(tableName).Constraints.Contains("pkclv_promocion") Then
                    ds.Tables(tableName).Constraints.Add("pkclv_promocion", ds.Tables(tableName).Columns("clv_promocion"), True)
                End If
            Catch ex As Exception
                ' When the policy does not rethrow, the error is swallowed and ds keeps whatever
                ' was loaded before the failure.
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
            End Try
        End Sub

        Public Shared Function GetTableDataSet(Optional ByVal criteria As String = "", Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
            Try
                Dim ds As New DataSet
                GetTableDataSet(ds, criteria, tableName, blnPrimaryKey)
                Return Utility.UnspecifyDataSet(ds)
            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
                Return Nothing
            End Try
        End Function

        Public Shared Sub GetTableDataSet(ByRef ds As DataSet, Optional ByVal criteria As String = "", Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True)
            Try
                Dim db As Database = DatabaseFactory.CreateDatabase()
                Dim dbcSelectCommand As DbCommand = db.GetStoredProcCommand("POSSPPromocionesSelectDynamic")
                db.AddInParameter(dbcSelectCommand, "@WhereCondition", DbType.String, criteria)
                db.LoadDataSet(dbcSelectCommand, ds, tableName)
                If blnPrimaryKey AndAlso Not ds.Tables(tableName).Constraints.Contains("pkclv_promocion") Then
                    ds.Tables(tableName).Constraints.Add("pkclv_promocion", ds.Tables(tableName).Columns("clv_promocion"), True)
                End If
            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
            End Try
        End Sub

        ''' <summary>
        ''' Sends every added, modified and deleted row of tableName through the insert, update and
        ''' delete commands in one transaction, so a failure on any row rolls back the others.
        ''' Returns the count of affected rows.
        ''' </summary>
        Public Shared Function Save(ByRef ds As DataSet, Optional ByVal tableName As String = cTableName) As Integer
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Try
                Return db.UpdateDataSet(ds, tableName, InsertCommand(), UpdateCommand(), DeleteCommand(), UpdateBehavior.Transactional)
            Catch ex As Exception
                ExceptionPolicy.HandleException(ex, "Exception Policy")
                Throw ex
            End Try
        End Function

        ''' <summary>
        ''' Works like the other Save but enlists in the caller's transaction dbt, so the caller
        ''' commits or rolls back and can save several tables together. db should be the Database
        ''' whose connection opened dbt.
        ''' </summary>
        Public Shared Function Save(ByRef ds As DataSet, ByRef db As Database, ByRef dbt As DbTransaction, Optional ByVal tableName As String = cTableName) As Integer
            Try
                Return db.UpdateDataSet(ds, tableName, InsertCommand(), UpdateCommand(), DeleteCommand(), dbt)
            Catch ex As Exception
                ExceptionPolicy.HandleException(ex, "Exception Policy")
                Throw ex
            End Try
        End Function

        ''' <summary>
        ''' Parameters are bound to source columns with the Current row version, so the adapter
        ''' fills them from each row during Save rather than from fixed values.
        ''' </summary>
        Public Shared Function InsertCommand() As DbCommand
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbcInsertCommand As DbCommand = db.GetStoredProcCommand("POSSPPromocionesInsert")

            db.AddInParameter(dbcInsertCommand, "@descripcion", DbType.AnsiString, cDisplayMember, DataRowVersion.Current)
            db.AddInParameter(dbcInsertCommand, "@inicio", DbType.DateTime, "inicio", DataRowVersion.Current)
            db.AddInParameter(dbcInsertCommand, "@fin", DbType.DateTime, "fin", DataRowVersion.Current)
            db.AddInParameter(dbcInsertCommand, "@sp_validacion", DbType.AnsiString, "sp_validacion", DataRowVersion.Current)
            db.AddInParameter(dbcInsertCommand, "@sp_aplicacion", DbType.AnsiString, "sp_aplicacion", DataRowVersion.Current)
            ' The key produced by the procedure comes back as an output parameter, and its
            ' SourceColumn lets the adapter map it into the new row's clv_promocion.
            db.AddOutParameter(dbcInsertCommand, "@clv_promocion", DbType.Int64, 32)
            dbcInsertCommand.Parameters("@clv_promocion").SourceColumn = cPrimaryKey

            Return dbcInsertCommand
        End Function

        Public Shared Function UpdateCommand() As DbCommand
            Dim db As Database = DatabaseFactory.CreateDatabase()
            ' Updates go through the InsertUpdate procedure, with the row's existing clv_promocion
            ' passed in as input.
            Dim dbcUpdateCommand As DbCommand = db.GetStoredProcCommand("POSSPPromocionesInsertUpdate")

            db.AddInParameter(dbcUpdateCommand, "@clv_promocion", DbType.Int64, cPrimaryKey, DataRowVersion.Current)
            db.AddInParameter(dbcUpdateCommand, "@descripcion", DbType.AnsiString, cDisplayMember, DataRowVersion.Current)
            db.AddInParameter(dbcUpdateCommand, "@inicio", DbType.DateTime, "inicio", DataRowVersion.Current)
            db.AddInParameter(dbcUpdateCommand, "@fin", DbType.DateTime, "fin", DataRowVersion.Current)
            db.AddInParameter(dbcUpdateCommand, "@sp_validacion", DbType.AnsiString, "sp_validacion", DataRowVersion.Current)
            db.AddInParameter(dbcUpdateCommand, "@sp_aplicacion", DbType.AnsiString, "sp_aplicacion", DataRowVersion.Current)

            Return dbcUpdateCommand
        End Function

        Public Shared Function DeleteCommand() As DbCommand
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbcDeleteCommand As DbCommand = db.GetStoredProcCommand("POSSPPromocionesDelete")

            db.AddInParameter(dbcDeleteCommand, "@clv_promocion", DbType.Int64, cPrimaryKey, DataRowVersion.Current)

            Return dbcDeleteCommand
        End Function

    End Class
End Namespace
