' Data-access layer for sale movements. Every operation is a shared method that opens an
' Enterprise Library Database, calls one or more stored procedures and either returns a DataSet or
' hands back scalars and output parameters through ByRef arguments. Saving writes the header row
' first and takes the key it returns; that key is stamped on the detail rows, which are saved by
' DetalleVenta in the same transaction. Posting a sale reads its options with GetOpcionesAfectar,
' runs AfectarVenta with them, and then reports the result as a ProcessResult. Report loaders may
' also render QR images into the loaded rows.
Option Explicit On

Imports System.Data
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.IO
Imports System.Drawing.Imaging
Imports Newtonsoft.Json

Imports Garnevik.PuntoVenta.Library.Common.Utilities

Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Aspose.BarCode

Namespace Logistics

''' <summary>
''' Stateless helper: there are no instance members, so each call builds its own Database and
''' command and shares nothing with other calls except the table and key names below.
''' </summary>
Public Class Ventas

#Region " Custom "

    ''' <summary>
    ''' Binding names for list controls: rows are identified by ID and shown by MovID.
    ''' </summary>
    Private Const cValueMember As String = "ID"
    Private Const cDisplayMember As String = "MovID"
    ''' <summary>
    ''' Default table name used when loading and saving, and the table SaveRecord reads its header
    ''' row from, so a DataSet built under another name won't be found there.
    ''' </summary>
    Private Const cTableName As String = "Ventas"
    Private Const cReportName As String = "crVenta.rpt"
    ''' <summary>
    ''' Column that SaveRecord copies the new header key into on each detail row.
    ''' </summary>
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

#End Region

