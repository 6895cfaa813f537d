' Reads and writes inventory movement headers through stored procedures, using a fresh Enterprise
' Library Database from DatabaseFactory in each method and sharing no state beyond the name
' constants. The read methods fill a caller's DataSet and can add a primary-key constraint on ID,
' and the Function overloads wrap the Sub overloads and pass the result through UnspecifyDataSet.
' SaveRecord writes the header row, stamps the returned key onto the detail rows and saves them
' through DetalleInventario in the same transaction. Procesar first reads the posting options for
' a movement, then runs the posting procedure with them and turns the outcome into a
' ProcessResult.
Imports System.Data.Common
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Common.Utilities.Utility
Imports Garnevik.PuntoVenta.Library.Common.Utilities.SqlValidators
Imports Garnevik.PuntoVenta.Library.Common.Utilities.ProcessResult
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Microsoft.Practices.EnterpriseLibrary.Data.Sql
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Garnevik.PuntoVenta.Library.Common.InventarioMovimientos

Namespace Inventory
Public Class Inventarios

#Region " Table Mapping "

    ''' <summary>
    ''' ValueMember names the same column as the primary key; both names are exposed through the
    ''' shared properties below.
    ''' </summary>
    Private Const cValueMember As String = "ID"
    Private Const cDisplayMember As String = "MovID"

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

    Private Const cTableName As String = "Inventarios"
    Private Const cReportName As String = "crInventarios.rpt"

    ''' <summary>
    ''' Also written into each detail row by SaveRecord through PrimaryKeyName, so the detail table
    ''' must carry an ID column holding the header key.
    ''' </summary>
    Private Const cPrimaryKey As String = "ID"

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

    ''' <summary>
    ''' The Sub overload has its own catch, so an exception its policy rethrows passes through the
    ''' policy a second time here; when this policy does not rethrow, the caller gets Nothing.
    ''' </summary>
    Public Shared Function GetRecord(ByVal PrimaryKey As Int32, Optional ByVal tableName As String = "Inventarios", Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
        Try
            Dim ds As New DataSet() : GetRecord(ds, PrimaryKey, tableName, blnPrimaryKey)
            Return UnspecifyDataSet(ds)
        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
            Return Nothing
        End Try
    End Function

    '**************************************************************************
    '* Function:        GetRecord
    '* Description:     Carga el dataset recibido con el registro solicitado
    '**************************************************************************
    Public Shared Sub GetRecord(ByRef ds As DataSet, ByVal PrimaryKey As Int32, Optional ByVal tableName As String = "Inventarios", Optional ByVal blnPrimaryKey As Boolean = True)
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCmd As DbCommand = db.GetStoredProcCommand("POSSPInventariosSelect")

            db.AddInParameter(dbCmd, "@ID", DbType.Int32, PrimaryKey)
            db.LoadDataSet(dbCmd, ds, tableName)

            ' The Contains check lets the same DataSet be loaded again without a duplicate
            ' constraint name error; adding the constraint fails if ID holds repeated values.
            If blnPrimaryKey AndAlso Not ds.Tables(tableName).Constraints.Contains("pkID") Then
                ds.Tables(tableName).Constraints.Add("pkID", ds.Tables(tableName).Columns(cPrimaryKey), True)
            End If
        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
        End Try
    End Sub

    Public Shared Function GetTableDataSet(ByVal Sucursal As Integer, Optional ByVal criteria As String = "", Optional ByVal tableName As String = "Inventarios", Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
        Try
            Dim ds As New DataSet() : GetTableDataSet(ds, Sucursal, criteria, tableName, blnPrimaryKey)
            Return UnspecifyDataSet(ds)
        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
            Return Nothing
        End Try
    End Function

    '**************************************************************************
    '* Function:        GetTable
    '        -> LoadDataSet no borra las tablas existentes en ds
    '        -> Recibe un string que actua como filtro del stored
    '**************************************************************************
    Public Shared Sub GetTableDataSet(ByRef ds As DataSet, ByVal Sucursal As Integer, Optional ByVal criteria As String = "", Optional ByVal tableName As String = "Inventarios", Optional ByVal blnPrimaryKey As Boolean = True)
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCmd As DbCommand = db.GetStoredProcCommand("POSSPInventariosSelectDynamic")

            db.AddInParameter(dbCmd, "@Sucursal", DbType.Int32, Sucursal)
            db.AddInParameter(dbCmd, "@WhereCondition", DbType.String, criteria)
            db.LoadDataSet(dbCmd, ds, tableName)

            If blnPrimaryKey AndAlso Not ds.Tables(tableName).Constraints.Contains("pkID") Then
                ds.Tables(tableName).Constraints.Add("pkID", ds.Tables(tableName).Columns(cPrimaryKey), True)
            End If
        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
        End Try
    End Sub

    ''' <summary>
    ''' Only a delete command is supplied, so in ADO.NET rows in Added or Modified state have no
    ''' command to run; Transactional applies all deletions or none, and the result is the number of
    ''' rows affected.
    ''' </summary>
    Public Shared Function Save(ByRef ds As DataSet, Optional ByVal tableName As String = "Inventarios") As Integer
        Dim db As Database = DatabaseFactory.CreateDatabase()

        Try
            Return db.UpdateDataSet(ds, tableName, Nothing, Nothing, DeleteCommand(), UpdateBehavior.Transactional)
        Catch ex As Exception
            ' The policy's return value is ignored here; the exception is always rethrown.
            ExceptionPolicy.HandleException(ex, "Exception Policy")
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Runs inside the caller's transaction, so the caller decides whether to commit or roll back.
    ''' </summary>
    Public Shared Function Save(ByRef ds As DataSet, ByRef db As Database, ByRef dbt As DbTransaction, Optional ByVal tableName As String = "Inventarios") As Integer
        Try
            Save = db.UpdateDataSet(ds, tableName, Nothing, Nothing, DeleteCommand(), dbt)
        Catch ex As Exception
            ExceptionPolicy.HandleException(ex, "Exception Policy")
            Throw ex
        End Try
    End Function

    '**************************************************************************
    '* Function:        SaveRecord
    '* Description:     Guarda en todas tabla Movimientos
    '**************************************************************************
    Public Shared Function SaveRecord(ByRef PrimaryKey As String _
    , ByRef ds As DataSet) As Boolean

        Dim db As Database = DatabaseFactory.CreateDatabase()
        Using cn As DbConnection = db.CreateConnection
            cn.Open()
            Dim dbt As DbTransaction = cn.BeginTransaction

            Try
                Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPInventariosInsertUpdate")

                ' Only the first row of the header table is sent; any further rows are ignored.
                With ds.Tables(TableName).Rows(0)
                    db.AddInParameter(cmd, "@ID", DbType.Int32, doDBNullIfZeroString(PrimaryKey))
                    db.AddInParameter(cmd, "@Mov", DbType.AnsiStringFixedLength, .Item("Mov"))
                    db.AddInParameter(cmd, "@Almacen", DbType.AnsiString, doDBNullIfZeroString(.Item("Almacen")))
                    db.AddInParameter(cmd, "@AlmacenDestino", DbType.AnsiString, doDBNullIfZeroString(.Item("AlmacenDestino")))
                    db.AddInParameter(cmd, "@Observaciones", DbType.String, doDBNullIfZeroString(.Item("Observaciones")))
                    db.AddInParameter(cmd, "@Sucursal", DbType.Int32, .Item("Sucursal"))

                    PrimaryKey = CStr(db.ExecuteScalar(cmd, dbt))
                End With

                ' Deleted rows are skipped because writing to them throws. Assigning to an
                ' Unchanged row turns it into Modified, so every remaining detail row is sent
                ' again with the current header key.
                If ds.Tables.Contains(DetalleInventario.TableName) Then
                    For Each dr As DataRow In ds.Tables(DetalleInventario.TableName).Rows
                        Select Case dr.RowState
                            Case DataRowState.Added, DataRowState.Modified, DataRowState.Unchanged
                                dr(PrimaryKeyName) = PrimaryKey
                        End Select
                    Next
                End If

                ' Uses the same Database and transaction, so the header insert and the detail
                ' changes commit or roll back together.
                DetalleInventario.Save(ds, db, dbt, "DetalleInventario")

                dbt.Commit()

                Return True

            Catch ex As Exception
                ' Undoes the header write too when the detail save fails, leaving no header
                ' without its details.
                dbt.Rollback()
                ExceptionPolicy.HandleException(ex, "Exception Policy")
                Throw ex
            Finally
                cn.Close()
            End Try
        End Using
    End Function

    Public Shared Function DeleteCommand() As DbCommand
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCmd As DbCommand = db.GetStoredProcCommand("POSSPInventariosDelete")
        db.AddInParameter(dbCmd, "@ID", DbType.Int32, "ID", DataRowVersion.Current)
        Return dbCmd
    End Function

    Public Overloads Shared Function Validate(ByVal ID As Integer, ByVal Sucursal As Integer, ByVal clv_usuario As Int64, ByRef Mensaje As String) As Boolean
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPInventariosValidacion")
        db.AddInParameter(cmd, "@ID", DbType.Int32, ID)
        db.AddInParameter(cmd, "@Sucursal", DbType.Int32, Sucursal)
        db.AddInParameter(cmd, "@clv_usuario", DbType.Int64, clv_usuario)
        db.AddOutParameter(cmd, "@Mensaje", DbType.String, 255)
        db.AddOutParameter(cmd, "@Validacion", DbType.Boolean, 4)

        db.ExecuteNonQuery(cmd)
        Mensaje = doZeroStringIfDBNull(db.GetParameterValue(cmd, "@Mensaje"))
        Return doFalseIfDBNull(db.GetParameterValue(cmd, "@Validacion"))
    End Function

    ''' <summary>
    ''' HasToPrint is set only after posting succeeds; any exception, including one from reading the
    ''' options, is turned into Incorrecto with its message in strMensaje.
    ''' </summary>
    Public Overloads Shared Function Procesar(ByVal PrimaryKey As Integer, ByRef strMensaje As String, _
                                ByRef HasToPrint As Boolean) As ProcessResult
        Try
            Dim oOpciones As OpcionesAfectar = GetOpcionesAfectar(PrimaryKey)

            If Not AfectarInventario(PrimaryKey, _
                             oOpciones.Accion, _
                             oOpciones.Base, _
                             oOpciones.GeneraMov, strMensaje) Then
                Return Incorrecto
            End If

            HasToPrint = oOpciones.HasToPrint

            ' A successful post gives GeneroMovimiento when the options say a further movement is
            ' generated, otherwise Correcto.
            If oOpciones.GeneraMovimiento Then
                Return GeneroMovimiento
            Else
                Return Correcto
            End If
        Catch ex As Exception
            strMensaje = ex.Message
            Return Incorrecto
        End Try
    End Function

    ''' <summary>
    ''' Only the first row is read; if the procedure returns no rows, a freshly constructed
    ''' OpcionesAfectar comes back unchanged. Accion and Base are assigned without a DBNull check,
    ''' unlike the other three fields.
    ''' </summary>
    Private Shared Function GetOpcionesAfectar(ByVal PrimaryKey As Integer) As OpcionesAfectar
        Dim oOpcionesAfectar As New OpcionesAfectar()

        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPInventariosOpcionesAfectar")
        db.AddInParameter(cmd, "@ID", DbType.Int32, PrimaryKey)

        Using rdr As IDataReader = db.ExecuteReader(cmd)
            While rdr.Read()
                oOpcionesAfectar.Accion = rdr("Accion")
                oOpcionesAfectar.Base = rdr("Base")
                oOpcionesAfectar.HasToPrint = CBool(doFalseIfDBNull(rdr("HasToPrint")))
                oOpcionesAfectar.GeneraMovimiento = CBool(doFalseIfDBNull(rdr("GeneraMovimiento")))
                oOpcionesAfectar.GeneraMov = doZeroStringIfDBNull(rdr("GeneraMov"))
                Exit While
            End While
        End Using

        Return oOpcionesAfectar
    End Function

    ''' <summary>
    ''' The result table is read by column position: column 0 decides whether there is a result,
    ''' column 2 is the status, and columns 1 and 3 carry text.
    ''' </summary>
    Private Shared Function AfectarInventario(ByVal ID As Integer, _
                    ByVal Accion As String, _
                    ByVal Base As String, _
                    ByVal GenerarMov As String, ByRef strMensaje As String) As Boolean

        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPInventariosAfectar")
        db.AddInParameter(cmd, "@ID", DbType.Int32, ID)
        db.AddInParameter(cmd, "@Accion", DbType.String, Accion)
        db.AddInParameter(cmd, "@Base", DbType.String, Base)
        db.AddInParameter(cmd, "@GenerarMov", DbType.String, doDBNullIfZeroString(GenerarMov))

        Dim ds As New DataSet()
        db.LoadDataSet(cmd, ds, "Resultado")

        ' No rows, or DBNull in column 0, counts as success.
        If ds.Tables("Resultado").Rows.Count > 0 Then
            If Not IsDBNull(ds.Tables("Resultado").Rows(0)(0)) Then
                If ds.Tables("Resultado").Rows(0)(2) = "INFO" Then
                    Return True
                Else
                    ' The message is column 2, column 1 and column 3 on separate lines, with each
                    ' "<BR>" turned into a line break; for example "X", "A" and "B<BR>C" give four
                    ' lines: X, A, B, C.
                    strMensaje = ds.Tables("Resultado").Rows(0)(2) & vbCrLf & _
                                ds.Tables("Resultado").Rows(0)(1) & vbCrLf & _
                                ds.Tables("Resultado").Rows(0)(3)
                    strMensaje = strMensaje.Replace("<BR>", vbCrLf)

                    Return False
                End If
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' A DBNull scalar goes through doNegativeIfDBNull before the integer conversion, so an
    ''' unmatched ID does not throw here.
    ''' </summary>
    Public Shared Function GetFromOrigen(ByVal PrimaryKey As Integer) As Integer
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCmd As DbCommand = db.GetStoredProcCommand("POSSPInventariosGetFromOrigen")

        db.AddInParameter(dbCmd, "@ID", DbType.Int32, PrimaryKey)

        Return CInt(doNegativeIfDBNull(db.ExecuteScalar(dbCmd)))
    End Function

    ''' <summary>
    ''' Cancelling runs the delete procedure with the requesting branch, the user and the reason.
    ''' Sucursal defaults to 0.
    ''' Failures return False with the message and are not passed to the exception policy.
    ''' </summary>
    Public Shared Function Cancelar(ByVal PrimaryKey As Integer, ByVal clv_usuario As Int64, ByVal Motivo As String, ByRef strMensaje As String, Optional ByVal Sucursal As Integer = 0) As Boolean

        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPInventariosDelete")
            db.AddInParameter(cmd, "@ID", DbType.Int32, PrimaryKey)
            db.AddInParameter(cmd, "@SucursalPeticion", DbType.Int32, Sucursal)
            db.AddInParameter(cmd, "@clv_usuario", DbType.Int64, clv_usuario)
            db.AddInParameter(cmd, "@Motivo", DbType.String, Motivo)

            ' strMensaje is left as it was on success.
            db.ExecuteNonQuery(cmd)
            Return True
        Catch ex As Exception
            strMensaje = ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' The header is loaded into the Inventarios table with its ID constraint, then the Embarque
    ''' table is added to the same DataSet. There is no catch here, so errors from the second
    ''' procedure reach the caller, while GetRecord's own errors go through its policy.
    ''' </summary>
    Public Shared Function GetKardex(ByVal PrimaryKey As Integer) As DataSet
        Dim ds As New DataSet()
        GetRecord(ds, PrimaryKey, cTableName, True)

        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCmd As DbCommand = db.GetStoredProcCommand("POSSPInventariosEmbarque")

        db.AddInParameter(dbCmd, "@ID", DbType.Int32, PrimaryKey)
        db.LoadDataSet(dbCmd, ds, "Embarque")

        Return UnspecifyDataSet(ds)
    End Function

#Region " Dashboard "
    Private Const cResumenTable As String = "Resumen"
    Private Const cDefaultTable As String = "DefaultTable"
    Public Shared ReadOnly Property ResumenTable() As String
        Get
            Return cResumenTable
        End Get
    End Property
    Public Shared ReadOnly Property DefaultTable() As String
        Get
            Return cDefaultTable
        End Get
    End Property
    ''' <summary>
    ''' The table is named by the ResumenTable constant, so callers can read it through that
    ''' property instead of repeating the string.
    ''' </summary>
    Public Shared Function GetResumen(ByVal fecha As Date, ByVal sucursal As Integer) As DataSet
        Dim ds As New DataSet()

        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCmd As DbCommand = db.GetStoredProcCommand("POSSPInventariosDashboardResumen")

        db.AddInParameter(dbCmd, "@Fecha", DbType.DateTime, fecha)
        db.AddInParameter(dbCmd, "@Sucursal", DbType.Int32, sucursal)
        db.LoadDataSet(dbCmd, ds, cResumenTable)

        Return UnspecifyDataSet(ds)
    End Function

    ''' <summary>
    ''' Loads into the table named by DefaultTable, using the same date and branch parameters as
    ''' GetResumen.
    ''' </summary>
    Public Shared Function GetDefaultChartDataSource(ByVal fecha As Date, ByVal sucursal As Integer) As DataSet
        Dim ds As New DataSet()

        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCmd As DbCommand = db.GetStoredProcCommand("POSSPInventariosTransitosXMes")

        db.AddInParameter(dbCmd, "@Fecha", DbType.DateTime, fecha)
        db.AddInParameter(dbCmd, "@Sucursal", DbType.Int32, sucursal)
        db.LoadDataSet(dbCmd, ds, cDefaultTable)

        Return UnspecifyDataSet(ds)
    End Function

#End Region


End Class
End Namespace
