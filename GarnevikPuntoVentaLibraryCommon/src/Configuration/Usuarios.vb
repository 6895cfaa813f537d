Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Microsoft.Practices.EnterpriseLibrary.Data.Sql
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling.Configuration
Imports Microsoft.Practices.EnterpriseLibrary.Common.Configuration
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data
Imports System.Data.Common
Imports System.Data.SqlTypes

Namespace Configuration
''' <summary>
''' Data access for user records. Every member is Shared, and each database call gets the default
''' Database from DatabaseFactory.CreateDatabase rather than keeping state between calls.
''' </summary>
Public Class Usuarios

#Region " Contants "

    ''' <summary>
    ''' Key column name. It is the ValueMember for list binding, and GetTableDataSet makes this
    ''' column the table's primary key.
    ''' </summary>
    Private Const cValueMember As String = "clv_usuario"
    Private Const cDisplayMember As String = "nombre"
    Private Const cTableName As String = "Usuarios"
    Private Const cReportName As String = "crUsuarios.rpt"
    ''' <summary>
    ''' Same column as cValueMember. SaveRecord uses it, through PrimaryKeyName, as the name of the
    ''' user column in the PermisosXUsuario and ReportesXUsuario rows.
    ''' </summary>
    Private Const cPrimaryKey As String = "clv_usuario"
#End Region