#Region " Default "

    ''' <summary>
    ''' Convenience overload that fills a fresh DataSet through the ByRef overload and passes it
    ''' through Utility.UnspecifyDataSet. If the exception policy chooses not to rethrow, the caller
    ''' gets Nothing instead of an exception.
    ''' </summary>
    Public Shared Function GetRecord(ByVal PrimaryKey As Int32, Optional ByVal tableName As String = "Ventas", Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
        Try
            Dim ds As New DataSet
            GetRecord(ds, PrimaryKey, tableName, blnPrimaryKey)
            Return DirectCast(Utility.UnspecifyDataSet(ds), DataSet)
        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Loads one sale by ID into the given table of the caller's DataSet, so the same DataSet can
    ''' collect further tables afterwards, as GetKardex does.
    ''' </summary>
    Public Shared Sub GetRecord(ByRef ds As DataSet, ByVal PrimaryKey As Int32, Optional ByVal tableName As String = "Ventas", Optional ByVal blnPrimaryKey As Boolean = True)
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase
            Dim dbCommand As DbCommand

            dbCommand = db.GetStoredProcCommand("POSSPVentasSelect")
            db.AddInParameter(dbCommand, "@ID", DbType.Int32, PrimaryKey)

            db.LoadDataSet(dbCommand, ds, tableName)
            ' Locale is fixed to the invariant culture so that sorting, filtering and parsing in
            ' the DataSet don't depend on the machine's regional settings.
            ds.Locale = System.Globalization.CultureInfo.InvariantCulture
            ' The constraint is added only when missing, because a second load into the same
            ' DataSet would otherwise throw on the duplicate name pkID. Passing True makes ID the
            ' table's primary key, which enables Rows.Find and rejects duplicate IDs.
            If blnPrimaryKey AndAlso Not ds.Tables(tableName).Constraints.Contains("pkID") Then
                ds.Tables(tableName).Constraints.Add("pkID", ds.Tables(tableName).Columns("ID"), True)
            End If
        Catch ex As Exception
            ' The policy decides whether to rethrow; when it doesn't, the DataSet is left holding
            ' whatever was loaded before the failure.
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as GetRecord, but loads every sale of a branch, optionally narrowed by a
    ''' criteria string.
    ''' </summary>
    Public Shared Function GetTableDataSet(ByVal Sucursal As Int32, Optional ByVal criteria As String = "", Optional ByVal tableName As String = "Ventas", Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
        Try
            Dim ds As New DataSet
            GetTableDataSet(ds, Sucursal, criteria, tableName, blnPrimaryKey)
            Return DirectCast(Utility.UnspecifyDataSet(ds), DataSet)
        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
            Return Nothing
        End Try
    End Function

    Public Shared Sub GetTableDataSet(ByRef ds As DataSet, ByVal Sucursal As Int32, Optional ByVal criteria As String = "", Optional ByVal tableName As String = "Ventas", Optional ByVal blnPrimaryKey As Boolean = True)
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase
            Dim dbCommand As DbCommand

            dbCommand = db.GetStoredProcCommand("POSSPVentasSelectDynamic")
            db.AddInParameter(dbCommand, "@Sucursal", DbType.Int32, Sucursal)
            ' The criteria text is handed to the procedure as @WhereCondition; the default empty
            ' string adds no extra filter here, and any filtering is done by the procedure.
            db.AddInParameter(dbCommand, "@WhereCondition", DbType.String, criteria)

            db.LoadDataSet(dbCommand, ds, tableName)
            ' Unlike GetRecord, this path leaves the DataSet Locale unchanged.
            If blnPrimaryKey AndAlso Not ds.Tables(tableName).Constraints.Contains("pkID") Then
                ds.Tables(tableName).Constraints.Add("pkID", ds.Tables(tableName).Columns("ID"), True)
            End If
        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
        End Try
    End Sub

    ''' <summary>
    ''' Pushes pending changes of the named table in its own transaction and returns the number of
    ''' rows affected. Only a delete command is supplied; the insert and update commands are
    ''' Nothing.
    ''' </summary>
    Public Shared Function Save(ByRef ds As DataSet, Optional ByVal tableName As String = "Ventas") As Int32
        Dim db As Database = DatabaseFactory.CreateDatabase
        Try
            ' UpdateBehavior.Transactional applies all rows in one transaction, so a failure on
            ' any row undoes the rows already sent.
            Return db.UpdateDataSet(ds, tableName, Nothing, Nothing, DeleteCommand, UpdateBehavior.Transactional)
        Catch ex As Exception
            ' The policy result is ignored here; the exception is rethrown in every case.
            ExceptionPolicy.HandleException(ex, "Exception Policy")
            Throw ex
        End Try
    End Function


    ''' <summary>
    ''' Variant that joins a transaction the caller already opened. Committing or rolling back is
    ''' the caller's job, which lets SaveRecord group header and detail writes.
    ''' </summary>
    Public Shared Function Save(ByRef ds As DataSet, ByRef db As Database, ByRef dbt As DbTransaction, Optional ByVal tableName As String = "Ventas") As Int32
        Try
            Return db.UpdateDataSet(ds, tableName, Nothing, Nothing, DeleteCommand, dbt)
        Catch ex As Exception
            ExceptionPolicy.HandleException(ex, "Exception Policy")
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Inserts or updates a sale header together with its detail rows as one unit. On success
    ''' PrimaryKey holds the key the procedure returned, so a new sale comes back with its assigned
    ''' ID.
    ''' </summary>
    Public Shared Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean
        Dim db As Database = DatabaseFactory.CreateDatabase
        Dim dbt As DbTransaction
        ' The connection is opened explicitly because BeginTransaction needs an open connection,
        ' and every command below must run on this transaction.
        Using cn As DbConnection = db.CreateConnection
            cn.Open()
            dbt = cn.BeginTransaction
            Try
                Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPVentasInsertUpdate")
                ' Only the first row of the Ventas table is written; any other rows in that table
                ' are ignored.
                With ds.Tables(TableName).Rows(0)
                    ' Optional values go through SqlValidators conversions before binding, while
                    ' required fields such as Mov, Cliente, EnviarA, Importe, Impuestos and
                    ' Sucursal are bound exactly as stored in the row.
                    db.AddInParameter(dbCommand, "@ID", DbType.Int32, SqlValidators.doDBNullIfZeroString(PrimaryKey))
                    db.AddInParameter(dbCommand, "@Mov", DbType.AnsiStringFixedLength, .Item("Mov"))
                    db.AddInParameter(dbCommand, "@Cliente", DbType.AnsiString, .Item("Cliente"))
                    db.AddInParameter(dbCommand, "@EnviarA", DbType.Int32, .Item("EnviarA"))
                    db.AddInParameter(dbCommand, "@Almacen", DbType.AnsiString, SqlValidators.doDBNullIfZeroString(.Item("Almacen")))
                    db.AddInParameter(dbCommand, "@Agente", DbType.AnsiString, SqlValidators.doDBNullIfZeroString(.Item("Agente")))
                    db.AddInParameter(dbCommand, "@Condicion", DbType.AnsiString, SqlValidators.doDBNullIfZeroString(.Item("Condicion")))
                    db.AddInParameter(dbCommand, "@Descuento", DbType.AnsiString, SqlValidators.doDBNullIfZeroString(.Item("Descuento")))
                    db.AddInParameter(dbCommand, "@Importe", DbType.Currency, .Item("Importe"))
                    db.AddInParameter(dbCommand, "@Impuestos", DbType.AnsiString, .Item("Impuestos"))
                    db.AddInParameter(dbCommand, "@Observaciones", DbType.String, SqlValidators.doDBNullIfZeroString(.Item("Observaciones")))
                    db.AddInParameter(dbCommand, "@Sucursal", DbType.Int32, .Item("Sucursal"))
                    db.AddInParameter(dbCommand, "@Concepto", DbType.AnsiString, SqlValidators.doDBNullIfZeroString(.Item("Concepto")))
                    db.AddInParameter(dbCommand, "@Sobreprecio", DbType.AnsiString, SqlValidators.doDBNullIfZeroString(.Item("Sobreprecio")))
                    db.AddInParameter(dbCommand, "@Autorizado", DbType.Int64, SqlValidators.doDBNullIfLessOrEqualZero(.Item("Autorizado")))
                    db.AddInParameter(dbCommand, "@FacturaDevolucion", DbType.AnsiString, SqlValidators.doDBNullIfZeroString(.Item("FacturaDevolucion")))
                    ' The row column is UsoCFDI, but the procedure parameter is @ClaveUsoCFDI.
                    db.AddInParameter(dbCommand, "@ClaveUsoCFDI", DbType.AnsiString, SqlValidators.doDBNullIfZeroString(.Item("UsoCFDI")))
                    db.AddInParameter(dbCommand, "@ListaPrecios", DbType.Int32, SqlValidators.doDBNullIfNegative(.Item("ListaPrecios")))
                End With
                ' The procedure's scalar result becomes the sale key. Converting it with CStr
                ' fails if the procedure returns no value.
                PrimaryKey = CStr(db.ExecuteScalar(dbCommand, dbt))
                If ds.Tables.Contains(DetalleVenta.TableName) Then
                    For Each row As DataRow In ds.Tables(DetalleVenta.TableName).Rows
                        Select Case row.RowState
                            ' Deleted rows are skipped, because ADO.NET throws when a deleted
                            ' row's current values are written; only live rows receive the new
                            ' key. For example, if the procedure returns 57, every remaining
                            ' detail row gets ID = 57 before DetalleVenta saves them.
                            Case DataRowState.Unchanged, DataRowState.Added, DataRowState.Modified
                                row.Item(PrimaryKeyName) = PrimaryKey
                        End Select
                    Next
                End If
                ' The details are saved after the header so that the key already exists; both
                ' share dbt, so a detail failure also rolls back the header.
                DetalleVenta.Save(ds, db, dbt, "DetalleVenta")
                dbt.Commit()
                Return True
            Catch ex As Exception
                ' Any failure in the header call, the key stamping or the detail save undoes the
                ' whole transaction before the policy runs and the exception is rethrown.
                dbt.Rollback()
                ExceptionPolicy.HandleException(ex, "Exception Policy")
                Throw ex
            Finally
                cn.Close()
            End Try
        End Using
    End Function

    Public Shared Function DeleteCommand() As DbCommand
        Dim db As Database = DatabaseFactory.CreateDatabase
        Dim dbCommand As DbCommand

        dbCommand = db.GetStoredProcCommand("POSSPVentasDelete")
        db.AddInParameter(dbCommand, "@ID", DbType.Int32, "ID", DataRowVersion.Current)

        Return dbCommand
    End Function

    ''' <summary>
    ''' Asks the database whether a sale passes validation. The explanatory text is returned through
    ''' Mensaje and the verdict is the function's result.
    ''' </summary>
    Public Shared Function Validate(ByVal ID As Int32, ByRef Mensaje As String) As Boolean
        Dim db As Database = DatabaseFactory.CreateDatabase
        Dim dbCommand As DbCommand

        dbCommand = db.GetStoredProcCommand("POSSPVentasValidacion")
        db.AddInParameter(dbCommand, "@ID", DbType.Int32, ID)
        db.AddOutParameter(dbCommand, "@Mensaje", DbType.String, 255)
        db.AddOutParameter(dbCommand, "@Validacion", DbType.Boolean, 4)
        db.ExecuteNonQuery(dbCommand)

        ' The output values pass through SqlValidators before CStr and CBool, because converting a
        ' DBNull output directly would throw InvalidCastException.
        Mensaje = CStr(SqlValidators.doZeroStringIfDBNull(db.GetParameterValue(dbCommand, "@Mensaje")))
        Return CBool(SqlValidators.doFalseIfDBNull(db.GetParameterValue(dbCommand, "@Validacion")))
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <param name="PrimaryKey">
    ''' Lleva el valor de la llave primaria del movimiento de venta
    ''' </param>
    ''' <param name="strMensaje">
    ''' En caso de que no se haya podido realizar el afectado de la venta esta variable contendrá el error respectivo
    ''' </param>
    ''' <param name="HasToPrint">
    ''' indica de regreso si el documento será impreso
    ''' </param>
    ''' -----------------------------------------------------------------------------
    Public Shared Function Procesar(ByVal PrimaryKey As Int32, ByRef strMensaje As String, ByRef HasToPrint As Boolean, ByRef OtorgaPuntos As Boolean, ByVal GeneraMov As String) As ProcessResult
        ' Posting happens in a fixed order: first the options are read for this sale, and they
        ' supply the Accion and Base that AfectarVenta requires.
        Try
            Dim objOpcionesAfectar As OpcionesAfectar = Ventas.GetOpcionesAfectar(PrimaryKey)
            ' When posting is rejected, strMensaje already holds the text built by AfectarVenta,
            ' and HasToPrint and OtorgaPuntos keep whatever values the caller passed in.
            If Not Ventas.AfectarVenta(PrimaryKey, objOpcionesAfectar.Accion, objOpcionesAfectar.Base, GeneraMov, strMensaje) Then
                Return ProcessResult.Incorrecto
            End If

            HasToPrint = objOpcionesAfectar.HasToPrint
            OtorgaPuntos = objOpcionesAfectar.OtorgaPuntos

            ' GeneroMovimiento is returned when the options say the posting produced a new
            ' movement; otherwise Correcto.
            If objOpcionesAfectar.GeneraMovimiento Then
                Return ProcessResult.GeneroMovimiento
            Else
                Return ProcessResult.Correcto
            End If
        Catch ex As Exception
            strMensaje = ex.Message
            Return ProcessResult.Incorrecto
        End Try
    End Function

    ''' <summary>
    ''' Runs the posting procedure and reads its result set to decide success. A missing result, or
    ''' a first row whose first column is DBNull, counts as success.
    ''' </summary>
    Private Shared Function AfectarVenta(ByVal ID As Int32, ByVal Accion As String, ByVal Base As String, ByVal GenerarMov As String, ByRef strMensaje As String) As Boolean
        Dim db As Database = DatabaseFactory.CreateDatabase
        Dim dbCommand As DbCommand

        dbCommand = db.GetStoredProcCommand("POSSPVentasAfectar")
        ' The timeout is 480 seconds, well above the default, because this procedure can run for a
        ' long time.
        dbCommand.CommandTimeout = 480
        db.AddInParameter(dbCommand, "@ID", DbType.Int32, ID)
        db.AddInParameter(dbCommand, "@Accion", DbType.String, Accion)
        db.AddInParameter(dbCommand, "@Base", DbType.String, Base)
        db.AddInParameter(dbCommand, "@GenerarMov", DbType.String, SqlValidators.doDBNullIfZeroString(GenerarMov))

        Try
            Dim dsTemporal As New DataSet()
            db.LoadDataSet(dbCommand, dsTemporal, "Resultado")

            If dsTemporal.Tables("Resultado").Rows.Count > 0 AndAlso Not IsDBNull(dsTemporal.Tables("Resultado").Rows(0)(0)) Then
                ' Only the value INFO in the third column counts as success; any other value is
                ' treated as a rejection message.
                If dsTemporal.Tables("Resultado").Rows(0)(2) = "INFO" Then
                    Return True
                Else
                    ' The message is assembled from columns 2, 1 and 3 in that order, and <BR>
                    ' markers become line breaks. For example, the values "A", "ERR" and "B<BR>C"
                    ' in columns 1–3 yield ERR, A, B and C on separate lines.
                    strMensaje = dsTemporal.Tables("Resultado").Rows(0)(2) & vbCrLf & dsTemporal.Tables("Resultado").Rows(0)(1) & vbCrLf & dsTemporal.Tables("Resultado").Rows(0)(3)
                    strMensaje = strMensaje.Replace("<BR>", vbCrLf)
                    Return False
                End If
            End If

        Catch ex1 As SqlException
            ' A SqlException with Number 8134 is treated as a successful posting; every other
            ' SqlException is rethrown to Procesar, which turns it into Incorrecto.
            If ex1.Number = 8134 Then
                Return True
            Else
                Throw ex1
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Retorna un objeto de tipo OpcionesAfectar relleno a partir 
    ''' de un movimiento
    ''' </summary>
    ''' <param name="PrimaryKey">
    ''' ID del movimiento de venta.
    ''' </param>
    ''' <returns>
    ''' Objeto de tipo OpcionesAfectar que indica las acciones
    ''' necesarias a realizar para afectar un movimiento
    ''' </returns>
    Private Shared Function GetOpcionesAfectar(ByVal PrimaryKey As Int32) As OpcionesAfectar
        ' If the procedure returns no rows, the object is returned with its default values.
        Dim objOpcionesAfectar As New OpcionesAfectar()
        Dim db As Database = DatabaseFactory.CreateDatabase
        Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPVentasOpcionesAfectar")

        db.AddInParameter(dbCommand, "@ID", DbType.Int32, PrimaryKey)

        Using dr As IDataReader = db.ExecuteReader(dbCommand)

            ' Only the first row is read; Exit Do leaves the loop after it. The Boolean flags are
            ' guarded against DBNull, but Accion and Base go straight through CStr, so a DBNull
            ' there throws.
            Do While dr.Read
                objOpcionesAfectar.GeneraCFD = CBool(SqlValidators.doFalseIfDBNull(dr("GeneraCFD")))
                objOpcionesAfectar.Accion = CStr(dr("Accion"))
                objOpcionesAfectar.Base = CStr(dr("Base"))
                objOpcionesAfectar.HasToPrint = CBool(SqlValidators.doFalseIfDBNull(dr("HasToPrint")))
                objOpcionesAfectar.OtorgaPuntos = CBool(SqlValidators.doFalseIfDBNull(dr("OtorgaPuntos")))
                objOpcionesAfectar.GeneraMovimiento = CBool(SqlValidators.doFalseIfDBNull(dr("GeneraMovimiento")))
                Exit Do
            Loop
        End Using

        Return objOpcionesAfectar
    End Function

    ''' <summary>
    ''' Returns the ID the procedure finds from this sale's origin. A DBNull result is converted by
    ''' doNegativeIfDBNull before CInt.
    ''' </summary>
    Public Shared Function GetFromOrigen(ByVal PrimaryKey As Integer) As Integer
        Dim db As Database = DatabaseFactory.CreateDatabase
        Dim dbCommand As DbCommand

        dbCommand = db.GetStoredProcCommand("POSSPVentasGetFromOrigen")
        db.AddInParameter(dbCommand, "@ID", DbType.Int32, PrimaryKey)

        Return CInt(SqlValidators.doNegativeIfDBNull(db.ExecuteScalar(dbCommand)))
    End Function

#End Region

#Region " Reportes "

    ''' <summary>
    ''' Builds the printable DataSet with three tables: the sale header (Ventas), Pedimentos and
    ''' Cobro.
    ''' </summary>
    Public Shared Function GetReporte(ByVal PrimaryKey As Integer) As DataSet
        Dim db As Database = DatabaseFactory.CreateDatabase
        Dim dbCommand As DbCommand

        dbCommand = db.GetStoredProcCommand("POSSPVentaReporte")
        db.AddInParameter(dbCommand, "@ID", DbType.Int32, PrimaryKey)
        Dim ds As New DataSet
        db.LoadDataSet(dbCommand, ds, cTableName)

        ' The QR images are generated right after the header loads, so the header result must
        ' include the TextoQRCode and QRCode columns.
        GenerarQRCode(ds, cTableName)

        ' The same Database is reused, but each procedure gets a new command so parameters don't
        ' carry over from the previous call.
        dbCommand = db.GetStoredProcCommand("POSSPVentaPedimentos")
        db.AddInParameter(dbCommand, "@ID", DbType.Int32, PrimaryKey)
        db.LoadDataSet(dbCommand, ds, "Pedimentos")

        dbCommand = db.GetStoredProcCommand("POSSPVentaDetalleCobro")
        db.AddInParameter(dbCommand, "@ID", DbType.Int32, PrimaryKey)
        db.LoadDataSet(dbCommand, ds, "Cobro")

        Return DirectCast(Utility.UnspecifyDataSet(ds), DataSet)
    End Function

    ''' <summary>
    ''' Renders a QR code for every row of the named table from its TextoQRCode text and stores the
    ''' PNG bytes in the row's QRCode column. The license is applied before any image is built.
    ''' </summary>
    Public Shared Sub GenerarQRCode(ByVal ds As DataSet, ByVal NombreTabla As String)
        Dim license As Aspose.BarCode.License = New License()
        license.SetLicense("Aspose.BarCode.lic")
        Try
            For Each row As DataRow In ds.Tables(NombreTabla).Rows
                Dim QRCode As BarCodeBuilder = New BarCodeBuilder()
                QRCode.SymbologyType = Symbology.QR
                ' LevelH is the highest QR error-correction level, so the code can still be read
                ' when part of it is damaged, at the cost of a denser symbol.
                QRCode.QRErrorLevel = QRErrorLevel.LevelH
                ' CodeLocation.None leaves out the human-readable caption, so the image contains
                ' only the symbol.
                QRCode.CodeLocation = CodeLocation.None
                QRCode.CodeText = (CType(row("TextoQRCode"), String))

                ' The image is written to memory and copied out with ToArray, so the row keeps its
                ' own byte array after the stream is disposed.
                Using image As New MemoryStream()
                    QRCode.BarCodeImage.Save(image, System.Drawing.Imaging.ImageFormat.Png)
                    row("QRCode") = image.ToArray()
                End Using
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads the freight-validation result for a sale into a table named Ventas.
    ''' </summary>
    Public Shared Function ValidaFlete(ByVal PrimaryKey As Integer) As DataSet
        Dim db As Database = DatabaseFactory.CreateDatabase
        Dim dbCommand As DbCommand

        dbCommand = db.GetStoredProcCommand("POSSPVentaValidaFlete")
        db.AddInParameter(dbCommand, "@ID", DbType.Int32, PrimaryKey)

        Dim ds As New DataSet
        db.LoadDataSet(dbCommand, ds, cTableName)

        Return DirectCast(Utility.UnspecifyDataSet(ds), DataSet)
    End Function

    ''' <summary>
    ''' Records who authorized the freight and why for this sale; the procedure does all the work.
    ''' </summary>
    Public Shared Sub AutorizaFlete(ByVal PrimaryKey As Integer, ByVal Nombre As String, ByVal Motivo As String)
        Dim db As Database = DatabaseFactory.CreateDatabase
        Dim dbCommand As DbCommand

        dbCommand = db.GetStoredProcCommand("POSSPVentaAutorizaFlete")
        db.AddInParameter(dbCommand, "@ID", DbType.Int32, PrimaryKey)
        db.AddInParameter(dbCommand, "@Nombre", DbType.String, Nombre)
        db.AddInParameter(dbCommand, "@Motivo", DbType.String, Motivo)

        db.ExecuteNonQuery(dbCommand)
    End Sub

#End Region

    ''' <summary>
    ''' Cancelación de Ventas asignadas al cliente y no afectadas que no requieren pasar por VTAS
    ''' </summary>
    ''' <param name="PrimaryKey">
    ''' Lleva el valor de la llave primaria del movimiento de venta
    ''' </param>
    ''' <param name="strMensaje">
    ''' En caso de que no se haya podido cancelar la venta esta variable contendrá el error respectivo
    ''' </param>
    Public Shared Function Cancelar(ByVal PrimaryKey As Int32, ByVal clv_usuario As Int64, ByVal Motivo As String, ByRef strMensaje As String) As Boolean
        ' Calls the same procedure as DeleteCommand, but also passes the user and a reason.
        ' Failures are returned as False with the exception message instead of being thrown.
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase
            Dim dbCommand As DbCommand

            dbCommand = db.GetStoredProcCommand("POSSPVentasDelete")
            db.AddInParameter(dbCommand, "@ID", DbType.Int32, PrimaryKey)
            db.AddInParameter(dbCommand, "@clv_usuario", DbType.Int64, clv_usuario)
            db.AddInParameter(dbCommand, "@Motivo", DbType.String, Motivo)
            db.ExecuteNonQuery(dbCommand)

            Return True
        Catch ex As Exception
            strMensaje = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Assembles a sale's tracking view: the header is loaded through GetRecord, which adds the
    ''' pkID key, and then the Embarque and Cobro tables are added to the same DataSet.
    ''' </summary>
    Public Shared Function GetKardex(ByVal PrimaryKey As Int32) As DataSet
        Dim ds As New DataSet
        GetRecord(ds, PrimaryKey, cTableName)

        Dim db As Database = DatabaseFactory.CreateDatabase
        Dim dbCommand As DbCommand

        dbCommand = db.GetStoredProcCommand("POSSPVentaEmbarque")
        db.AddInParameter(dbCommand, "@ID", DbType.Int32, PrimaryKey)
        db.LoadDataSet(dbCommand, ds, "Embarque")

        dbCommand = db.GetStoredProcCommand("POSSPVentaDetalleCobro")
        db.AddInParameter(dbCommand, "@ID", DbType.Int32, PrimaryKey)
        db.LoadDataSet(dbCommand, ds, "Cobro")

        Return DirectCast(Utility.UnspecifyDataSet(ds), DataSet)
    End Function

    ''' <summary>
    ''' Lists a customer's credit notes. The result is loaded under the Ventas table name, so
    ''' callers read it as if it were sale rows.
    ''' </summary>
    Public Shared Function GetNotasCredito(ByVal Cliente As String) As DataSet
        Dim ds As New DataSet
        Dim db As Database = DatabaseFactory.CreateDatabase
        Dim dbCommand As DbCommand

        dbCommand = db.GetStoredProcCommand("POSSPVentasGetNotasCredito")
        db.AddInParameter(dbCommand, "@Cliente", DbType.String, Cliente)
        db.LoadDataSet(dbCommand, ds, TableName)

        Return DirectCast(Utility.UnspecifyDataSet(ds), DataSet)
    End Function


    ''' <summary>
    ''' Marks the sale's receipt acknowledgment; no value is returned.
    ''' </summary>
    Public Shared Sub AcuseRecibo(ByVal PrimaryKey As Int32)
        Dim db As Database = DatabaseFactory.CreateDatabase
        Dim dbCommand As DbCommand

        dbCommand = db.GetStoredProcCommand("POSSPVentaAcuseRecibo")
        db.AddInParameter(dbCommand, "@ID", DbType.Int32, PrimaryKey)

        db.ExecuteNonQuery(dbCommand)
    End Sub


    ''' <summary>
    ''' Returns the stored CFD XML for a sale; a DBNull result passes through doZeroStringIfDBNull
    ''' before CStr.
    ''' </summary>
    Public Shared Function GetXML(ByVal PrimaryKey As Int32) As String
        Dim db As Database = DatabaseFactory.CreateDatabase
        Dim dbCommand As DbCommand

        dbCommand = db.GetStoredProcCommand("POSSPVentaCFDGetXML")
        db.AddInParameter(dbCommand, "@ID", DbType.Int32, PrimaryKey)

        Return CStr(SqlValidators.doZeroStringIfDBNull(db.ExecuteScalar(dbCommand)))
    End Function

    ''' <summary>
    ''' Resolves a sale ID from its MovID alone. The overload below also passes Mov to the same
    ''' procedure.
    ''' </summary>
    Public Shared Function GetIDFromMovID(ByVal PrimaryKey As String) As Int32
        Dim db As Database = DatabaseFactory.CreateDatabase
        Dim dbCommand As DbCommand

        dbCommand = db.GetStoredProcCommand("POSSPVentaGetIDFromMovID")
        db.AddInParameter(dbCommand, "@MovID", DbType.AnsiString, PrimaryKey)

        ' doZeroIfDBNull handles the case where no matching sale is found, so CInt never sees
        ' DBNull.
        Return CInt(SqlValidators.doZeroIfDBNull(db.ExecuteScalar(dbCommand)))
    End Function
    Public Shared Function GetIDFromMovID(ByVal PrimaryKey As String, ByVal Mov As String) As Int32
        Dim db As Database = DatabaseFactory.CreateDatabase
        Dim dbCommand As DbCommand

        dbCommand = db.GetStoredProcCommand("POSSPVentaGetIDFromMovID")
        db.AddInParameter(dbCommand, "@MovID", DbType.AnsiString, PrimaryKey)
        db.AddInParameter(dbCommand, "@Mov", DbType.AnsiString, Mov)

        Return CInt(SqlValidators.doZeroIfDBNull(db.ExecuteScalar(dbCommand)))
    End Function

    Public Shared Function GetMovIDFromID(ByVal PrimaryKey As Int32) As String
        Dim db As Database = DatabaseFactory.CreateDatabase
        Dim dbCommand As DbCommand

        dbCommand = db.GetStoredProcCommand("POSSPVentaGetMovIDFromID")
        db.AddInParameter(dbCommand, "@ID", DbType.Int32, PrimaryKey)

        Return CStr(SqlValidators.doZeroStringIfDBNull(db.ExecuteScalar(dbCommand)))
    End Function

    ''' <summary>
    ''' Same lookup pattern as GetIDFromMovID, but against the receivables procedure.
    ''' </summary>
    Public Shared Function GetIDFromMovIDCXC(ByVal PrimaryKey As String, ByVal Mov As String) As Int32
        Dim db As Database = DatabaseFactory.CreateDatabase
        Dim dbCommand As DbCommand

        dbCommand = db.GetStoredProcCommand("POSSPCXCGetIDFromMovID")
        db.AddInParameter(dbCommand, "@MovID", DbType.AnsiString, PrimaryKey)
        db.AddInParameter(dbCommand, "@Mov", DbType.AnsiString, Mov)

        Return CInt(SqlValidators.doZeroIfDBNull(db.ExecuteScalar(dbCommand)))
    End Function

    ''' <summary>
    ''' Loads the receivables report into a table named after the procedure and adds QR images, so
    ''' that result must also carry TextoQRCode and QRCode. Unlike the sales loaders, the DataSet is
    ''' returned without UnspecifyDataSet.
    ''' </summary>
    Public Shared Function GetReporteCxc(ByVal PrimaryKey As String, ByVal Mov As String) As DataSet
        Dim db As Database = DatabaseFactory.CreateDatabase
        Dim dbCommand As DbCommand

        dbCommand = db.GetStoredProcCommand("POSSPCXCReporte")
        db.AddInParameter(dbCommand, "@MovID", DbType.AnsiString, PrimaryKey)
        db.AddInParameter(dbCommand, "@Mov", DbType.AnsiString, Mov)

        Dim ds As New DataSet
        db.LoadDataSet(dbCommand, ds, "POSSPCXCReporte")
        GenerarQRCode(ds, "POSSPCXCReporte")
        Return ds
    End Function
    ''' <summary>
    ''' Receivables counterpart of GetXML, with the same DBNull handling.
    ''' </summary>
    Public Shared Function GetXMLCxc(ByVal PrimaryKey As Int32) As String
        Dim db As Database = DatabaseFactory.CreateDatabase
        Dim dbCommand As DbCommand

        dbCommand = db.GetStoredProcCommand("POSSPCXCCFDGetXML")
        db.AddInParameter(dbCommand, "@ID", DbType.Int32, PrimaryKey)

        Return CStr(SqlValidators.doZeroStringIfDBNull(db.ExecuteScalar(dbCommand)))
    End Function

