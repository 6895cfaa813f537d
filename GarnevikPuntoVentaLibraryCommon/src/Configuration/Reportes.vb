Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Drawing

Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Microsoft.Practices.EnterpriseLibrary.Security.Cryptography

Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Common.Utilities.Encryption

Namespace Configuration

''' <summary>
''' Data access for the report catalogue. It reads through a dynamic WHERE procedure, saves inserts,
''' updates and deletes through three stored-procedure commands, and runs any report's own data
''' procedure from a JSON description.
''' </summary>
Public Class Reportes

#Region " Constants "

  Private Const cValueMember As String = "clv_reporte"
  Private Const cDisplayMember As String = "reporte"
  Private Const cTableName As String = "Reportes"
  Private Const cReportName As String = "crReportes.rpt"
  Private Const cPrimaryKey As String = "clv_reporte"

#End Region

#Region " Properties "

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

#End Region

#Region " Read "

  ''' <summary>
  ''' With the default arguments, this loads the whole catalogue with a key constraint. It returns
  ''' Nothing instead of rethrowing when the exception policy allows it.
  ''' </summary>
  Public Shared Function GetTableDataSet(Optional ByVal criteria As String = "", Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
    Try
      '
      ' Obtiene el DataSet de la información
      '
      Dim ds As New DataSet
      GetTableDataSet(ds, criteria, tableName, blnPrimaryKey)
      Return Utility.UnspecifyDataSet(ds)
    Catch ex As Exception
      If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
      Return Nothing
    End Try
  End Function ' GetTableDataSet() As DataSet

  Public Shared Sub GetTableDataSet(ByRef ds As DataSet, Optional ByVal criteria As String = "", Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True)
    Try
      '
      ' Obtiene el DataSet de la información
      '
      Dim db As Database = DatabaseFactory.CreateDatabase()
      Dim dbCmd As DbCommand = db.GetStoredProcCommand("POSSPReportesSelectDynamic")
      ' criteria is sent unchanged as @WhereCondition, including the default empty string.
      ' POSSPReportesSelectDynamic alone decides what an empty or malformed condition does.
      db.AddInParameter(dbCmd, "@WhereCondition", DbType.String, criteria)
      db.LoadDataSet(dbCmd, ds, tableName)
      '
      ' Add key for Select operations
      '
      If blnPrimaryKey Then
        ' The Contains check lets the same DataSet be loaded again without adding a second
        ' constraint named pkclv_reporte, which would fail as a duplicate name.
        If Not ds.Tables(tableName).Constraints.Contains("pk" & cPrimaryKey) Then
          ' The True argument makes the unique constraint the table's primary key, so Rows.Find by
          ' clv_reporte works. Duplicate clv_reporte values in the loaded rows make this call
          ' throw.
          ds.Tables(tableName).Constraints.Add("pk" & cPrimaryKey, ds.Tables(tableName).Columns(cPrimaryKey), True)
        End If
      End If
      '
    Catch ex As Exception
      If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
    End Try
  End Sub ' GetTableDataSet( ByRef ds As DataSet, ... ) 

#End Region

#Region " Create, Update "

  ''' <summary>
  ''' Added, modified and deleted rows each go to their own command, all inside one transaction
  ''' opened and committed by the data block. A failing row rolls back the whole batch, and the
  ''' return value is the number of rows affected. The exception policy runs first, and then the
  ''' exception is rethrown whatever the policy returns.
  ''' </summary>
  Public Shared Function Save(ByRef ds As DataSet, Optional ByVal tableName As String = cTableName) As Integer
    '
    Dim db As Database = DatabaseFactory.CreateDatabase()
    '
    Try
      '
      Save = db.UpdateDataSet(ds, tableName, _
        InsertCommand(), UpdateCommand(), DeleteCommand(), UpdateBehavior.Transactional)
      '
    Catch ex As Exception
      '
      ExceptionPolicy.HandleException(ex, "Exception Policy")
      '
      Throw ex
      '
    End Try
    '
  End Function ' Save( ByRef ds As DataSet ) As Integer

  ''' <summary>
  ''' Uses the same command mapping but enlists in the caller's transaction dbt. Commit or rollback
  ''' is left to the caller, so several tables can be saved together.
  ''' </summary>
  Public Shared Function Save(ByRef ds As DataSet, ByRef db As Database, ByRef dbt As DbTransaction, Optional ByVal tableName As String = cTableName) As Integer
    '
    Try
      '
      Return db.UpdateDataSet(ds, tableName, _
        InsertCommand(), UpdateCommand(), DeleteCommand(), dbt)
      '
    Catch ex As Exception
      '
      ExceptionPolicy.HandleException(ex, "Exception Policy")
      '
      Throw ex
      '
    End Try
    '
  End Function ' Save( ByRef ds As DataSet, ByRef db As Database, ByRef dbt As DbTransaction ) As Integer

  ''' <summary>
  ''' Each call builds a new command. The string arguments are source column names, so the current
  ''' values of an added row fill the parameters.
  ''' </summary>
  Public Shared Function InsertCommand() As DbCommand
    '
    Dim db As Database = DatabaseFactory.CreateDatabase()
    Dim dbCmd As DbCommand = db.GetStoredProcCommand("POSSPReportesInsert")
    '
    db.AddInParameter(dbCmd, "@reporte", DbType.AnsiString, cDisplayMember, DataRowVersion.Current)
    db.AddInParameter(dbCmd, "@descripcion", DbType.AnsiString, "descripcion", DataRowVersion.Current)
    db.AddInParameter(dbCmd, "@ruta", DbType.AnsiString, "ruta", DataRowVersion.Current)
    db.AddInParameter(dbCmd, "@stored_procedure", DbType.AnsiString, "stored_procedure", DataRowVersion.Current)
    db.AddInParameter(dbCmd, "@nombre_tabla", DbType.AnsiString, "nombre_tabla", DataRowVersion.Current)
    db.AddInParameter(dbCmd, "@clv_modulo", DbType.Int64, "clv_modulo", DataRowVersion.Current)
    db.AddInParameter(dbCmd, "@clv_tiporeporte", DbType.Int64, "clv_tiporeporte", DataRowVersion.Current)
    '
    db.AddOutParameter(dbCmd, "@clv_reporte", DbType.Int64, 32)
    dbCmd.Parameters("@clv_reporte").SourceColumn = cPrimaryKey
    '
    Return dbCmd
    '
  End Function ' InsertCommand() As DbCommand

  ''' <summary>
  ''' Used for modified rows. Unlike the insert, it sends clv_reporte as an input so the procedure
  ''' can find the existing record, and it reads nothing back.
  ''' </summary>
  Public Shared Function UpdateCommand() As DbCommand
    '
    Dim db As Database = DatabaseFactory.CreateDatabase()
    Dim dbCmd As DbCommand = db.GetStoredProcCommand("POSSPReportesInsertUpdate")
    '
    db.AddInParameter(dbCmd, "@clv_reporte", DbType.Int64, "clv_reporte", DataRowVersion.Current)
    db.AddInParameter(dbCmd, "@reporte", DbType.AnsiString, cDisplayMember, DataRowVersion.Current)
    db.AddInParameter(dbCmd, "@descripcion", DbType.AnsiString, "descripcion", DataRowVersion.Current)
    db.AddInParameter(dbCmd, "@ruta", DbType.AnsiString, "ruta", DataRowVersion.Current)
    db.AddInParameter(dbCmd, "@stored_procedure", DbType.AnsiString, "stored_procedure", DataRowVersion.Current)
    db.AddInParameter(dbCmd, "@nombre_tabla", DbType.AnsiString, "nombre_tabla", DataRowVersion.Current)
    db.AddInParameter(dbCmd, "@clv_modulo", DbType.Int64, "clv_modulo", DataRowVersion.Current)
    db.AddInParameter(dbCmd, "@clv_tiporeporte", DbType.Int64, "clv_tiporeporte", DataRowVersion.Current)
    '
    Return dbCmd
    '
  End Function ' UpdateCommand() As DbCommand

#End Region

#Region " Delete "

  ''' <summary>
  ''' Used for rows marked deleted; only the clv_reporte column is sent.
  ''' </summary>
  Public Shared Function DeleteCommand() As DbCommand
    '
    Dim db As Database = DatabaseFactory.CreateDatabase()
    Dim dbCmd As DbCommand = db.GetStoredProcCommand("POSSPReportesDelete")
    '
    db.AddInParameter(dbCmd, "@clv_reporte", DbType.Int64, "clv_reporte", DataRowVersion.Current)
    '
    Return dbCmd
    '
  End Function ' DeleteCommand() As DbCommand