#Region " Class interface "

    ''' <summary>
    ''' These read-only accessors let binding code and related classes reuse the column, table and
    ''' report names without repeating the literals.
    ''' </summary>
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

    ' ***********************************************************************************
    ' Get Usuarios
    ' ***********************************************************************************
    Public Shared Function GetRecord( _
           ByVal PrimaryKey As String, _
           Optional ByVal tableName As String = cTableName, _
           Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
        ' Convenience overload: it builds a new DataSet, fills it through the ByRef overload below
        ' and returns what Utility.UnspecifyDataSet gives back. If the exception policy asks for a
        ' rethrow, the exception propagates; otherwise the caller gets Nothing and must check for
        ' it.
        Try
            Dim ds As New DataSet
            GetRecord(ds, PrimaryKey, tableName, blnPrimaryKey)
            Return Utility.UnspecifyDataSet(ds)
        Catch ex As Exception
            ' HandleException returns True when the "Exception Policy" configuration asks for a
            ' rethrow. Throw without an argument keeps the original stack trace.
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Fills the caller's DataSet, which may already hold other tables, with the user whose
    ''' clv_usuario equals PrimaryKey. PrimaryKey is a String but is bound as Int64, so it is
    ''' converted when the command runs; text that is not a number ends in the Catch.
    ''' </summary>
    Public Shared Sub GetRecord( _
           ByRef ds As DataSet, _
           ByVal PrimaryKey As String, _
           Optional ByVal tableName As String = cTableName, _
           Optional ByVal blnPrimaryKey As Boolean = True)

        Try
            Dim db As Database
            Dim dbCommand As DbCommand

            ' Creamos el objeto Database.
            db = DatabaseFactory.CreateDatabase()

            ' Creamos el objeto DbCommand para ejecutar el Stored Procedure
            dbCommand = db.GetStoredProcCommand("POSSPUsuariosSelect")

            ' Creamos los parámetros
            db.AddInParameter(dbCommand, "@clv_usuario", DbType.Int64, PrimaryKey)

            ' Este método le proporciona al objeto DataSet la tabla generada por el
            ' Stored Procedure.
            db.LoadDataSet(dbCommand, ds, tableName)

            ' I added the primary key to the table
            If blnPrimaryKey AndAlso Not ds.Tables(tableName).Constraints.Contains("pkUsuario") Then
                ' The Contains check lets this method run again on the same DataSet without adding
                ' a second constraint named pkUsuario. The True argument makes clv_usuario the
                ' table's primary key, which Rows.Find needs and which DataSet.Merge uses to match
                ' rows.
                ds.Tables(tableName).Constraints.Add("pkUsuario", ds.Tables(tableName).Columns("clv_usuario"), True)
            End If

        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
        End Try
    End Sub


    Public Shared Function GetTableDataSet( _
            Optional ByVal criteria As String = "", _
            Optional ByVal tableName As String = cTableName, _
            Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
        ' Same wrapper pattern as GetRecord. When an exception is handled and not rethrown, the
        ' result is Nothing.
        Try
            Dim ds As New DataSet
            GetTableDataSet(ds, criteria, tableName, blnPrimaryKey)
            Return Utility.UnspecifyDataSet(ds)
        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
            Return Nothing
        End Try
    End Function
    Public Shared Sub GetTableDataSet( _
           ByRef ds As DataSet, _
           Optional ByVal criteria As String = "", _
           Optional ByVal tableName As String = cTableName, _
           Optional ByVal blnPrimaryKey As Boolean = True)

        Try
            Dim db As Database
            Dim dbCommand As DbCommand

            ' Creamos el objeto Database.
            db = DatabaseFactory.CreateDatabase()

            ' Creamos el objeto DbCommand para ejecutar el Stored Procedure
            dbCommand = db.GetStoredProcCommand("POSSPUsuariosSelectDynamic")

            ' Creamos los parámetros
            db.AddInParameter(dbCommand, "@WhereCondition", DbType.String, criteria)

            ' Este método le proporciona al objeto DataSet la tabla generada por el
            ' Stored Procedure.
            db.LoadDataSet(dbCommand, ds, tableName)

            ' I added the primarykey to the table
            If blnPrimaryKey AndAlso Not ds.Tables(tableName).Constraints.Contains("pk" & cValueMember) Then
                ' This constraint is named "pk" & cValueMember, which gives "pkclv_usuario", not
                ' the "pkUsuario" used in GetRecord. The Contains guard therefore only recognises
                ' a key added by this same method.
                ds.Tables(tableName).Constraints.Add("pk" & cValueMember, ds.Tables(tableName).Columns(cValueMember), True)
            End If

        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
        End Try
    End Sub

    ' ***********************************************************************************
    ' Save Usuarios
    ' ***********************************************************************************
    Public Shared Function Save( _
       ByRef ds As DataSet, _
       Optional ByVal tableName As String = cTableName) As Integer

        Dim db As Database

        ' Writes all pending inserts, updates and deletes of the table through UpdateDataSet.
        ' UpdateBehavior.Transactional makes the batch all-or-nothing, so one failing row rolls
        ' back the others. The return value is the number of rows affected.
        db = DatabaseFactory.CreateDatabase()

        Try
            ' Each builder below creates its own Database and a new command on every call. The
            ' commands carry no values, only source-column bindings that the adapter fills from
            ' each changed row.
            Save = db.UpdateDataSet(ds, tableName, InsertCommand(), UpdateCommand(), DeleteCommand(), UpdateBehavior.Transactional)
        Catch ex As Exception
            ExceptionPolicy.HandleException(ex, "Exception Policy")
            ' The exception is rethrown whatever HandleException returns, so every failure reaches
            ' the caller.
            Throw ex
        End Try

    End Function
    Public Shared Function Save( _
           ByRef ds As DataSet, _
           ByRef db As Database, _
           ByRef dbt As DbTransaction, _
           Optional ByVal tableName As String = cTableName) As Integer

        ' This overload works inside a transaction owned by the caller and neither commits nor
        ' rolls back. SaveRecord uses it for the child tables so that they share its transaction.
        Try
            Save = db.UpdateDataSet(ds, tableName, _
                                       InsertCommand(), _
                                       UpdateCommand(), _
                                       DeleteCommand(), _
                                       dbt)
        Catch ex As Exception
            ExceptionPolicy.HandleException(ex, "Exception Policy")
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' Saves the first Usuarios row and any PermisosXUsuario and ReportesXUsuario child rows in one
    ''' transaction. Pass PrimaryKey as -1 for a new user; on success it holds the key the procedure
    ''' returned. On failure the work is rolled back and the exception rethrown, so True is the only
    ''' value returned.
    ''' </summary>
    Public Shared Function SaveRecord( _
    ByRef PrimaryKey As Long, _
    ByRef ds As DataSet) As Boolean

        Dim db As Database
        Dim transaction As DbTransaction

        ' Creamos el objeto Database.
        db = DatabaseFactory.CreateDatabase()

        ' Every command in this method runs on this single connection and its transaction. The
        ' Using block disposes the connection even when an exception escapes.
        Using connection As DbConnection = db.CreateConnection()
            connection.Open()
            transaction = connection.BeginTransaction
            Try
                Dim dbCmd As DbCommand
                Dim dr As DataRow

                ' Creamos el objeto DbCommand para ejecutar el Stored Procedure
                dbCmd = db.GetStoredProcCommand("POSSPUsuariosInsertUpdate")
                ' Only the first row is sent; any other rows in the table are ignored here.
                dr = ds.Tables(TableName).Rows(0)

                db.AddInParameter(dbCmd, "@clv_usuario", DbType.Int64, PrimaryKey)
                db.AddInParameter(dbCmd, "@nombre", DbType.AnsiString, dr(cDisplayMember))
                db.AddInParameter(dbCmd, "@login", DbType.AnsiString, dr("login"))
                ' A new user (PrimaryKey = -1) always has the password hashed. An existing user
                ' has it hashed only when the current value differs from the one loaded, so a
                ' stored hash that was not edited is not hashed again. The hash is written back
                ' into the row, so afterwards the DataSet holds the hash, not the typed text.
                If PrimaryKey = -1 OrElse dr("password", DataRowVersion.Original) <> dr("password", DataRowVersion.Current) Then
                    dr("password") = EncryptPassword(dr("password"))
                End If
                db.AddInParameter(dbCmd, "@password", DbType.AnsiString, dr("password"))
                db.AddInParameter(dbCmd, "@clv_grupousuario", DbType.Int64, dr("clv_grupousuario"))
                db.AddInParameter(dbCmd, "@foto", DbType.Binary, dr("foto"))
                db.AddInParameter(dbCmd, "@cambia_password", DbType.Boolean, dr("cambia_password"))
                db.AddInParameter(dbCmd, "@requiere_cambiarpassword", DbType.Boolean, dr("requiere_cambiarpassword"))
                db.AddInParameter(dbCmd, "@habilitado", DbType.Boolean, dr("habilitado"))
                db.AddInParameter(dbCmd, "@Agente", DbType.AnsiStringFixedLength, dr("Agente"))
                db.AddInParameter(dbCmd, "@modifica_descuentolinea", DbType.Boolean, dr("modifica_descuentolinea"))
                db.AddInParameter(dbCmd, "@monto_descuentolinea", DbType.Double, dr("monto_descuentolinea"))
                db.AddInParameter(dbCmd, "@imprime_facturas", DbType.Boolean, dr("imprime_facturas"))
                db.AddInParameter(dbCmd, "@genera_pedidos", DbType.Boolean, dr("genera_pedidos"))
                db.AddInParameter(dbCmd, "@aplica_devoluciones", DbType.Boolean, dr("aplica_devoluciones"))
                db.AddInParameter(dbCmd, "@aplica_notas", DbType.Boolean, dr("aplica_notas"))
                db.AddInParameter(dbCmd, "@aplica_facturas", DbType.Boolean, dr("aplica_facturas"))
                db.AddInParameter(dbCmd, "@aplica_pedidos", DbType.Boolean, dr("aplica_pedidos"))
                db.AddInParameter(dbCmd, "@aplica_cotizaciones", DbType.Boolean, dr("aplica_cotizaciones"))
                db.AddInParameter(dbCmd, "@autoriza_fletes", DbType.Boolean, dr("autoriza_fletes"))
                db.AddInParameter(dbCmd, "@selector_precios", DbType.Boolean, dr("selector_precios"))

                ' Ejecutamos directamente el SqlCommand
                PrimaryKey = db.ExecuteScalar(dbCmd, transaction)
                ' save permisos
                If ds.Tables.Contains(Configuration.PermisosXUsuario.TableName) Then
                    ' Writes the user key into each added or modified permission row, so new child
                    ' rows refer to a user that may have only just been created. Unchanged and
                    ' deleted rows are left as they are. The loop reuses dr, which no longer
                    ' points at the user row from here on.
                    For Each dr In ds.Tables(Configuration.PermisosXUsuario.TableName).Rows
                        Select Case dr.RowState
                            Case DataRowState.Added, DataRowState.Modified
                                dr(PrimaryKeyName) = PrimaryKey
                            Case Else
                        End Select
                    Next
                End If
                ' save reportes
                If ds.Tables.Contains(Configuration.ReportesXUsuario.TableName) Then
                    ' Same key stamping as above, for the report rows.
                    For Each dr In ds.Tables(Configuration.ReportesXUsuario.TableName).Rows
                        Select Case dr.RowState
                            Case DataRowState.Added, DataRowState.Modified
                                dr(PrimaryKeyName) = PrimaryKey
                            Case Else
                        End Select
                    Next
                End If
                ' Both child saves run on the same db and transaction, so a failure in either also
                ' undoes the user insert or update. The table names are passed as literals.
                Configuration.PermisosXUsuario.Save(ds, db, transaction, "PermisosXUsuario")
                Configuration.ReportesXUsuario.Save(ds, db, transaction, "ReportesXUsuario")

                ' The commit runs only after the user row and both child tables have been written.
                transaction.Commit()
                Return True
            Catch ex As Exception
                ' The rollback comes first, then the exception policy runs, then the exception is
                ' rethrown to the caller.
                transaction.Rollback()
                ExceptionPolicy.HandleException(ex, "Exception Policy")
                Throw ex
            Finally
                connection.Close()
            End Try
        End Using

    End Function

    ' ***********************************************************************************
    ' Insert Sub
    ' ***********************************************************************************
    Public Shared Function InsertCommand() As DbCommand

        Dim db As Database
        Dim sqlInsert As DbCommand

        db = DatabaseFactory.CreateDatabase()
        ' Builds the insert command used by Save. Each input parameter is bound to the column of
        ' the same name with DataRowVersion.Current, so the adapter reads the new row's values.
        ' Unlike SaveRecord, no hashing happens here: the password is sent exactly as it stands in
        ' the row.
        sqlInsert = db.GetStoredProcCommand("KNSPUsuariosInsert")

        db.AddInParameter(sqlInsert, "@nombre", DbType.AnsiString, cDisplayMember, DataRowVersion.Current)
        db.AddInParameter(sqlInsert, "@login", DbType.AnsiString, "login", DataRowVersion.Current)
        db.AddInParameter(sqlInsert, "@password", DbType.AnsiString, "password", DataRowVersion.Current)
        db.AddInParameter(sqlInsert, "@clv_grupousuario", DbType.Int64, "clv_grupousuario", DataRowVersion.Current)
        db.AddInParameter(sqlInsert, "@foto", DbType.Binary, "foto", DataRowVersion.Current)
        db.AddInParameter(sqlInsert, "@cambia_password", DbType.Boolean, "cambia_password", DataRowVersion.Current)
        db.AddInParameter(sqlInsert, "@requiere_cambiarpassword", DbType.Boolean, "requiere_cambiarpassword", DataRowVersion.Current)
        db.AddInParameter(sqlInsert, "@habilitado", DbType.Boolean, "habilitado", DataRowVersion.Current)
        db.AddInParameter(sqlInsert, "@Agente", DbType.AnsiStringFixedLength, "Agente", DataRowVersion.Current)
        db.AddInParameter(sqlInsert, "@modifica_descuentolinea", DbType.Boolean, "modifica_descuentolinea", DataRowVersion.Current)
        db.AddInParameter(sqlInsert, "@monto_descuentolinea", DbType.Double, "monto_descuentolinea", DataRowVersion.Current)
        db.AddInParameter(sqlInsert, "@imprime_facturas", DbType.Boolean, "imprime_facturas", DataRowVersion.Current)
        db.AddInParameter(sqlInsert, "@genera_pedidos", DbType.Boolean, "genera_pedidos", DataRowVersion.Current)
        db.AddInParameter(sqlInsert, "@aplica_devoluciones", DbType.Boolean, "aplica_devoluciones", DataRowVersion.Current)
        db.AddInParameter(sqlInsert, "@aplica_notas", DbType.Boolean, "aplica_notas", DataRowVersion.Current)
        db.AddInParameter(sqlInsert, "@aplica_facturas", DbType.Boolean, "aplica_facturas", DataRowVersion.Current)
        db.AddInParameter(sqlInsert, "@aplica_pedidos", DbType.Boolean, "aplica_pedidos", DataRowVersion.Current)
        db.AddInParameter(sqlInsert, "@aplica_cotizaciones", DbType.Boolean, "aplica_cotizaciones", DataRowVersion.Current)
        db.AddInParameter(sqlInsert, "@autoriza_fletes", DbType.Boolean, "autoriza_fletes", DataRowVersion.Current)
        db.AddInParameter(sqlInsert, "@selector_precios", DbType.Boolean, "selector_precios", DataRowVersion.Current)

        ' clv_usuario is an output parameter whose SourceColumn is the key column, so after each
        ' insert the adapter can copy the key the procedure outputs back into that row.
        db.AddOutParameter(sqlInsert, "@clv_usuario", DbType.Int64, 32)
        sqlInsert.Parameters("@clv_usuario").SourceColumn = cPrimaryKey

        Return sqlInsert

    End Function

    ' ***********************************************************************************
    ' Update Usuarios
    ' ***********************************************************************************
    Public Shared Function UpdateCommand() As DbCommand

        Dim db As Database
        Dim sqlUpdate As DbCommand

        db = DatabaseFactory.CreateDatabase()
        ' Same bindings as the insert command, plus clv_usuario as an input that identifies the
        ' row to change.
        sqlUpdate = db.GetStoredProcCommand("KNSPUsuariosInsertUpdate")

        db.AddInParameter(sqlUpdate, "@clv_usuario", DbType.Int64, "clv_usuario", DataRowVersion.Current)
        db.AddInParameter(sqlUpdate, "@nombre", DbType.AnsiString, cDisplayMember, DataRowVersion.Current)
        db.AddInParameter(sqlUpdate, "@login", DbType.AnsiString, "login", DataRowVersion.Current)
        db.AddInParameter(sqlUpdate, "@password", DbType.AnsiString, "password", DataRowVersion.Current)
        db.AddInParameter(sqlUpdate, "@clv_grupousuario", DbType.Int64, "clv_grupousuario", DataRowVersion.Current)
        db.AddInParameter(sqlUpdate, "@foto", DbType.Binary, "foto", DataRowVersion.Current)
        db.AddInParameter(sqlUpdate, "@cambia_password", DbType.Boolean, "cambia_password", DataRowVersion.Current)
        db.AddInParameter(sqlUpdate, "@requiere_cambiarpassword", DbType.Boolean, "requiere_cambiarpassword", DataRowVersion.Current)
        db.AddInParameter(sqlUpdate, "@habilitado", DbType.Boolean, "habilitado", DataRowVersion.Current)
        db.AddInParameter(sqlUpdate, "@Agente", DbType.AnsiStringFixedLength, "Agente", DataRowVersion.Current)
        db.AddInParameter(sqlUpdate, "@modifica_descuentolinea", DbType.Boolean, "modifica_descuentolinea", DataRowVersion.Current)
        db.AddInParameter(sqlUpdate, "@monto_descuentolinea", DbType.Double, "monto_descuentolinea", DataRowVersion.Current)
        db.AddInParameter(sqlUpdate, "@imprime_facturas", DbType.Boolean, "imprime_facturas", DataRowVersion.Current)
        db.AddInParameter(sqlUpdate, "@genera_pedidos", DbType.Boolean, "genera_pedidos", DataRowVersion.Current)
        db.AddInParameter(sqlUpdate, "@aplica_devoluciones", DbType.Boolean, "aplica_devoluciones", DataRowVersion.Current)
        db.AddInParameter(sqlUpdate, "@aplica_notas", DbType.Boolean, "aplica_notas", DataRowVersion.Current)
        db.AddInParameter(sqlUpdate, "@aplica_facturas", DbType.Boolean, "aplica_facturas", DataRowVersion.Current)
        db.AddInParameter(sqlUpdate, "@aplica_pedidos", DbType.Boolean, "aplica_pedidos", DataRowVersion.Current)
        db.AddInParameter(sqlUpdate, "@aplica_cotizaciones", DbType.Boolean, "aplica_cotizaciones", DataRowVersion.Current)
        db.AddInParameter(sqlUpdate, "@autoriza_fletes", DbType.Boolean, "autoriza_fletes", DataRowVersion.Current)
        db.AddInParameter(sqlUpdate, "@selector_precios", DbType.Boolean, "selector_precios", DataRowVersion.Current)

        Return sqlUpdate

    End Function

    ' ***********************************************************************************
    ' Delete Usuarios
    ' ***********************************************************************************
    Public Shared Function DeleteCommand() As DbCommand

        Dim db As Database
        Dim sqlDelete As DbCommand

        ' Creamos el objeto Database.
        db = DatabaseFactory.CreateDatabase()
        ' The delete is keyed by clv_usuario alone.
        sqlDelete = db.GetStoredProcCommand("KNSPUsuariosDelete")

        ' Creamos los parámetros
        db.AddInParameter(sqlDelete, "@clv_usuario", DbType.Int64, "clv_usuario", DataRowVersion.Current)

        Return sqlDelete
    End Function
#End Region

#Region " Change password "
    Public Shared Function EncryptPassword(ByVal strPassword As String) As String
        ' Hashes with the provider registered under the name "SHA1Managed" in the Enterprise
        ' Library cryptography configuration. ValidateLogin and SaveRecord both send passwords
        ' through this method before they reach the database.
        Return Microsoft.Practices.EnterpriseLibrary.Security.Cryptography. _
            Cryptographer.CreateHash("SHA1Managed", strPassword).ToString()
    End Function
    Public Shared Function ChangePassword(ByVal clv_usuario As Long, ByVal old_password As String, ByVal new_password As String) As Utilities.ChangePasswordResult

        Dim Result As Integer
        ' The procedure's scalar result is returned as a ChangePasswordResult. Any exception,
        ' whether from the connection, the procedure or the conversion, is swallowed and reported
        ' as ExceptionError. Unlike ValidateLogin, this method does not pass the passwords through
        ' EncryptPassword.
        Try
            Dim db As Database
            Dim command As DbCommand

            db = DatabaseFactory.CreateDatabase
            command = db.GetStoredProcCommand("POSSPUsuariosCambiaPassword")

            db.AddInParameter(command, "@clv_usuario", DbType.Int64, clv_usuario)
            db.AddInParameter(command, "@old_password", DbType.String, old_password)
            db.AddInParameter(command, "@new_password", DbType.String, new_password)

            ' Assigning the Object result to an Integer converts it implicitly; a value that
            ' cannot be converted raises an exception that lands in the Catch.
            Result = db.ExecuteScalar(command)

        Catch ex As Exception
            Result = ChangePasswordResult.ExceptionError
        End Try

        Return Result

    End Function
#End Region

#Region " Validate user "
    ''' <summary>
    ''' The password is hashed before it is sent, so the stored value must be EncryptPassword's
    ''' output. The result code comes from the scalar, and the user key from the output parameter.
    ''' On any failure clv_usuario is set to -1 and ExceptionError is returned.
    ''' </summary>
    Public Shared Function ValidateLogin(ByVal login As String, ByVal password As String, ByRef clv_usuario As Long) As Utilities.ValidateUserResult

        Dim Result As Integer

        Try
            Dim db As Database
            Dim command As DbCommand

            db = DatabaseFactory.CreateDatabase
            command = db.GetStoredProcCommand("POSSPUsuariosValidate")

            db.AddInParameter(command, "@login", DbType.String, login)
            db.AddInParameter(command, "@password", DbType.String, EncryptPassword(password))
            db.AddOutParameter(command, "@clv_usuario", DbType.Int32, 32)
            Result = db.ExecuteScalar(command)
            ' Output parameter values can only be read after the command has run. The raw value
            ' goes through SqlValidators.doNegativeIfDBNull before it reaches the ByRef argument.
            clv_usuario = SqlValidators.doNegativeIfDBNull(db.GetParameterValue(command, "@clv_usuario"))

        Catch ex As Exception
            clv_usuario = -1
            Result = ValidateUserResult.ExceptionError
        End Try

        Return Result

    End Function
#End Region

#Region " User's properties "
    ''' <summary>
    ''' There is no Try here, so any database exception reaches the caller. The scalar goes through
    ''' SqlValidators.doZeroIfDBNull before it is returned.
    ''' </summary>
    Public Shared Function GetGrupoUsuario(ByVal clv_usuario As Long) As Long
        Dim db As Database
        Dim command As DbCommand

        db = DatabaseFactory.CreateDatabase
        command = db.GetStoredProcCommand("POSSPUsuariosGetGrupoUsuario")

        db.AddInParameter(command, "@clv_usuario", DbType.Int32, clv_usuario)

        Return SqlValidators.doZeroIfDBNull(db.ExecuteScalar(command))
    End Function
#End Region

#Region " Autorizaciones "

    Public Shared Function Autorizacion( _
        ByVal clv_usuario As Long, _
        ByVal id As Long, _
        ByVal TipoOperacion As Utilities.TipoOperacion, _
        ByVal Sucursal As String, _
        ByVal Motivo As String, _
        ByRef Mensaje As String) As Boolean

        ' Runs POSSPUsuariosAutorizacion with the user, id, operation type, branch and reason, and
        ' returns True when it completes. Any exception is caught, its message is placed in
        ' Mensaje and False is returned; on success Mensaje is left unchanged.
        Try
            Dim db As Database

            ' Creamos el objeto Database.
            db = DatabaseFactory.CreateDatabase()

            Dim command As DbCommand
            command = db.GetStoredProcCommand("POSSPUsuariosAutorizacion")

            db.AddInParameter(command, "@clv_usuario", DbType.Int64, clv_usuario)
            db.AddInParameter(command, "@id", DbType.Int32, id)
            ' The TipoOperacion enum is sent as its numeric value.
            db.AddInParameter(command, "@clv_tipooperacion", DbType.Int64, TipoOperacion)
            ' Sucursal is a String bound as Int32 and is converted when the command runs; text
            ' that is not a number ends in the Catch and makes the method return False.
            db.AddInParameter(command, "@sucursal", DbType.Int32, Sucursal)
            db.AddInParameter(command, "@motivo", DbType.AnsiString, Motivo)

            db.ExecuteNonQuery(command)

            Return True

        Catch ex As Exception
            Mensaje = ex.Message
            Return False
        End Try

    End Function
#End Region

End Class
End Namespace