#Region "Ventas.Lealtad"
    ''' <summary>
    ''' Asks the database how many loyalty points the sale earns and redeems, and returns both
    ''' through ByRef arguments. DBNull outputs are converted before CDbl.
    ''' </summary>
    Public Shared Sub CalculaPuntos(ByVal PrimaryKey As Integer, ByRef PuntosOtorgados As Double, ByRef PuntosRedimidos As Double)
        Dim db As Database = DatabaseFactory.CreateDatabase
        Dim dbCommand As DbCommand

        dbCommand = db.GetStoredProcCommand("POSSPVentaLealtad")
        db.AddInParameter(dbCommand, "@ID", DbType.Int32, PrimaryKey)
        db.AddOutParameter(dbCommand, "@PuntosOtorgados", DbType.Double, 64)
        db.AddOutParameter(dbCommand, "@PuntosRedimidos", DbType.Double, 64)
        db.ExecuteNonQuery(dbCommand)

        PuntosOtorgados = CDbl(SqlValidators.doZeroIfDBNull(db.GetParameterValue(dbCommand, "@PuntosOtorgados")))
        PuntosRedimidos = CDbl(SqlValidators.doZeroIfDBNull(db.GetParameterValue(dbCommand, "@PuntosRedimidos")))
    End Sub

    ''' <summary>
    ''' Stores the loyalty figures for the sale, for example the ones CalculaPuntos produced.
    ''' </summary>
    Public Shared Sub RegistraLealtad(ByVal PrimaryKey As Integer, ByVal PuntosOtorgados As Double, ByVal PuntosRedimidos As Double, ByVal Saldo As Double)
        Dim db As Database = DatabaseFactory.CreateDatabase
        Dim dbCommand As DbCommand
        dbCommand = db.GetStoredProcCommand("POSSPVentaRegistraLealtad")
        db.AddInParameter(dbCommand, "@ID", DbType.Int32, PrimaryKey)
        db.AddInParameter(dbCommand, "@PuntosOtorgados", DbType.Double, PuntosOtorgados)
        db.AddInParameter(dbCommand, "@PuntosRedimidos", DbType.Double, PuntosRedimidos)
        db.AddInParameter(dbCommand, "@Saldo", DbType.Double, Saldo)
        db.ExecuteNonQuery(dbCommand)
    End Sub

    ''' <summary>
    ''' Logs a loyalty transaction with the module fixed to VTAS. Importe and Puntos are bound as
    ''' Currency even though they arrive as Double.
    ''' </summary>
    Public Shared Function RegistraTransaccion(ByVal BasedeDatosOriginal As String, ByVal Sucursal As Integer, ByVal Mov As String, ByVal MovID As String, ByVal ModuloID As Integer, ByVal Estatus As String, ByVal Cliente As String, ByVal Importe As Double, ByVal Puntos As Double, ByVal Tipo As String) As Boolean
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase
            Dim dbCommand As DbCommand

            dbCommand = db.GetStoredProcCommand("POSSPLealtadRegistraTxn")
            db.AddInParameter(dbCommand, "@BasedeDatosOriginal", DbType.String, BasedeDatosOriginal)
            db.AddInParameter(dbCommand, "@Sucursal", DbType.Int32, Sucursal)
            db.AddInParameter(dbCommand, "@Mov", DbType.String, Mov)
            db.AddInParameter(dbCommand, "@MovID", DbType.String, MovID)
            db.AddInParameter(dbCommand, "@Estatus", DbType.String, Estatus)
            db.AddInParameter(dbCommand, "@Modulo", DbType.String, "VTAS")
            db.AddInParameter(dbCommand, "@Cliente", DbType.String, Cliente)
            db.AddInParameter(dbCommand, "@Importe", DbType.Currency, Importe)
            db.AddInParameter(dbCommand, "@Puntos", DbType.Currency, Puntos)
            db.AddInParameter(dbCommand, "@ModuloID", DbType.Int32, ModuloID)
            db.AddInParameter(dbCommand, "@Tipo", DbType.String, Tipo)
            db.ExecuteNonQuery(dbCommand)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region


    ''' <summary>
    ''' Table names exposed so callers can find the dashboard tables that GetResumen and
    ''' GetDefaultChartDataSource fill.
    ''' </summary>
    Public Shared ReadOnly Property ResumenTable() As String
        Get
            Return cResumenTable
        End Get
    End Property

    Public Shared ReadOnly Property DashboardTable() As String
        Get
            Return cDashboardTable
        End Get
    End Property

    Private Const cResumenTable As String = "Resumen"
    Private Const cDashboardTable As String = "Dashboard"

    ''' <summary>
    ''' Loads the branch's daily sales summary for the given date into the Resumen table, with a
    ''' 120-second timeout.
    ''' </summary>
    Public Shared Function GetResumen(ByVal fecha As Date, ByVal sucursal As Int32) As DataSet
        Dim ds As New DataSet()
        Dim db As Database = DatabaseFactory.CreateDatabase
        Dim dbCommand As DbCommand

        dbCommand = db.GetStoredProcCommand("POSSPVentasDashboardResumen")
        dbCommand.CommandTimeout = 120
        db.AddInParameter(dbCommand, "@Fecha", DbType.DateTime, fecha)
        db.AddInParameter(dbCommand, "@Sucursal", DbType.Int32, sucursal)
        db.LoadDataSet(dbCommand, ds, cResumenTable)

        Return DirectCast(Utility.UnspecifyDataSet(ds), DataSet)
    End Function

    ''' <summary>
    ''' Fills two chart tables in one DataSet: Dashboard from the bonus procedure and
    ''' BonoXCrecimiento from the growth ranking. Parameters are matched by name, so the order in
    ''' which they are added doesn't matter.
    ''' </summary>
    Public Shared Function GetDefaultChartDataSource(ByVal fecha As Date, ByVal sucursal As Int32) As DataSet

        Dim ds As New DataSet()
        Dim db As Database = DatabaseFactory.CreateDatabase
        Dim dbCommand As DbCommand


        dbCommand = db.GetStoredProcCommand("POSSPVentasDashboardBonos")
        dbCommand.CommandTimeout = 120
        db.AddInParameter(dbCommand, "@Sucursal", DbType.Int32, sucursal)
        db.AddInParameter(dbCommand, "@Fecha", DbType.DateTime, fecha)
        db.LoadDataSet(dbCommand, ds, cDashboardTable)

        dbCommand = db.GetStoredProcCommand("POSSPVentasRankingXCrecimiento")
        dbCommand.CommandTimeout = 120
        db.AddInParameter(dbCommand, "@Sucursal", DbType.Int32, sucursal)
        db.AddInParameter(dbCommand, "@Fecha", DbType.DateTime, fecha)
        db.LoadDataSet(dbCommand, ds, "BonoXCrecimiento")

        Return DirectCast(Utility.UnspecifyDataSet(ds), DataSet)

    End Function

    ''' <summary>
    ''' Duplicates a sale in the database. The new ID comes back through NewID, any message through
    ''' Mensaje, and the procedure's verdict is the function's result.
    ''' </summary>
    Public Shared Function Copiar(ByVal ID As Int32, ByRef Mensaje As String, ByRef NewID As Int32) As Boolean
        Dim db As Database = DatabaseFactory.CreateDatabase
        Dim dbCommand As DbCommand

        dbCommand = db.GetStoredProcCommand("POSSPVentasCopiarMovimiento")
        db.AddInParameter(dbCommand, "@ID", DbType.Int32, ID)
        db.AddOutParameter(dbCommand, "@Mensaje", DbType.String, 255)
        db.AddOutParameter(dbCommand, "@NewID", DbType.Int32, Int32.MaxValue)
        db.AddOutParameter(dbCommand, "@Validacion", DbType.Boolean, Int32.MaxValue)
        db.ExecuteNonQuery(dbCommand)

        Mensaje = CStr(SqlValidators.doZeroStringIfDBNull(db.GetParameterValue(dbCommand, "@Mensaje")))
        ' DBNull outputs are converted before CInt and CBool, so a failed copy doesn't throw while
        ' its outputs are read.
        NewID = CInt(SqlValidators.doNegativeIfDBNull(db.GetParameterValue(dbCommand, "@NewID")))
        Return CBool(SqlValidators.doFalseIfDBNull(db.GetParameterValue(dbCommand, "@Validacion")))
    End Function

    ''' <summary>
    ''' Loads the CFD sales for a given month and year into a table named CFD; the DataSet is
    ''' returned without UnspecifyDataSet.
    ''' </summary>
    Public Shared Function VentasCFDXMes(ByVal mes As Integer, ByVal año As Integer) As DataSet

        Dim db As Database = DatabaseFactory.CreateDatabase
        Dim dbCommand As DbCommand

        dbCommand = db.GetStoredProcCommand("POSSPVentasCFDXMes")
        db.AddInParameter(dbCommand, "@Mes", DbType.Int32, mes)
        db.AddInParameter(dbCommand, "@Año", DbType.Int32, año)

        Dim ds As New DataSet
        db.LoadDataSet(dbCommand, ds, "CFD")

        Return ds

    End Function

End Class

End Namespace