#End Region

  ''' <summary>
  ''' Runs a report's data procedure described in JSON; the deserialized ReportInfo supplies the
  ''' procedure name, the parameter list and the result table name. Errors skip the exception
  ''' policy: the message is copied into strMensaje and Nothing is returned. On success strMensaje
  ''' is left untouched.
  ''' </summary>
  Public Shared Function GetDataSource(ByVal JSONProcedure As String, ByRef strMensaje As String) As DataSet
    Try
      '
      ' Obtiene el DataSet de la informacion
      '
      Dim sp As Utilities.ReportInfo = Serialization.Newtonsoft.DeserializeJSON(Of Utilities.ReportInfo)(JSONProcedure)
      Dim ds As New DataSet()
      Dim db As Database = DatabaseFactory.CreateDatabase()
      Dim dbCmd As DbCommand = db.GetStoredProcCommand(sp.sp_name)
      '' Pasa parametros de Reporte a crear.
      For Each p As MyDbParameter In sp.params
        ' Parameters are added as inputs in list order, with name, DbType and value taken straight
        ' from the JSON. An empty list runs the procedure with no parameters.
        db.AddInParameter(dbCmd, p.param_name, p.type, p.value)
      Next
      db.LoadDataSet(dbCmd, ds, sp.tablename)
      Return Utility.UnspecifyDataSet(ds)
    Catch ex As Exception
      strMensaje = ex.Message
      Return Nothing
    End Try
  End Function

End Class
End Namespace
