' Reads and writes customer records and their loyalty-card, membership and associate data by
' calling stored procedures on the Enterprise Library default database. Reads follow one pattern:
' a Function creates a fresh DataSet, fills it through the matching Sub overload, and returns it
' through Utility.UnspecifyDataSet. The Sub overloads can also fill a DataSet the caller already
' holds, and they add a pkCliente primary key. Writes either pass the DataSet's pending row
' changes to UpdateDataSet with the command builders below, or, in SaveRecord, save the first
' customer row and its delivery-address rows in one transaction. AltaClienteFrecuente and
' RenovacionTarjeta first ask AltaClienteFrecuenteVirtual for an availability figure, and its sign
' decides whether the card is validated first. The class keeps no state between calls, and most
' methods get their own Database from the factory.
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Common.Logistics

Namespace Logistics
Public Class Clientes
	''' <summary>
	''' Column bound as the value of list controls; it holds the same text as cPrimaryKey but is
	''' exposed separately through ValueMember.
	''' </summary>
	Private Const cValueMember As String = "Cliente"
	''' <summary>
	''' Column shown in list controls; the save methods also read the customer name from this
	''' column, so renaming it changes both uses.
	''' </summary>
	Private Const cDisplayMember As String = "Nombre"
	Private Const cTableName As String = "Clientes"
	''' <summary>
	''' Default table name for the associate (fingerprint) methods EnrolaAsociado and the second
	''' GetAsociado overload.
	''' </summary>
	Private Const cAsociadosTableName As String = "Asociados"
    Private Const cReportName As String = "crClientes.rpt"
	''' <summary>
	''' Column that receives the pkCliente constraint after a load, and the column SaveRecord writes
	''' the new key into on delivery-address rows.
	''' </summary>
	Private Const cPrimaryKey As String = "Cliente"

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

	Public Shared ReadOnly Property AsociadosTableName() As String
		Get
			Return cAsociadosTableName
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
    ''' Fills a new DataSet with the customer matching PrimaryKey at branch Sucursal. If the
    ''' exception policy says not to rethrow, the caller gets Nothing instead of an exception.
    ''' </summary>
    Public Shared Function GetRecord(ByVal PrimaryKey As String, ByVal Sucursal As Integer, Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
		Try
			Dim ds As New Dataset
            ' The Sub overload handles its own errors first, so a swallowed failure there still
            ' lets this line return a possibly empty DataSet.
            GetRecord(ds, PrimaryKey, Sucursal, tableName, blnPrimaryKey)
            Return Utility.UnspecifyDataSet(ds)
		Catch ex As Exception
			If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
				Throw
			End If
			Return Nothing
		End Try
	End Function
	''' <summary>
	''' Loads into the caller's DataSet, so repeated calls with the same ds and tableName add rows
	''' to one table rather than creating new ones.
	''' </summary>
	Public Shared Sub GetRecord(ByRef ds As DataSet, ByVal PrimaryKey As String, ByVal Sucursal As Integer, Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True)
		Try
			Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPClientesSelect")

            db.AddInParameter(dbCommand, "@Cliente", DbType.String, PrimaryKey)
            db.AddInParameter(dbCommand, "@Sucursal", DbType.Int32, Sucursal)

			db.LoadDataSet(dbCommand, ds, tableName)
			' The Contains check lets the same ds be filled more than once; adding a second
			' constraint named pkCliente would throw. Once the key exists, a later fill of an
			' already-present Cliente updates that row instead of duplicating it.
			If blnPrimaryKey AndAlso Not (ds.Tables(tableName).Constraints.Contains("pkCliente")) Then
				' The True argument makes this the table's primary key, so the load must not
				' return two rows with the same Cliente, or adding the constraint fails.
				ds.Tables(tableName).Constraints.Add("pkCliente", ds.Tables(tableName).Columns(cPrimaryKey), True)
			End If
		Catch ex As Exception
			If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
				Throw
			End If
		End Try
	End Sub

    ''' <summary>
    ''' Same shape as GetRecord, but the stored procedure receives a free-text WHERE condition; the
    ''' empty default passes an empty string rather than omitting the parameter.
    ''' </summary>
    Public Shared Function GetTableDataSet(ByVal Sucursal As Integer, Optional ByVal criteria As String = "", Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
		Try
			Dim ds As New Dataset
			GetTableDataSet(ds, Sucursal, criteria, tableName, blnPrimaryKey)
			Return Utility.UnspecifyDataSet(ds)
		Catch ex As Exception
			If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
				Throw
			End If
			Return Nothing
		End Try
	End Function
    ''' <summary>
    ''' A failure here is given to the exception policy and only rethrown if the policy asks, so ds
    ''' may be left partly filled on a swallowed error.
    ''' </summary>
    Public Shared Sub GetTableDataSet(ByRef ds As DataSet, ByVal Sucursal As Integer, Optional ByVal criteria As String = "", Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True)
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPClientesSelectDynamic")

            db.AddInParameter(dbCommand, "@Sucursal", DbType.Int32, Sucursal)
            ' criteria goes to the procedure as a string value, not concatenated into SQL here;
            ' how the procedure uses it is up to the procedure.
            db.AddInParameter(dbCommand, "@WhereCondition", DbType.String, criteria)

            db.LoadDataSet(dbCommand, ds, tableName)
            If blnPrimaryKey AndAlso Not (ds.Tables(tableName).Constraints.Contains("pkCliente")) Then
                ds.Tables(tableName).Constraints.Add("pkCliente", ds.Tables(tableName).Columns(cPrimaryKey), True)
            End If
        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                Throw
            End If
        End Try
    End Sub

	Public Shared Function Existe(ByVal Criteria As String, ByVal Cliente As String, ByRef Mensaje As String) As Boolean
		Dim db As Database = DatabaseFactory.CreateDatabase
		Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPClientesValidacion")
		db.AddInParameter(dbCommand, "@Criteria", DbType.String, Criteria)
		db.AddInParameter(dbCommand, "@Cliente", DbType.String, Cliente)
		' Output parameters need a size for string types; 255 caps the message length the provider
		' will return.
		db.AddOutParameter(dbCommand, "@Mensaje", DbType.String, 255)
		db.AddOutParameter(dbCommand, "@Validacion", DbType.Boolean, 4)
		db.AddOutParameter(dbCommand, "@ClienteEncontrado", DbType.String, 255)

		' Output parameter values are only available after the command has executed, which is why
		' they are read below and not before.
		db.ExecuteNonQuery(dbCommand)
		'-- Definiendo Parámetros
		Cliente = SqlValidators.doZeroStringIfDBNull(db.GetParameterValue(dbCommand, "@ClienteEncontrado"))
		Mensaje = SqlValidators.doZeroStringIfDBNull(db.GetParameterValue(dbCommand, "@Mensaje"))
		' A NULL @Validacion is passed through SqlValidators before the Boolean conversion instead
		' of being converted directly.
		Return SqlValidators.doFalseIfDBNull(db.GetParameterValue(dbCommand, "@Validacion"))
	End Function

    ''' <summary>
    ''' Same load-and-key pattern as GetRecord, using the search procedure with a criteria string;
    ''' criteria has no default here and must be supplied.
    ''' </summary>
    Public Shared Function Search(ByVal Sucursal As Integer, ByVal criteria As String, Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
        Try
            Dim ds As New DataSet
            Search(ds, Sucursal, criteria, tableName, blnPrimaryKey)
            Return Utility.UnspecifyDataSet(ds)
        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                Throw
            End If
            Return Nothing
        End Try
    End Function

    Public Shared Sub Search(ByRef ds As DataSet, ByVal Sucursal As Integer, ByVal criteria As String, Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True)
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPClientesSearch")

            db.AddInParameter(dbCommand, "@Sucursal", DbType.Int32, Sucursal)
            db.AddInParameter(dbCommand, "@Criteria", DbType.String, criteria)

            db.LoadDataSet(dbCommand, ds, tableName)
            If blnPrimaryKey AndAlso Not (ds.Tables(tableName).Constraints.Contains("pkCliente")) Then
                ds.Tables(tableName).Constraints.Add("pkCliente", ds.Tables(tableName).Columns(cPrimaryKey), True)
            End If
        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                Throw
            End If
        End Try
    End Sub

	''' <summary>
	''' Writes every pending change in tableName (added, modified and deleted rows) and returns the
	''' number of rows affected. Transactional behavior makes the batch all-or-nothing.
	''' </summary>
	Public Shared Function Save(ByRef ds As DataSet, Optional ByVal tableName As String = cTableName) As Integer
		Dim db As Database = DatabaseFactory.CreateDatabase

		Try
			' Each of the three command builders creates its parameters bound to source columns,
			' so UpdateDataSet fills them per row from that row's Current values.
			Return db.UpdateDataSet(ds, tableName, InsertCommand, UpdateCommand, DeleteCommand, UpdateBehavior.Transactional)
		Catch ex As Exception
			' The policy result is ignored here: the exception is always thrown on, after the
			' policy has had a chance to log it.
			ExceptionPolicy.HandleException(ex, "Exception Policy")
			Throw ex
		End Try
	End Function

    ''' <summary>
    ''' Overload for joining a caller's transaction: it does not commit or roll back, so the caller
    ''' that opened dbt must do so after this returns or throws.
    ''' </summary>
    Public Shared Function Save(ByRef ds As DataSet, ByRef db As Database, ByRef dbt As DbTransaction, Optional ByVal tableName As String = cTableName) As Integer
        Try
            Return db.UpdateDataSet(ds, tableName, InsertCommand, UpdateCommand, DeleteCommand, dbt)
        Catch ex As Exception
            ExceptionPolicy.HandleException(ex, "Exception Policy")
            Throw ex
        End Try
    End Function

	''' <summary>
	''' Saves the first customer row through the insert-or-update procedure and then the
	''' delivery-address rows, all under one transaction on one connection. PrimaryKey is ByRef and
	''' comes back holding the key the procedure returned.
	''' </summary>
	Public Shared Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean
		Dim db As Database = DatabaseFactory.CreateDatabase()

        Using dbc As DbConnection = db.CreateConnection
            ' The connection must be open before BeginTransaction; the Using block also disposes
            ' it if anything throws before the Try.
            dbc.Open()
            Dim dbt As DbTransaction = dbc.BeginTransaction

            Try
                Dim dbCommand As DbCommand
                dbCommand = db.GetStoredProcCommand("POSSPClientesInsertUpdate")

                ' Only Rows(0) is saved: extra customer rows are ignored, and an empty table
                ' throws here, inside the Try, so the transaction is rolled back.
                Dim row As DataRow = ds.Tables(TableName).Rows(0)

                ' The incoming key is sent as-is; for a new customer the procedure's scalar result
                ' below supplies the key actually stored.
                db.AddInParameter(dbCommand, "@Cliente", DbType.AnsiStringFixedLength, PrimaryKey)
                db.AddInParameter(dbCommand, "@Nombre", DbType.AnsiString, row(cDisplayMember))
                db.AddInParameter(dbCommand, "@RFC", DbType.AnsiString, row("RFC"))
                db.AddInParameter(dbCommand, "@CURP", DbType.AnsiString, row("CURP"))
                db.AddInParameter(dbCommand, "@Contacto", DbType.AnsiString, row("Contacto"))
                db.AddInParameter(dbCommand, "@Email", DbType.AnsiString, row("Email"))
                db.AddInParameter(dbCommand, "@Direccion", DbType.AnsiString, row("Direccion"))
                db.AddInParameter(dbCommand, "@CodigoPostal", DbType.AnsiString, row("CodigoPostal"))
                db.AddInParameter(dbCommand, "@Delegacion", DbType.AnsiString, row("Delegacion"))
                db.AddInParameter(dbCommand, "@Colonia", DbType.AnsiString, row("Colonia"))
                db.AddInParameter(dbCommand, "@Poblacion", DbType.AnsiString, row("Poblacion"))
                db.AddInParameter(dbCommand, "@Estado", DbType.AnsiString, row("Estado"))
                db.AddInParameter(dbCommand, "@Telefonos", DbType.AnsiString, row("Telefonos"))
                db.AddInParameter(dbCommand, "@Fax", DbType.AnsiString, row("Fax"))
                db.AddInParameter(dbCommand, "@PedirTono", DbType.Boolean, row("PedirTono"))
                db.AddInParameter(dbCommand, "@PermissionBase", DbType.Boolean, row("PermissionBase"))
                db.AddInParameter(dbCommand, "@Celular", DbType.AnsiString, row("Celular"))

                ' Passing dbt runs the command inside the open transaction. The scalar result
                ' replaces PrimaryKey, which is what the caller and the address rows below
                ' receive.
                PrimaryKey = db.ExecuteScalar(dbCommand, dbt)

                ' Delivery addresses are optional: without that table only the customer row is
                ' saved before the commit.
                If ds.Tables.Contains(DireccionesEntrega.TableName) Then
                    For Each r As DataRow In ds.Tables(DireccionesEntrega.TableName).Rows
                        Select Case r.RowState
                            ' Only new or edited address rows get the key; unchanged and deleted
                            ' rows keep their stored value. For example, a new customer whose
                            ' procedure returns key K has every added address stamped with K
                            ' before saving.
                            Case DataRowState.Added, DataRowState.Modified
                                r(PrimaryKeyName) = PrimaryKey
                        End Select
                    Next

                    ' Receives the same db and dbt, and the commit below is reached only if this
                    ' call returns without throwing.
                    DireccionesEntrega.Save(ds, db, dbt, "DireccionesEntrega")
                End If

                dbt.Commit()
                Return True
            Catch ex As Exception
                ' Any failure, including one from the address save, rolls back the customer row
                ' too, then the error is logged and thrown on.
                dbt.Rollback()
                ExceptionPolicy.HandleException(ex, "Exception Policy")
                Throw ex
            Finally
                ' Runs on success and failure alike; the Using block would also close the
                ' connection, so closing here only makes the order explicit.
                dbc.Close()
            End Try
        End Using

	End Function

    Public Shared Function InsertCommand() As DbCommand
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCommand As DbCommand

        dbCommand = db.GetStoredProcCommand("POSSPClientesInsert")

        db.AddInParameter(dbCommand, "@Nombre", DbType.AnsiString, cDisplayMember, DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@RFC", DbType.AnsiString, "RFC", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@CURP", DbType.AnsiString, "CURP", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Contacto", DbType.AnsiString, "Contacto", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Email", DbType.AnsiString, "Email", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Direccion", DbType.AnsiString, "Direccion", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@CodigoPostal", DbType.AnsiString, "CodigoPostal", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Delegacion", DbType.AnsiString, "Delegacion", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Colonia", DbType.AnsiString, "Colonia", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Poblacion", DbType.AnsiString, "Poblacion", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Estado", DbType.AnsiString, "Estado", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Telefonos", DbType.AnsiString, "Telefonos", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Fax", DbType.AnsiString, "Fax", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@PedirTono", DbType.Boolean, "PedirTono", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@PermissionBase", DbType.Boolean, "PermissionBase", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Celular", DbType.AnsiString, "Celular", DataRowVersion.Current)

        ' Output parameter of up to 32 characters for the key generated by the insert procedure.
        db.AddOutParameter(dbCommand, "@Cliente", DbType.AnsiStringFixedLength, 32)

        Return dbCommand
    End Function

	''' <summary>
	''' Builds the command for Modified rows; unlike the insert command, it passes the row's
	''' existing Cliente as an input so the procedure can find the record.
	''' </summary>
	Public Shared Function UpdateCommand() As DbCommand
		Dim db As Database = DatabaseFactory.CreateDatabase()
		Dim dbCommand As DbCommand
		dbCommand = db.GetStoredProcCommand("POSSPClientesInsertUpdate")

		db.AddInParameter(dbCommand, "@Cliente", DbType.AnsiStringFixedLength, "Cliente", DataRowVersion.Current)
		db.AddInParameter(dbCommand, "@Nombre", DbType.AnsiString, cDisplayMember, DataRowVersion.Current)
		db.AddInParameter(dbCommand, "@RFC", DbType.AnsiString, "RFC", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@CURP", DbType.AnsiString, "CURP", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Contacto", DbType.AnsiString, "Contacto", DataRowVersion.Current)
		db.AddInParameter(dbCommand, "@Email", DbType.AnsiString, "Email", DataRowVersion.Current)
		db.AddInParameter(dbCommand, "@Direccion", DbType.AnsiString, "Direccion", DataRowVersion.Current)
		db.AddInParameter(dbCommand, "@CodigoPostal", DbType.AnsiString, "CodigoPostal", DataRowVersion.Current)
		db.AddInParameter(dbCommand, "@Delegacion", DbType.AnsiString, "Delegacion", DataRowVersion.Current)
		db.AddInParameter(dbCommand, "@Colonia", DbType.AnsiString, "Colonia", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Poblacion", DbType.AnsiString, "Poblacion", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Estado", DbType.AnsiString, "Estado", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Telefonos", DbType.AnsiString, "Telefonos", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Fax", DbType.AnsiString, "Fax", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@PedirTono", DbType.Boolean, "PedirTono", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@PermissionBase", DbType.Boolean, "PermissionBase", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Celular", DbType.AnsiString, "Celular", DataRowVersion.Current)

		Return dbCommand
	End Function

	''' <summary>
	''' Builds the command for Deleted rows; only the Cliente key is sent.
	''' </summary>
	Public Shared Function DeleteCommand() As DbCommand
		Dim db As Database = DatabaseFactory.CreateDatabase()
		Dim dbCommand As DbCommand
		dbCommand = db.GetStoredProcCommand("POSSPClientesDelete")

		db.AddInParameter(dbCommand, "@Cliente", DbType.AnsiStringFixedLength, "Cliente", DataRowVersion.Current)

		Return dbCommand
	End Function

    ''' <summary>
    ''' Returns balance data loaded into a table named Clientes, not a separate balance table. There
    ''' is no error handling here, so database errors reach the caller directly.
    ''' </summary>
    Public Shared Function GetSaldo(ByVal Cliente As String, ByVal Sucursal As Long) As DataSet
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPClientesSaldo")

        db.AddInParameter(dbCommand, "@Cliente", DbType.String, Cliente)
        db.AddInParameter(dbCommand, "@Sucursal", DbType.Int32, Sucursal)

        Dim ds As DataSet = New DataSet()
        db.LoadDataSet(dbCommand, ds, cTableName)
        Return Utility.UnspecifyDataSet(ds)

    End Function

    ''' <summary>
    ''' Loyalty search by a single criteria string; results land in the Clientes table of a new
    ''' DataSet.
    ''' </summary>
    Public Shared Function SearchLealtad(ByVal criteria As String) As DataSet
        Dim ds As DataSet = New DataSet()
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPClientesSelectLealtad")

        db.AddInParameter(dbCommand, "@criteria", DbType.String, criteria)

        db.LoadDataSet(dbCommand, ds, cTableName)

        Return Utility.UnspecifyDataSet(ds)
    End Function

    ''' <summary>
    ''' Loads a customer by key from the procedure named for the remote lookup; the result can then
    ''' be passed to SaveLocalClient.
    ''' </summary>
    Public Shared Function GetRemoteClient(ByVal cliente As String) As DataSet
        Dim ds As DataSet = New DataSet()
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPClientesGetRemoto")

        db.AddInParameter(dbCommand, "@Cliente", DbType.AnsiString, cliente)

        db.LoadDataSet(dbCommand, ds, cTableName)

        Return Utility.UnspecifyDataSet(ds)
    End Function

    ''' <summary>
    ''' Copies the first row of the Clientes table in dataset to the local store under the key
    ''' cliente. Every column read below must exist in that row, or Item throws before the command
    ''' runs.
    ''' </summary>
    Public Shared Function SaveLocalClient(ByVal cliente As String, ByVal dataset As DataSet) As Boolean
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPClientesSaveLocal")
        ' A DataSet with no Clientes rows makes Rows(0) throw here, before any parameter is added.
        Dim row As DataRow = dataset.Tables(TableName).Rows(0)

        db.AddInParameter(dbCommand, "@Cliente", DbType.AnsiString, cliente)
        db.AddInParameter(dbCommand, "@Estatus", DbType.AnsiString, row.Item("Estatus"))
        db.AddInParameter(dbCommand, "@Nombre", DbType.AnsiString, row.Item(cDisplayMember))
        db.AddInParameter(dbCommand, "@RFC", DbType.AnsiString, row.Item("RFC"))
        db.AddInParameter(dbCommand, "@CURP", DbType.AnsiString, row.Item("CURP"))
        db.AddInParameter(dbCommand, "@Categoria", DbType.AnsiString, row.Item("Categoria"))
        db.AddInParameter(dbCommand, "@Tarjeta", DbType.AnsiString, row.Item("Tarjeta"))
        db.AddInParameter(dbCommand, "@TarjetaActiva", DbType.Boolean, row.Item("TarjetaActiva"))
        db.AddInParameter(dbCommand, "@FechaAfiliacion", DbType.DateTime, row.Item("FechaAfiliacion"))
        db.AddInParameter(dbCommand, "@Contacto", DbType.AnsiString, row.Item("Contacto"))
        db.AddInParameter(dbCommand, "@Email", DbType.AnsiString, row.Item("Email"))
        db.AddInParameter(dbCommand, "@Direccion", DbType.AnsiString, row.Item("Direccion"))
        db.AddInParameter(dbCommand, "@CodigoPostal", DbType.AnsiString, row.Item("CodigoPostal"))
        db.AddInParameter(dbCommand, "@Colonia", DbType.AnsiString, row.Item("Colonia"))
        db.AddInParameter(dbCommand, "@Delegacion", DbType.AnsiString, row.Item("Delegacion"))
        db.AddInParameter(dbCommand, "@Poblacion", DbType.AnsiString, row.Item("Poblacion"))
        db.AddInParameter(dbCommand, "@Estado", DbType.AnsiString, row.Item("Estado"))
        db.AddInParameter(dbCommand, "@Pais", DbType.AnsiString, row.Item("Pais"))
        db.AddInParameter(dbCommand, "@Telefonos", DbType.AnsiString, row.Item("Telefonos"))
        db.AddInParameter(dbCommand, "@Fax", DbType.AnsiString, row.Item("Fax"))
        db.AddInParameter(dbCommand, "@PedirTono", DbType.Boolean, row.Item("PedirTono"))
        db.AddInParameter(dbCommand, "@PermissionBase", DbType.Boolean, row.Item("PermissionBase"))
        db.AddInParameter(dbCommand, "@Agente", DbType.String, row.Item("Agente"))
        db.AddInParameter(dbCommand, "@UltimoCambio", DbType.DateTime, row.Item("UltimoCambio"))
        db.AddInParameter(dbCommand, "@DocumentacionConfirmada", DbType.Boolean, row.Item("DocumentacionConfirmada"))
        db.AddInParameter(dbCommand, "@RequiereInversionInicial", DbType.Boolean, row.Item("RequiereInversionInicial"))
        db.AddInParameter(dbCommand, "@EmailStatus", DbType.AnsiString, row.Item("EmailStatus"))
        db.AddInParameter(dbCommand, "@Condicion", DbType.AnsiString, row.Item("Condicion"))

        ' The procedure's scalar result is passed through SqlValidators and becomes the return
        ' value.
        Return SqlValidators.doFalseIfDBNull(db.ExecuteScalar(dbCommand))
    End Function

    ''' <summary>
    ''' Checks a card against a customer. The database call is wrapped, so a database error becomes
    ''' False with the error text in strMessage; otherwise strMessage is left as the caller passed
    ''' it.
    ''' </summary>
    Public Shared Function ValidaTarjeta(ByVal cliente As String, ByVal tarjeta As String, ByRef strMessage As String) As Boolean
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPClientesValidaTarjeta")

        db.AddInParameter(dbCommand, "@Cliente", DbType.AnsiString, cliente)
        db.AddInParameter(dbCommand, "@Tarjeta", DbType.String, tarjeta)

        Try
            ' ExecuteScalar reads the first column of the first row, and that value decides the
            ' result.
            Return SqlValidators.doFalseIfDBNull(db.ExecuteScalar(dbCommand))
        Catch ex As Exception
            strMessage = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same contract as ValidaTarjeta: False means either a negative answer or a caught error, and
    ''' only the error case sets strMessage.
    ''' </summary>
    Public Shared Function ValidaMembresia(ByVal cliente As String, ByRef strMessage As String) As Boolean
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPClientesValidaMembresia")

        db.AddInParameter(dbCommand, "@Cliente", DbType.AnsiString, cliente)

        Try
            Return SqlValidators.doFalseIfDBNull(db.ExecuteScalar(dbCommand))
        Catch ex As Exception
            strMessage = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reactivates a membership and passes newEmail along; errors are reported through strMessage
    ''' and a False return, as in the other membership checks.
    ''' </summary>
    Public Shared Function ReactivaMembresia(ByVal cliente As String, ByVal newEmail As String, ByRef strMessage As String) As Boolean
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPClientesReactivaMembresia")

        db.AddInParameter(dbCommand, "@ClienteVIP", DbType.AnsiString, cliente)
        db.AddInParameter(dbCommand, "@NewEmail", DbType.AnsiString, newEmail)

        Try
            Return SqlValidators.doFalseIfDBNull(db.ExecuteScalar(dbCommand))
        Catch ex As Exception
            strMessage = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Activates a card and returns the holder's name and email through ByRef parameters. It
    ''' returns True whenever the calls complete, whatever text the procedure returns; only an
    ''' exception gives False.
    ''' </summary>
    Public Shared Function ActivaMembresia(ByVal Tarjeta As String, ByRef strMessage As String, ByRef Nombre As String, ByRef Email As String) As Boolean
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPClientesActivaMembresia")

            db.AddInParameter(dbCommand, "@Tarjeta", DbType.String, Tarjeta)
            db.AddOutParameter(dbCommand, "@Nombre", DbType.String, 100)
            db.AddOutParameter(dbCommand, "@Email", DbType.String, 100)

            ' The scalar result becomes strMessage, so on success strMessage carries the
            ' procedure's own message rather than staying unchanged.
            strMessage = SqlValidators.doZeroStringIfDBNull(db.ExecuteScalar(dbCommand))
            ' Output parameters are read after ExecuteScalar has run the command, which is when
            ' their values are available.
            Nombre = SqlValidators.doZeroStringIfDBNull(db.GetParameterValue(dbCommand, "@Nombre"))
            Email = SqlValidators.doZeroStringIfDBNull(db.GetParameterValue(dbCommand, "@Email"))
            Return True
        Catch ex As Exception
            strMessage = ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Assigns a card to a customer with no return value and no error handling; callers run it
    ''' after the customer has been saved.
    ''' </summary>
    Public Shared Sub SetTarjeta(ByVal cliente As String, ByVal tarjeta As String)
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPClientesSetTarjeta")

        db.AddInParameter(dbCommand, "@Cliente", DbType.AnsiString, cliente)
        db.AddInParameter(dbCommand, "@Tarjeta", DbType.String, tarjeta)
        db.ExecuteNonQuery(dbCommand)
    End Sub

    Public Shared Function AltaClienteFrecuenteVirtual(ByVal Sucursal As Integer, ByVal Cliente As String, ByRef Disponible As Integer) As Boolean
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPClienteVirtualValidacion")

            db.AddInParameter(dbCommand, "@Sucursal", DbType.Int32, Sucursal)
            db.AddInParameter(dbCommand, "@Cliente", DbType.AnsiString, Cliente)
            db.AddOutParameter(dbCommand, "@Disponible", DbType.Int32, Integer.MaxValue)

            db.ExecuteScalar(dbCommand)
            ' A DBNull @Disponible fails this conversion, and the catch below passes the error on.
            Disponible = db.GetParameterValue(dbCommand, "@Disponible")

            ' For example, @Disponible 0 gives True; 5 or -1 gives False, and callers tell these
            ' apart by the ByRef value.
            If Disponible = 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' An error is passed on to the caller, so it is never taken for a completed check.
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Returns the same availability figure twice, as the result and through Disponible, so a
    ''' caller can use either.
    ''' </summary>
    Public Shared Function ClienteValidaDisponible(ByVal Sucursal As Integer, ByRef Disponible As Integer) As Integer
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPClientesValidaDisponible")

            db.AddInParameter(dbCommand, "@Sucursal", DbType.Int32, Sucursal)
            db.AddOutParameter(dbCommand, "@Disponible", DbType.Int32, Integer.MaxValue)
            db.ExecuteScalar(dbCommand)
            Disponible = db.GetParameterValue(dbCommand, "@Disponible")

            Return Disponible
        Catch ex As Exception
            ' On failure the error is passed on, so it is not mistaken for a real zero result.
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Enrols a loyalty customer: removes spaces from the card number, writes it into every
    ''' customer row, stamps each delivery-address row with cliente, and saves through SaveRecord.
    ''' The card is checked first only when the availability figure is positive.
    ''' </summary>
    Public Shared Function AltaClienteFrecuente(
                            ByVal ds As DataSet, ByVal cliente As String, _
                            ByVal tarjeta As String, ByRef strMessage As String, _
                            ByVal Sucursal As Integer, ByRef Disponible As Integer) As Boolean

        ' Spaces are removed before validating and saving, so "1234 5678" is stored and checked as
        ' "12345678".
        tarjeta = tarjeta.Replace(" ", "")

        ' And evaluates both sides from left to right. So Disponible > 0 reads the value the call
        ' has just written through ByRef. The call returns False for any nonzero Disponible, so this
        ' branch runs when the check reported a positive Disponible. Only on this path is the card
        ' validated before saving.
        If Not AltaClienteFrecuenteVirtual(Sucursal, cliente, Disponible) And Disponible > 0 Then
            ' A rejected card returns False without saving anything.
            If ValidaTarjeta(cliente, tarjeta, strMessage) Then
                ' These loops run before the Try, so a missing customer or DireccionesEntrega
                ' table raises an error to the caller instead of filling strMessage.
                For Each drw As DataRow In ds.Tables(TableName).Rows    'Prefija la tarjeta al Cliente.
                    drw("Tarjeta") = tarjeta
                Next
                For Each drw As DataRow In ds.Tables(DireccionesEntrega.TableName).Rows
                    ' Every address row gets cliente here; SaveRecord then overwrites added and
                    ' modified rows with the key its procedure returns.
                    drw(PrimaryKeyName) = cliente
                Next

                Try
                    ' cliente is passed ByRef, so SetTarjeta receives the key SaveRecord came back
                    ' with, not necessarily the one passed in.
                    If SaveRecord(cliente, ds) Then
                        SetTarjeta(cliente, tarjeta)
                        Return True
                    End If
                Catch ex As Exception
                    ' A failed save reaches here after SaveRecord has rolled back its transaction,
                    ' so no customer or address rows were written.
                    strMessage = ex.Message
                    Return False
                End Try

                Return True
            Else
                Return False
            End If
        Else 'No requiere validar la tarjeta
            ' Here the row loops sit inside the Try, so a missing table is reported through
            ' strMessage and a False return.
            Try
                For Each drw As DataRow In ds.Tables(TableName).Rows    'Prefija la tarjeta al Cliente.
                    drw("Tarjeta") = tarjeta
                Next
                For Each drw As DataRow In ds.Tables(DireccionesEntrega.TableName).Rows
                    drw(PrimaryKeyName) = cliente
                Next
                ' SetTarjeta is not called on this path; the card reaches the database only as the
                ' Tarjeta column saved with the customer row.
                If SaveRecord(cliente, ds) Then
                    Return True
                End If
            Catch ex As Exception
                strMessage = ex.Message
                Return False
            End Try

            Return True
        End If
    End Function

    ''' <summary>
    ''' Renews a card for an existing customer using the same availability rule as
    ''' AltaClienteFrecuente, but it only sets the card and saves no rows.
    ''' </summary>
    Public Shared Function RenovacionTarjeta(
                            ByVal cliente As String, ByVal tarjeta As String, _
                            ByRef strMessage As String, ByVal Sucursal As Integer, _
                            ByRef Disponible As Integer) As Boolean

        tarjeta = tarjeta.Replace(" ", "")

        ' Worked cases: Disponible 3 validates the card and sets it if accepted; Disponible 0
        ' skips the first branch and returns True without touching the card; Disponible -1 also
        ' skips it and returns False.
        If Not AltaClienteFrecuenteVirtual(Sucursal, cliente, Disponible) And Disponible > 0 Then
            If ValidaTarjeta(cliente, tarjeta, strMessage) Then
                SetTarjeta(cliente, tarjeta)
                Return True
            Else
                Return False
            End If
        Else
            ' Only the zero case counts as success on this path; a negative figure returns False
            ' and leaves strMessage unchanged.
            If Disponible = 0 Then
                Return True
            Else
                Return False
            End If
        End If

    End Function

    ''' <summary>
    ''' Existence check by key, with the scalar result passed through SqlValidators; errors are not
    ''' caught.
    ''' </summary>
    Public Shared Function RecordExists(ByVal PrimaryKey As String) As Boolean
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPClientesExiste")

        db.AddInParameter(dbCommand, "@Cliente", DbType.AnsiString, PrimaryKey)

        Return SqlValidators.doFalseIfDBNull(db.ExecuteScalar(dbCommand))
    End Function

    ''' <summary>
    ''' Validates applying loyalty points to a sale for a user. As in Existe, the message and the
    ''' flag come from output parameters read after execution.
    ''' </summary>
    Public Shared Function AplicacionPuntosValidacion(ByVal clv_venta As Integer, ByVal clv_usuario As Integer, ByRef message As String) As Boolean
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPVentasAplicaPuntosValidacion")

        db.AddInParameter(dbCommand, "@ID", DbType.Int32, clv_venta)
        db.AddInParameter(dbCommand, "@clv_usuario", DbType.Int32, clv_usuario)

        ' The 5000-character size allows a much longer message than Existe's 255.
        db.AddOutParameter(dbCommand, "@Mensaje", DbType.String, 5000)
        db.AddOutParameter(dbCommand, "@Validacion", DbType.Boolean, 4)

        db.ExecuteNonQuery(dbCommand)
        message = SqlValidators.doZeroStringIfDBNull(db.GetParameterValue(dbCommand, "@Mensaje"))
        Return SqlValidators.doFalseIfDBNull(db.GetParameterValue(dbCommand, "@Validacion"))
    End Function
    ''' <summary>
    ''' Loads the loyalty movement history for a customer into a table named Kardex.
    ''' </summary>
    Public Shared Function KardexLealtad(ByVal PrimaryKey As String) As DataSet
        Dim ds As New DataSet
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPClientesKardexLealtad")

        db.AddInParameter(dbCommand, "@Cliente", DbType.String, PrimaryKey)
        db.LoadDataSet(dbCommand, ds, "Kardex")
        Return Utility.UnspecifyDataSet(ds)
    End Function
    ''' <summary>
    ''' Asks the database to send the membership email for a customer and card; nothing is returned
    ''' and errors reach the caller.
    ''' </summary>
    Public Shared Sub EnviaEmail(ByVal cliente As String, _
                                ByVal Tarjeta As String)
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPClientesMailVIP")

        db.AddInParameter(dbCommand, "@Cliente", DbType.AnsiString, cliente)
        db.AddInParameter(dbCommand, "@Tarjeta", DbType.String, Tarjeta)
        db.ExecuteNonQuery(dbCommand)
    End Sub

    Public Shared Function IsValidEmail(ByVal email As String) As Boolean
        Dim pattern As String = "^([a-zA-Z0-9_\-\.]+)@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.)|(([a-zA-Z0-9\-]+\.)+))([a-zA-Z]{2,4}|[0-9]{1,3})(\]?)$"
        ' The Regex is built on every call, so repeated validation recompiles the pattern each
        ' time.
        Dim reg As New Regex(pattern, RegexOptions.IgnorePatternWhitespace)

        Dim isOk As Boolean = False

        If String.IsNullOrEmpty(email) = True Then
            isOk = False
        Else
            isOk = reg.IsMatch(email)
        End If

        Return isOk

    End Function


    ''' <summary>
    ''' Writes pending associate rows in one transaction. Added and Modified rows both go through
    ''' the same insert-or-update command, and Deleted rows go through the delete command.
    ''' </summary>
    Public Shared Function EnrolaAsociado(ByRef ds As DataSet, Optional ByVal tableName As String = cAsociadosTableName) As Integer
        Dim db As Database = DatabaseFactory.CreateDatabase

        Try
            ' Passing InsertUpdateAsociadoCommand twice calls the builder twice, so inserts and
            ' updates each get their own command object.
            Return db.UpdateDataSet(ds, tableName, InsertUpdateAsociadoCommand, InsertUpdateAsociadoCommand, DeleteAsociadoCommand, UpdateBehavior.Transactional)
        Catch ex As Exception
            ExceptionPolicy.HandleException(ex, "Exception Policy")
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Binds each parameter to an associate column, with clv_fingerprint as the key the procedure
    ''' uses to tell an insert from an update.
    ''' </summary>
    Private Shared Function InsertUpdateAsociadoCommand() As DbCommand
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCommand As DbCommand
        dbCommand = db.GetStoredProcCommand("POSSPAsociadosInsertUpdate")

        db.AddInParameter(dbCommand, "@clv_fingerprint", DbType.Int64, "clv_fingerprint", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Cliente", DbType.String, "cliente", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@Nombre", DbType.String, "nombre", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@FingerPrint", DbType.String, "fingerprint", DataRowVersion.Current)
        db.AddInParameter(dbCommand, "@clv_usuario", DbType.Int64, "clv_usuario", DataRowVersion.Current)

        Return dbCommand
    End Function

    ''' <summary>
    ''' Only clv_fingerprint is needed to remove an associate.
    ''' </summary>
    Private Shared Function DeleteAsociadoCommand() As DbCommand
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim dbCommand As DbCommand
        dbCommand = db.GetStoredProcCommand("POSSPAsociadosDelete")

        db.AddInParameter(dbCommand, "@clv_fingerprint", DbType.Int64, "clv_fingerprint", DataRowVersion.Current)

        Return dbCommand
    End Function


    ''' <summary>
    ''' Unlike GetRecord, the key is off by default, because an associate table holds one row per
    ''' fingerprint rather than per customer.
    ''' </summary>
    Public Shared Function GetAsociado(ByVal PrimaryKey As String, Optional ByVal tableName As String = "Asociados", Optional ByVal blnPrimaryKey As Boolean = False) As DataSet
        Try
            Dim ds As New DataSet
            GetAsociado(ds, PrimaryKey, tableName, blnPrimaryKey)
            Return Utility.UnspecifyDataSet(ds)
        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                Throw
            End If
            Return Nothing
        End Try
    End Function
    Public Shared Sub GetAsociado(ByRef ds As DataSet, ByVal PrimaryKey As String, Optional ByVal tableName As String = "Asociados", Optional ByVal blnPrimaryKey As Boolean = False)
        Try
            Dim db As Database = DatabaseFactory.CreateDatabase()
            Dim dbCommand As DbCommand = db.GetStoredProcCommand("POSSPAsociadosSelect")

            db.AddInParameter(dbCommand, "@Cliente", DbType.String, PrimaryKey)

            db.LoadDataSet(dbCommand, ds, tableName)
            ' The constraint keeps the name pkCliente but is placed on clv_fingerprint, so a table
            ' that already has pkCliente from any source skips this step.
            If blnPrimaryKey AndAlso Not (ds.Tables(tableName).Constraints.Contains("pkCliente")) Then
                ' Duplicate clv_fingerprint values in the loaded rows make adding this primary key
                ' throw, and the exception policy then decides whether the error is rethrown.
                ds.Tables(tableName).Constraints.Add("pkCliente", ds.Tables(tableName).Columns("clv_fingerprint"), True)
            End If
        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then
                Throw
            End If
        End Try
    End Sub

End Class
End Namespace
