' Loads, saves, cancels, validates and applies rows of the Incidencias table through stored
' procedures on Enterprise Library's default Database. Each read comes as a pair: a Function
' creates a new DataSet, fills it through the Sub overload of the same name, and returns it after
' Utility.UnspecifyDataSet. The Sub does the database work and can add a unique constraint named
' pkIncidencia on the ID column. Save sends added and modified rows through one command built by
' InsertCommand, either in its own transaction or in the caller's. Read failures go to the
' "Exception Policy" handler, which decides whether they are rethrown.
Imports System.Data.Common
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace HumanResources


Public Class Incidencias

    ''' <summary>
    ''' These names are exposed only through the shared read-only properties below; cTableName is
    ''' also the default table name for the load and save methods.
    ''' </summary>
    Private Const cValueMember As String = "ID"
    Private Const cDisplayMember As String = "DisplayMember"
    Private Const cTableName As String = "Incidencias"
    Private Const cReportName As String = "crIncidencias.rpt"
    Private Const cPrimaryKey As String = "ID"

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
    ''' Returns Nothing instead of throwing when the exception policy handles the error without
    ''' asking for a rethrow. The default blnPrimaryKey is True here but False on the Sub overload,
    ''' so calling this Function without the flag adds the constraint.
    ''' </summary>
    Public Shared Function GetRecord(ByVal PrimaryKey As String, Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
        Try
            Dim ds As New DataSet
            ' The Sub overload fills ds in place; the Function adds nothing but the
            ' UnspecifyDataSet step and the error handling.
            GetRecord(ds, PrimaryKey, tableName, blnPrimaryKey)
            Return CType(Utility.UnspecifyDataSet(ds), DataSet)
        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                Throw
            End If
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' PrimaryKey arrives as a string but is sent as an Int32 parameter, so it must hold an integer
    ''' value; a non-numeric string makes the call fail and the error goes to the exception policy.
    ''' </summary>
    Public Shared Sub GetRecord(ByRef ds As DataSet, ByVal PrimaryKey As String, Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = False)
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPIncidenciaSelect")

            db.AddInParameter(dbCommand, "@ID", DbType.Int32, PrimaryKey)

            ' LoadDataSet creates the table named tableName in ds, or adds the rows to an existing
            ' table of that name.
            db.LoadDataSet(dbCommand, ds, tableName)
            If (blnPrimaryKey) Then
                ' Checking for the constraint first keeps a second load into the same DataSet from
                ' failing with a duplicate constraint name.
                If (ds.Tables(tableName).Constraints.Contains("pkIncidencia") = False) Then
                    ' True makes this the table's primary key, so Rows.Find can look up by ID and
                    ' a row with a repeated ID is rejected.
                    ds.Tables(tableName).Constraints.Add("pkIncidencia", ds.Tables(tableName).Columns("ID"), True)
                End If
            End If
        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                Throw
            End If
        End Try
    End Sub

    Public Shared Function GetTableDataSet(Optional ByVal criteria As String = "", Optional ByVal tableName As String = "Incidencias", Optional ByVal blnPrimaryKey As Boolean = False) As DataSet
        Try
            Dim ds As New DataSet
            GetTableDataSet(ds, criteria, tableName, blnPrimaryKey)
            Return CType(Utility.UnspecifyDataSet(ds), DataSet)
        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                Throw
            End If
            Return Nothing
        End Try
    End Function

    Public Shared Sub GetTableDataSet(ByRef ds As DataSet, Optional ByVal criteria As String = "", Optional ByVal tableName As String = "Incidencias", Optional ByVal blnPrimaryKey As Boolean = False)
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPIncidenciasSelectDynamic")

            db.AddInParameter(dbCommand, "@WhereCondition", DbType.String, SqlValidators.doDBNullIfZeroString(criteria))

            db.LoadDataSet(dbCommand, ds, tableName)
            If (blnPrimaryKey) Then
                If (ds.Tables(tableName).Constraints.Contains("pkIncidencia") = False) Then
                    ds.Tables(tableName).Constraints.Add("pkIncidencia", ds.Tables(tableName).Columns("ID"), True)
                End If
            End If
        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                Throw
            End If
        End Try
    End Sub

    ''' <summary>
    ''' UpdateDataSet runs the InsertUpdate command once per added row and once per modified row,
    ''' and receives Nothing as the delete command, so a table that holds deleted rows makes the
    ''' update fail. Transactional behaviour rolls back the whole batch if any row fails; the result
    ''' is the number of rows affected.
    ''' </summary>
    Public Shared Function Save(ByRef ds As DataSet, Optional ByVal tableName As String = cTableName) As Integer
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Try
            ' Arguments are in the order insert command, update command, delete command, so two
            ' separate InsertCommand instances serve inserts and updates.
            Return db.UpdateDataSet(ds, tableName, InsertCommand(), InsertCommand(), Nothing, UpdateBehavior.Transactional)
        Catch ex As Exception
            ' The handler's return value is ignored and the exception is always rethrown, so Save
            ' never returns a count after a failure.
            ExceptionPolicy.HandleException(ex, "Exception Policy")
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' For saves that must share a transaction with other work: db and the open transaction dbt
    ''' come from the caller, who must commit or roll back afterwards.
    ''' </summary>
    Public Shared Function Save(ByRef ds As DataSet, ByRef db As Database, ByRef dbt As DbTransaction, Optional ByVal tableName As String = cTableName) As Integer
        Try
            Return db.UpdateDataSet(ds, tableName, InsertCommand(), InsertCommand(), Nothing, dbt)
        Catch ex As Exception
            ExceptionPolicy.HandleException(ex, "Exception Policy")
            Throw ex
        End Try
    End Function

    Public Shared Function InsertCommand() As DbCommand
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPIncidenciaInsertUpdate")

        db.AddInParameter(dbCommand, "@Mov", DbType.AnsiString, "Mov", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@FechaEmision", DbType.Date, "FechaEmision", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Observaciones", DbType.AnsiString, "Observaciones", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Concepto", DbType.AnsiString, "Concepto", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Sucursal", DbType.Int32, "Sucursal", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Personal", DbType.AnsiString, "Personal", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@id", DbType.AnsiString, "ID", DataRowVersion.Current)

        Return dbCommand

    End Function

    Public Shared Function Cancelar(ByVal PrimaryKey As Integer, ByVal clv_usuario As Long, ByVal Motivo As String, ByRef strMensaje As String) As Boolean
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPIncidenciaDelete")

            db.AddInParameter(dbCommand, "@ID", DbType.Int32, PrimaryKey)
            db.AddInParameter(dbCommand, "@Observaciones", DbType.String, Motivo)

            db.ExecuteNonQuery(dbCommand)
            Return True
        Catch ex As Exception
            strMensaje = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' IncidenciaAfectar returns True or throws, never False, so Incorrecto comes only from an
    ''' exception whose message is copied into strMensaje.
    ''' </summary>
    Public Shared Function IncidenciaProcesar(ByVal ID As Integer, ByRef strMensaje As String, ByRef HasToPrint As Boolean, ByVal observaciones As String) As ProcessResult
        Try
            If (Not IncidenciaAfectar(ID, observaciones, strMensaje)) Then
                Return ProcessResult.Incorrecto
            End If

            'técnicamente se retorna que el proceso fue satisfactorio
            Return ProcessResult.Correcto
        Catch ex As Exception
            strMensaje = ex.Message
            Return ProcessResult.Incorrecto
        End Try
    End Function

    ''' <summary>
    ''' Runs the apply procedure with a 60-second timeout and loads its output into a local DataSet
    ''' table named Resultado that is never read; failure therefore shows only as an exception,
    ''' rethrown to IncidenciaProcesar.
    ''' </summary>
    Private Shared Function IncidenciaAfectar(ByVal ID As Integer, ByVal observaciones As String, ByRef strMensaje As String) As Boolean
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPIncidenciaAfectar")
            dbCommand.CommandTimeout = 60

            db.AddInParameter(dbCommand, "@ID", DbType.Int32, ID)
            db.AddInParameter(dbCommand, "@Observaciones", DbType.String, observaciones)

            Dim ds As New DataSet
            db.LoadDataSet(dbCommand, ds, "Resultado")
        Catch ex As Exception
            Throw ex
        End Try

        Return True
    End Function

    Public Shared Function Validate(ByVal ID As Integer, ByRef Mensaje As String) As Boolean

        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPIncidenciaValidacion")

        db.AddInParameter(dbCommand, "@ID", DbType.Int32, ID)
        db.AddOutParameter(dbCommand, "@Mensaje", DbType.String, 255)
        db.AddOutParameter(dbCommand, "@Validacion", DbType.Boolean, 4)

        db.ExecuteNonQuery(dbCommand)

        Mensaje = SqlValidators.doZeroStringIfDBNull(db.GetParameterValue(dbCommand, "@Mensaje"))

        Return SqlValidators.doFalseIfDBNull(db.GetParameterValue(dbCommand, "@Validacion"))

    End Function

    ''' <summary>
    ''' Fills a table named FormatoVacaciones from the report procedure for one record ID and
    ''' returns the DataSet after UnspecifyDataSet; on a handled error without rethrow it returns
    ''' Nothing.
    ''' </summary>
    Public Shared Function GetReporteVacaciones(ByVal PrimaryKey As Integer, Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
        Try
            Dim ds As New DataSet
            GetReporteVacaciones(ds, PrimaryKey, "FormatoVacaciones", blnPrimaryKey)
            Return CType(Utility.UnspecifyDataSet(ds), DataSet)
        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                Throw
            End If
            Return Nothing
        End Try
    End Function

    Public Shared Sub GetReporteVacaciones(ByRef ds As DataSet, ByVal PrimaryKey As Integer, Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True)
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPReporteFormatoVacaciones")
            ' A CommandTimeout of 3600 seconds gives the report query up to one hour, compared
            ' with the 60 seconds used by IncidenciaAfectar.
            dbCommand.CommandTimeout = 3600

            db.AddInParameter(dbCommand, "@ID", DbType.Int32, PrimaryKey)

            db.LoadDataSet(dbCommand, ds, "FormatoVacaciones")
        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                Throw
            End If
        End Try
    End Sub

End Class

End Namespace
