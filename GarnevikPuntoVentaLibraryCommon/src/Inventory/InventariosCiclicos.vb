Imports System.Data.Common
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Common.Utilities.Utility
Imports Garnevik.PuntoVenta.Library.Common.Utilities.SqlValidators
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling

Namespace Inventory

    ''' <summary>
    ''' Data access for cyclic inventory counts: the header of a count of one warehouse, saved with its lines
    ''' (DetalleInventarioCiclico), validated, processed (the counted quantities become the stock) or cancelled.
    ''' The header table and the report table carry the same name.
    ''' </summary>
    Public Class InventariosCiclicos

#Region "Definitions"
        ''' <summary>
        ''' Name of the header table in the DataSet SaveRecord reads, and of the tables the read
        ''' methods load.
        ''' </summary>
        Private Const cTableName As String = "InventariosCiclico"
        ''' <summary>
        ''' Also the column SaveRecord writes into each line row through PrimaryKeyName, so the
        ''' lines table must have an ID column.
        ''' </summary>
        Private Const cPrimaryKey As String = "ID"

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
#End Region

#Region "Methods"

        Public Shared Function GetTableDataSet(ByVal Sucursal As Integer, Optional ByVal criteria As String = "", Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
            Try
                Dim db As Database = DatabaseFactory.CreateDatabase()
                Dim dbCmd As DbCommand = db.GetStoredProcCommand("POSSPInventariosCiclicosSelectDynamic")
                db.AddInParameter(dbCmd, "@Sucursal", DbType.Int32, Sucursal)
                db.AddInParameter(dbCmd, "@WhereCondition", DbType.String, criteria)
                ' Load fills the table and adds the key; any error lands in the Catch, where
                ' Nothing is returned unless the policy rethrows.
                Return Load(db, dbCmd, tableName, blnPrimaryKey, cPrimaryKey)
            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Loads the single header whose ID matches, keyed on ID by default.
        ''' </summary>
        Public Shared Function GetRecord(ByVal PrimaryKey As Integer, Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
            Try
                Dim db As Database = DatabaseFactory.CreateDatabase()
                Dim dbCmd As DbCommand = db.GetStoredProcCommand("POSSPInventariosCiclicosSelect")
                db.AddInParameter(dbCmd, "@ID", DbType.Int32, PrimaryKey)
                Return Load(db, dbCmd, tableName, blnPrimaryKey, cPrimaryKey)
            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' One row per line of the count with its differences; its key is the line's ClaveDetalle.
        ''' </summary>
        Public Shared Function GetReporte(ByVal PrimaryKey As Integer, Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
            Try
                Dim db As Database = DatabaseFactory.CreateDatabase()
                Dim dbCmd As DbCommand = db.GetStoredProcCommand("POSSPInventariosCiclicosReporte")
                db.AddInParameter(dbCmd, "@ID", DbType.Int32, PrimaryKey)
                ' The key is the line's key instead of ID because the report holds several rows
                ' per count.
                Return Load(db, dbCmd, tableName, blnPrimaryKey, DetalleInventarioCiclico.PrimaryKeyName)
            Catch ex As Exception
                If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Loads into a new DataSet, so the constraint is added without checking for one; it fails
        ''' if keyName is missing or repeats, for example two report rows with the same
        ''' ClaveDetalle. Errors propagate to the caller's Catch.
        ''' </summary>
        Private Shared Function Load(ByVal db As Database, ByVal dbCmd As DbCommand, ByVal tableName As String, ByVal blnPrimaryKey As Boolean, ByVal keyName As String) As DataSet
            Dim ds As New DataSet()
            db.LoadDataSet(dbCmd, ds, tableName)
            If blnPrimaryKey Then
                ds.Tables(tableName).Constraints.Add("pk" & keyName, ds.Tables(tableName).Columns(keyName), True)
            End If
            Return UnspecifyDataSet(ds)
        End Function

        ''' <summary>
        ''' Saves the header and then its lines in one transaction. A new count (key -1) gets its ID here, and every
        ''' line that is not deleted takes it, so the lines offered for a new count are all saved.
        ''' </summary>
        Public Shared Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean
            ' The connection is opened here so the header procedure and the line save share one
            ' transaction.
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Using cn As DbConnection = db.CreateConnection
                cn.Open()
                Dim dbt As DbTransaction = cn.BeginTransaction
                Try
                    Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPInventariosCiclicosInsertUpdate")
                    ' Only the first row of the header table is read, so that table must hold at
                    ' least one row.
                    With ds.Tables(TableName).Rows(0)
                        ' The key passes through doDBNullIfZeroString before it is sent.
                        db.AddInParameter(cmd, "@ID", DbType.Int32, doDBNullIfZeroString(PrimaryKey))
                        db.AddInParameter(cmd, "@Almacen", DbType.AnsiString, .Item("Almacen"))
                        db.AddInParameter(cmd, "@Observaciones", DbType.String, doDBNullIfZeroString(.Item("Observaciones")))
                        db.AddInParameter(cmd, "@Sucursal", DbType.Int32, .Item("Sucursal"))
                        ' Runs inside dbt; the procedure's scalar result replaces the ByRef
                        ' PrimaryKey, so the caller's variable holds the saved ID afterwards.
                        PrimaryKey = CStr(db.ExecuteScalar(cmd, dbt))
                    End With

                    If ds.Tables.Contains(DetalleInventarioCiclico.TableName) Then
                        For Each dr As DataRow In ds.Tables(DetalleInventarioCiclico.TableName).Rows
                            ' Deleted rows are skipped because a deleted DataRow's values cannot
                            ' be written; they keep the key they were loaded with.
                            If dr.RowState <> DataRowState.Deleted Then dr(PrimaryKeyName) = PrimaryKey
                        Next
                    End If
                    ' The lines use the same db and dbt, so a failure here rolls the header back
                    ' too.
                    DetalleInventarioCiclico.Save(ds, db, dbt, DetalleInventarioCiclico.TableName)

                    dbt.Commit()
                    Return True
                Catch ex As Exception
                    ' After rollback and the policy, the exception is always rethrown, so the
                    ' function either returns True or throws.
                    dbt.Rollback()
                    ExceptionPolicy.HandleException(ex, "Exception Policy")
                    Throw ex
                Finally
                    cn.Close()
                End Try
            End Using
        End Function

        ''' <summary>
        ''' Runs with no transaction and no exception handling, so database errors reach the caller
        ''' unchanged.
        ''' </summary>
        Public Shared Function Validate(ByVal ID As Integer, ByRef Mensaje As String) As Boolean
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPInventariosCiclicosValidacion")
            db.AddInParameter(cmd, "@ID", DbType.Int32, ID)
            ' Output sizes: up to 255 characters of message; the Boolean result is declared with
            ' size 4.
            db.AddOutParameter(cmd, "@Mensaje", DbType.String, 255)
            db.AddOutParameter(cmd, "@Validacion", DbType.Boolean, 4)

            ' Output parameter values can be read only after the procedure has run.
            db.ExecuteNonQuery(cmd)
            ' The message passes through doZeroStringIfDBNull, and the validation flag through
            ' doFalseIfDBNull.
            Mensaje = doZeroStringIfDBNull(db.GetParameterValue(cmd, "@Mensaje"))
            Return doFalseIfDBNull(db.GetParameterValue(cmd, "@Validacion"))
        End Function

        ''' <summary>
        ''' Makes the counted quantities the stock. strMensaje is set only when the count is refused.
        ''' </summary>
        Public Shared Function IncidenciaProcesar(ByVal ID As Integer, ByRef strMensaje As String) As ProcessResult
            Try
                Dim db As Database = DatabaseFactory.CreateDatabase()
                Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPInventariosCiclicosAfectar")
                db.AddInParameter(cmd, "@ID", DbType.Int32, ID)
                db.ExecuteNonQuery(cmd)
                Return ProcessResult.Correcto
            Catch ex As Exception
                strMensaje = ex.Message
                Return ProcessResult.Incorrecto
            End Try
        End Function

        ''' <summary>
        ''' Runs the delete procedure for the header ID; True on success, otherwise False with the
        ''' exception's message in strMensaje and no call to the exception policy.
        ''' </summary>
        Public Shared Function Cancelar(ByVal PrimaryKey As Integer, ByRef strMensaje As String) As Boolean
            Try
                Dim db As Database = DatabaseFactory.CreateDatabase()
                Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPInventariosCiclicosDelete")
                db.AddInParameter(cmd, "@ID", DbType.Int32, PrimaryKey)
                db.ExecuteNonQuery(cmd)
                Return True
            Catch ex As Exception
                strMensaje = ex.Message
                Return False
            End Try
        End Function

#End Region

    End Class
End Namespace
