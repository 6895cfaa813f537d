Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data
Imports System.Data.Common

Namespace Configuration
''' <summary>
''' Reads one user group or a filtered set into DataSets and writes changes back through
''' stored-procedure commands. SaveRecord also saves a group together with its permission rows and
''' report rows in one transaction.
''' </summary>
Public Class GruposUsuario

#Region " Contants "

    Private Const cValueMember As String = "clv_grupousuario"
    Private Const cDisplayMember As String = "grupousuario"
    Private Const cTableName As String = "GruposUsuario"
    ''' <summary>
    ''' This column is the value member and key here, and through PrimaryKeyName it is also the
    ''' column that SaveRecord fills in the child permission and report rows.
    ''' </summary>
    Private Const cPrimaryKey As String = "clv_grupousuario"
#End Region

#Region " Class interface "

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
    Public Shared ReadOnly Property PrimaryKeyName() As String
        Get
            Return cPrimaryKey
        End Get
    End Property

    ' ***********************************************************************************
    ' Get GruposUsuario
    ' ***********************************************************************************
    Public Shared Function GetRecord( _
           ByVal PrimaryKey As String, _
           Optional ByVal tableName As String = cTableName, _
           Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
        ' This wraps the ByRef overload with a new DataSet. When the policy does not rethrow, the
        ' function returns Nothing, so callers must check for it.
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
    ''' PrimaryKey arrives as a string but is bound as Int64, so a non-numeric value makes the call
    ''' fail, and that error goes through the exception policy.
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
            dbCommand = db.GetStoredProcCommand("POSSPGruposUsuarioSelect")

            ' Creamos los parámetros
            db.AddInParameter(dbCommand, "@clv_grupousuario", DbType.Int64, PrimaryKey)

            ' Este método le proporciona al objeto DataSet la tabla generada por el
            ' Stored Procedure.
            db.LoadDataSet(dbCommand, ds, tableName)

            ' I added the primary key to the table
            If blnPrimaryKey AndAlso Not ds.Tables(tableName).Constraints.Contains("pkGrupoUsuario") Then
                ' The constraint here is named pkGrupoUsuario and is checked first, so loading
                ' again into the same DataSet does not add a duplicate name.
                ds.Tables(tableName).Constraints.Add("pkGrupoUsuario", ds.Tables(tableName).Columns("clv_grupousuario"), True)
            End If

        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
        End Try
    End Sub


    ''' <summary>
    ''' This works like GetRecord's function form. It returns a new DataSet, or Nothing when an
    ''' error is absorbed by the policy.
    ''' </summary>
    Public Shared Function GetTableDataSet( _
            Optional ByVal criteria As String = "", _
            Optional ByVal tableName As String = cTableName, _
            Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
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

        ' The criteria text goes to the procedure unchanged as @WhereCondition, defaulting to the
        ' empty string, so the filtering is done by the procedure.
        Try
            Dim db As Database
            Dim dbCommand As DbCommand

            ' Creamos el objeto Database.
            db = DatabaseFactory.CreateDatabase()

            ' Creamos el objeto DbCommand para ejecutar el Stored Procedure
            dbCommand = db.GetStoredProcCommand("POSSPGruposUsuarioSelectDynamic")

            ' Creamos los parámetros
            db.AddInParameter(dbCommand, "@WhereCondition", DbType.String, criteria)

            ' Este método le proporciona al objeto DataSet la tabla generada por el
            ' Stored Procedure.
            db.LoadDataSet(dbCommand, ds, tableName)

            ' I added the primarykey to the table
            If blnPrimaryKey AndAlso Not ds.Tables(tableName).Constraints.Contains("pk" & cValueMember) Then
                ' The name built here is pkclv_grupousuario ("pk" plus cValueMember), which
                ' differs from the pkGrupoUsuario name that GetRecord uses.
                ds.Tables(tableName).Constraints.Add("pk" & cValueMember, ds.Tables(tableName).Columns(cValueMember), True)
            End If

        Catch ex As Exception
            If ExceptionPolicy.HandleException(ex, "Exception Policy") Then Throw
        End Try
    End Sub

    ' ***********************************************************************************
    ' Save GruposUsuario
    ' ***********************************************************************************
    Public Shared Function Save( _
       ByRef ds As DataSet, _
       Optional ByVal tableName As String = cTableName) As Integer

        Dim db As Database

        db = DatabaseFactory.CreateDatabase()

        Try
            ' UpdateDataSet sends Added rows to InsertCommand, Modified rows to UpdateCommand and
            ' Deleted rows to DeleteCommand. Transactional makes all rows commit or none, and the
            ' result is the number of rows affected.
            Save = db.UpdateDataSet(ds, tableName, InsertCommand(), UpdateCommand(), DeleteCommand(), UpdateBehavior.Transactional)
        Catch ex As Exception
            ' The policy result is not checked, and the exception is rethrown in every case, so a
            ' failed save always reaches the caller.
            ExceptionPolicy.HandleException(ex, "Exception Policy")
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' This overload runs on the caller's transaction and leaves commit and rollback to the caller.
    ''' SaveRecord passes its own db and transaction in this same shape to the permission and report
    ''' classes' Save.
    ''' </summary>
    Public Shared Function Save( _
           ByRef ds As DataSet, _
           ByRef db As Database, _
           ByRef dbt As DbTransaction, _
           Optional ByVal tableName As String = cTableName) As Integer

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
    ''' PrimaryKey goes in as the group key and comes back holding the value the procedure returns.
    ''' For example, if it returns 7, every new or edited permission and report row gets
    ''' clv_grupousuario = 7 before those rows are saved.
    ''' </summary>
    Public Shared Function SaveRecord( _
    ByRef PrimaryKey As Long, _
    ByRef ds As DataSet) As Boolean

        Dim db As Database
        Dim transaction As DbTransaction

        ' Creamos el objeto Database.
        db = DatabaseFactory.CreateDatabase()

        ' One connection and one transaction are shared by the header call and both child saves,
        ' so a failure in any of them rolls back all three.
        Using connection As DbConnection = db.CreateConnection()
            connection.Open()
            transaction = connection.BeginTransaction
            Try
                Dim dbCmd As DbCommand
                Dim dr As DataRow

                ' Creamos el objeto DbCommand para ejecutar el Stored Procedure
                dbCmd = db.GetStoredProcCommand("POSSPGruposUsuarioInsertUpdate")
                ' Only the first row of the TableName table is read, whatever its RowState. An
                ' empty table throws here inside the Try, which rolls the transaction back.
                dr = ds.Tables(TableName).Rows(0)

                db.AddInParameter(dbCmd, "@clv_grupousuario", DbType.Int64, PrimaryKey)
                db.AddInParameter(dbCmd, "@grupousuario", DbType.AnsiString, dr(cDisplayMember))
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
                If ds.Tables.Contains(Configuration.PermisosXGrupoUsuario.TableName) Then
                    ' The loop reuses dr, which is safe because the header parameters were already
                    ' bound from the first row.
                    For Each dr In ds.Tables(Configuration.PermisosXGrupoUsuario.TableName).Rows
                        Select Case dr.RowState
                            Case DataRowState.Added, DataRowState.Modified
                                ' The returned key is stamped on each child row before the child
                                ' Save runs, so new rows of a newly inserted group point at it.
                                dr(PrimaryKeyName) = PrimaryKey
                            ' Unchanged rows already carry their key. Deleted rows are left alone,
                            ' because writing to a deleted DataRow throws.
                            Case Else
                        End Select
                    Next
                End If
                ' save reportes
                If ds.Tables.Contains(Configuration.ReportesXGrupoUsuario.TableName) Then
                    For Each dr In ds.Tables(Configuration.ReportesXGrupoUsuario.TableName).Rows
                        Select Case dr.RowState
                            Case DataRowState.Added, DataRowState.Modified
                                dr(PrimaryKeyName) = PrimaryKey
                            Case Else
                        End Select
                    Next
                End If
                ' The children are saved after the header and inside the same transaction, so they
                ' rely on the key stamped above.
                Configuration.PermisosXGrupoUsuario.Save(ds, db, transaction, "PermisosXGrupoUsuario")
                Configuration.ReportesXGrupoUsuario.Save(ds, db, transaction, "ReportesXGrupoUsuario")

                ' Commit runs only after the header and both child tables have succeeded.
                transaction.Commit()
                Return True
            Catch ex As Exception
                ' The rollback undoes the database writes but not the in-memory changes: child
                ' rows keep the key values stamped above.
                transaction.Rollback()
                ExceptionPolicy.HandleException(ex, "Exception Policy")
                Throw ex
            Finally
                ' The connection closes whether the save succeeded or failed, and the Using block
                ' then disposes it.
                connection.Close()
            End Try
        End Using

    End Function

    ' ***********************************************************************************
    ' Insert Sub
    ' ***********************************************************************************
    Public Shared Function InsertCommand() As DbCommand

        ' A new Database and command are made on each call. Parameters are bound by source column
        ' name with the Current version, so the table being saved must contain every named column.
        Dim db As Database
        Dim sqlInsert As DbCommand

        db = DatabaseFactory.CreateDatabase()
        sqlInsert = db.GetStoredProcCommand("POSSPGruposUsuarioInsert")

        db.AddInParameter(sqlInsert, "@grupousuario", DbType.AnsiString, cDisplayMember, DataRowVersion.Current)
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

        ' The output parameter's SourceColumn is the key column, so after each insert the adapter
        ' copies the generated key back into the inserted row.
        db.AddOutParameter(sqlInsert, "@clv_grupousuario", DbType.Int64, 32)
        sqlInsert.Parameters("@clv_grupousuario").SourceColumn = cPrimaryKey

        Return sqlInsert

    End Function

    ' ***********************************************************************************
    ' Update GruposUsuario
    ' ***********************************************************************************
    Public Shared Function UpdateCommand() As DbCommand

        ' This binds the key plus every editable column from the row's Current version; unlike the
        ' insert, it has no output parameter.
        Dim db As Database
        Dim sqlUpdate As DbCommand

        db = DatabaseFactory.CreateDatabase()
        sqlUpdate = db.GetStoredProcCommand("POSSPGruposUsuarioUpdate")

        db.AddInParameter(sqlUpdate, "@clv_grupousuario", DbType.Int64, "clv_grupousuario", DataRowVersion.Current)
        db.AddInParameter(sqlUpdate, "@grupousuario", DbType.AnsiString, cDisplayMember, DataRowVersion.Current)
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
    ' Delete GruposUsuario
    ' ***********************************************************************************
    Public Shared Function DeleteCommand() As DbCommand

        Dim db As Database
        Dim sqlDelete As DbCommand

        ' Creamos el objeto Database.
        db = DatabaseFactory.CreateDatabase()
        ' The delete procedure receives only the key, which is bound just below.
        sqlDelete = db.GetStoredProcCommand("POSSPGruposUsuarioDelete")

        ' Creamos los parámetros
        db.AddInParameter(sqlDelete, "@clv_grupousuario", DbType.Int64, "clv_grupousuario", DataRowVersion.Current)

        ' The command is returned unexecuted; UpdateDataSet runs it once for each Deleted row.
        Return sqlDelete
    End Function
#End Region

End Class
End Namespace
