' Reads and writes coupon rows through a fixed set of stored procedures, and each call opens the
' default configured database. Each read comes in two forms. A Function builds a new DataSet,
' delegates to the matching Sub and passes the result through Utility.UnspecifyDataSet, while a
' Sub loads into a DataSet the caller supplies. Save hands the pending row changes to the adapter
' together with the commands built by InsertCommand, UpdateCommand and DeleteCommand, whose
' parameters are bound to row columns by name. Aplicar and Cancelar run single-shot procedures and
' report the outcome through a Boolean and a message rather than through exceptions.
Imports System.Data.Common
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Microsoft.Practices.EnterpriseLibrary.Data.Sql
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Logistics
Public Class Cupones

    ''' <summary>
    ''' Column names shared by the public properties and the command builders. cDisplayMember is
    ''' also used as the name of an Int64 parameter in the insert and update commands.
    ''' </summary>
    Private Const cDisplayMember As String = "clv_promocion"
    Private Const cValueMember As String = "clv_cupon"
    Private Const cTableName As String = "Cupones"
    Private Const cReportName As String = "crCupones.rpt"
    Private Const cPrimaryKey As String = "clv_cupon"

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
    ''' Returns Nothing when the policy swallows a failure. If the Sub's own handler swallows it
    ''' first, this returns the partly filled or empty DataSet instead. If the Sub rethrows, the
    ''' policy runs a second time here on the same exception.
    ''' </summary>
    Public Shared Function GetRecord(ByVal PrimaryKey As Int64, Optional ByVal tableName As String = "Cupones", Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
        Try
            Dim ds As DataSet = New DataSet()
            GetRecord(ds, PrimaryKey, tableName, blnPrimaryKey)
            Return CType(Utility.UnspecifyDataSet(ds), DataSet)
        Catch e As Exception
            If ExceptionPolicy.HandleException(e, "Exception Policy") Then
                Throw
            End If
            Return Nothing
        End Try
    End Function

    Public Shared Sub GetRecord(ByRef ds As DataSet, ByVal PrimaryKey As Int64, Optional ByVal tableName As String = "Cupones", Optional ByVal blnPrimaryKey As Boolean = True)
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPCuponesSelect")

            ' Selects a single coupon by its clv_cupon key.
            db.AddInParameter(dbCommand, "@cupon", DbType.Int64, PrimaryKey)
            db.LoadDataSet(dbCommand, ds, tableName)

            ' Marks clv_cupon as the table's primary key under the constraint name "pk" &
            ' "clv_cupon" = "pkclv_cupon". The Contains check stops a second load into the same
            ' DataSet from adding that name again, which would throw. Once the key exists, later
            ' loads update rows with matching keys instead of appending duplicates.
            If blnPrimaryKey AndAlso Not ds.Tables(tableName).Constraints.Contains("pk" & cPrimaryKey) Then
                ds.Tables(tableName).Constraints.Add("pk" & cPrimaryKey, ds.Tables(tableName).Columns(cPrimaryKey), True)
            End If

        Catch e As Exception
            If ExceptionPolicy.HandleException(e, "Exception Policy") Then
                Throw
            End If
        End Try
    End Sub

    Public Shared Function GetTableDataSet(Optional ByVal criteria As String = "", Optional ByVal tableName As String = "Cupones", Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
        Try
            Dim ds As DataSet = New DataSet()
            GetTableDataSet(ds, criteria, tableName, blnPrimaryKey)
            Return CType(Utility.UnspecifyDataSet(ds), DataSet)
        Catch e As Exception
            If ExceptionPolicy.HandleException(e, "Exception Policy") Then
                Throw
            End If
            Return Nothing
        End Try
    End Function

    Public Shared Sub GetTableDataSet(ByRef ds As DataSet, Optional ByVal criteria As String = "", Optional ByVal tableName As String = "Cupones", Optional ByVal blnPrimaryKey As Boolean = True)
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPCuponesSelectDynamic")

            ' The criteria text reaches the procedure unchanged as @WhereCondition. What it may
            ' contain, and how the default empty string is treated, is decided there.
            db.AddInParameter(dbCommand, "@WhereCondition", DbType.String, CType(criteria, String))
            db.LoadDataSet(dbCommand, ds, tableName)

            If blnPrimaryKey AndAlso Not ds.Tables(tableName).Constraints.Contains("pk" & cPrimaryKey) Then
                ds.Tables(tableName).Constraints.Add("pk" & cPrimaryKey, ds.Tables(tableName).Columns(cPrimaryKey), True)
            End If

        Catch e As Exception
            If ExceptionPolicy.HandleException(e, "Exception Policy") Then
                Throw
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Applies every added, modified and deleted row of the table in one transaction that rolls
    ''' back as a whole on failure, and returns the count of rows the adapter reports as affected.
    ''' Unlike the readers, this always rethrows after the policy runs and ignores the policy's
    ''' result. The database is created outside the Try, so a configuration failure skips the
    ''' policy.
    ''' </summary>
    Public Shared Function Save(ByRef ds As DataSet, Optional ByVal tableName As String = "Cupones") As Integer
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Try
            Save = db.UpdateDataSet(ds, tableName, InsertCommand, UpdateCommand, DeleteCommand, UpdateBehavior.Transactional)
        Catch e As Exception
            ExceptionPolicy.HandleException(e, "Exception Policy")
            Throw e
        End Try
    End Function

    ''' <summary>
    ''' Enlists the changes in the caller's open transaction dbt on the caller's db. Committing or
    ''' rolling back is left to the caller, so several tables can be saved atomically.
    ''' </summary>
    Public Shared Function Save(ByRef ds As DataSet, ByRef db As Database, ByRef dbt As DbTransaction, Optional ByVal tableName As String = "Cupones") As Integer
        Try
            Return db.UpdateDataSet(ds, tableName, InsertCommand, UpdateCommand, DeleteCommand, dbt)
        Catch e As Exception
            ExceptionPolicy.HandleException(e, "Exception Policy")
            Throw e
        End Try
    End Function

    ''' <summary>
    ''' Builds a new command on each call. Each input parameter reads the Current version of the
    ''' column with the same name.
    ''' </summary>
    Public Shared Function InsertCommand() As DbCommand
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPCuponesInsert")

        db.AddInParameter(dbCommand, "@" & cDisplayMember, DbType.Int64, cDisplayMember, DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@GUID", DbType.AnsiString, "GUID", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@cliente", DbType.AnsiString, "cliente", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@aplicado", DbType.Boolean, "aplicado", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@fecha_aplicacion", DbType.DateTime, "fecha_aplicacion", DataRowVersion.Current)
        ' The procedure produces the key. Mapping this output parameter to the clv_cupon column
        ' lets the adapter write the new key back into the inserted row, so the primary key
        ' constraint then holds the real value.
        db.AddOutParameter(dbCommand, "@" & cPrimaryKey, DbType.Int64, 32)
        dbCommand.Parameters("@" & cPrimaryKey).SourceColumn = cPrimaryKey

        Return dbCommand
    End Function

    ''' <summary>
    ''' Used for modified rows. It sends the key plus every value column to the InsertUpdate
    ''' procedure, whereas InsertCommand omits the key and reads it back.
    ''' </summary>
    Public Shared Function UpdateCommand() As DbCommand
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPCuponesInsertUpdate")

        db.AddInParameter(dbCommand, "@" & cPrimaryKey, DbType.Int64, cPrimaryKey, DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@" & cDisplayMember, DbType.Int64, cDisplayMember, DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@GUID", DbType.AnsiString, "GUID", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@cliente", DbType.AnsiString, "cliente", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@aplicado", DbType.Boolean, "aplicado", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@fecha_aplicacion", DbType.DateTime, "fecha_aplicacion", DataRowVersion.Current)

        Return dbCommand
    End Function

    Public Shared Function DeleteCommand() As DbCommand
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPCuponesDelete")

        db.AddInParameter(dbCommand, "@" & cPrimaryKey, DbType.Int64, cPrimaryKey, DataRowVersion.Current)

        Return dbCommand
    End Function

    Public Shared Function Search(ByVal criteria As String, Optional ByVal tableName As String = "Cupones") As DataSet
        Try
            Dim ds As DataSet = New DataSet()
            Search(ds, criteria, tableName)
            Return CType(Utility.UnspecifyDataSet(ds), DataSet)
        Catch e As Exception
            If ExceptionPolicy.HandleException(e, "Exception Policy") Then
                Throw
            End If
            Return Nothing
        End Try
    End Function

    Public Shared Sub Search(ByRef ds As DataSet, ByVal criteria As String, Optional ByVal tableName As String = "Cupones")
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPCuponesSearch")

            ' No primary key constraint is added here, unlike GetRecord and GetTableDataSet, so
            ' repeated searches into one DataSet append rows.
            db.AddInParameter(dbCommand, "@criteria", DbType.String, CType(criteria, String))
            db.LoadDataSet(dbCommand, ds, tableName)
        Catch e As Exception
            If ExceptionPolicy.HandleException(e, "Exception Policy") Then
                Throw
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns True whenever the procedure runs without throwing. Message is then set to the scalar
    ''' result after SqlValidators.doZeroStringIfDBNull, so any refusal the procedure reports must
    ''' be read from Message. On an exception it returns False with the exception text, and the
    ''' exception policy is not involved.
    ''' </summary>
    Public Shared Function Aplicar(ByVal clv_cupon As Int64, ByVal PrimaryKey As Int32, ByRef Message As String) As Boolean
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPCuponesAplicar")
            db.AddInParameter(cmd, "@clv_cupon", DbType.Int64, clv_cupon)
            ' @ID is an Int32, while the coupon key alongside it is an Int64.
            db.AddInParameter(cmd, "@ID", DbType.Int32, PrimaryKey)
            Message = CStr(SqlValidators.doZeroStringIfDBNull(db.ExecuteScalar(cmd)))
            Return True
        Catch ex As Exception
            Message = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same contract as Aplicar, but runs POSSPCuponesCancelar with the same two parameters.
    ''' </summary>
    Public Shared Function Cancelar(ByVal clv_cupon As Int64, ByVal PrimaryKey As Int32, ByRef Message As String) As Boolean
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPCuponesCancelar")
            db.AddInParameter(cmd, "@clv_cupon", DbType.Int64, clv_cupon)
            db.AddInParameter(cmd, "@ID", DbType.Int32, PrimaryKey)
            Message = CStr(SqlValidators.doZeroStringIfDBNull(db.ExecuteScalar(cmd)))
            Return True
        Catch ex As Exception
            Message = ex.Message
            Return False
        End Try
    End Function

End Class
End Namespace
