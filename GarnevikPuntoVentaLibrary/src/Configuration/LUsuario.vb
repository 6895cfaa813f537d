Imports Garnevik.PuntoVenta.Library.Common.Configuration

Namespace Configuration

    ''' <summary>
    ''' Local user and security object, the twin of RUsuario: the login, the profile, the
    ''' permissions and the reports are read from the local database through the Common classes.
    ''' They are loaded once, at login.
    ''' </summary>
    Public Class LUsuario
        Implements IDataClass
        Implements ISecurity

        ''' <summary>
        ''' Logs in and, on success, loads the profile, permissions and reports into Permisos. Any
        ''' exception sets LoginResult to ExceptionError, so callers check LoginResult first.
        ''' </summary>
        Public Sub New(ByVal login As String, ByVal password As String)
            ' The catch-all around the whole login means that a failure at any step, even after
            ' ValidateLogin succeeded, ends with LoginResult set to ExceptionError. Fields filled
            ' before the failure keep their values, so callers should read nothing else unless
            ' LoginResult is LoginSucceed.
            Try
                ' _clv_usuario is handed to ValidateLogin and then becomes the key for GetRecord
                ' and for both login queries. Its value after this call decides which user row and
                ' which permissions are loaded.
                _LoginResult = Usuarios.ValidateLogin(login, password, _clv_usuario)

                ' Any other result skips all loading. Strings and Permisos stay Nothing, flags
                ' stay False, numbers stay 0, and all four folder flags stay False.
                If _LoginResult = Common.Utilities.ValidateUserResult.LoginSucceed Then
                    ' The Long key is turned into text because GetRecord takes its key as a
                    ' string. The DataSet it returns becomes Permisos and later also receives the
                    ' permission and report tables.
                    _Permisos = Usuarios.GetRecord(CStr(_clv_usuario))

                    ' Only the first row is read. An empty Usuarios table makes Rows(0) throw, and
                    ' the catch turns that into ExceptionError.
                    Dim Row As DataRow = _Permisos.Tables(Usuarios.TableName).Rows(0)
                    ' nombre, login, password and clv_grupousuario are assigned straight from the
                    ' row with no DBNull helper. A DBNull in any of them throws a cast error, and
                    ' the login ends as ExceptionError.
                    _nombre = Row("nombre")
                    _login = Row("login")
                    _password = Row("password")
                    ' password keeps the stored form from the row, while password_clear keeps the
                    ' text the caller passed in. Apart from ChangePassword, this is the only place
                    ' the clear text is set.
                    _password_clear = password
                    _clv_grupousuario = Row("clv_grupousuario")
                    ' From here on every column goes through a SqlValidators helper instead of a
                    ' direct assignment. A DBNull in these columns is replaced by the helper's
                    ' value rather than aborting the login.
                    _grupousuario = Common.Utilities.SqlValidators.doZeroStringIfDBNull(Row("grupousuario"))
                    _foto = Common.Utilities.SqlValidators.DoNothingIfDbNull(Row("foto"))
                    _cambia_password = Common.Utilities.SqlValidators.doFalseIfDBNull(Row("cambia_password"))
                    _requiere_cambiarpassword = Common.Utilities.SqlValidators.doFalseIfDBNull(Row("requiere_cambiarpassword"))
                    _habilitado = Common.Utilities.SqlValidators.doFalseIfDBNull(Row("habilitado"))
                    _agente = Common.Utilities.SqlValidators.doZeroStringIfDBNull(Row("Agente"))
                    _modifica_descuentolinea = Common.Utilities.SqlValidators.doFalseIfDBNull(Row("modifica_descuentolinea"))
                    _monto_descuentolinea = Common.Utilities.SqlValidators.doZeroIfDBNull(Row("monto_descuentolinea"))
                    _imprime_facturas = Common.Utilities.SqlValidators.doFalseIfDBNull(Row("imprime_facturas"))
                    _genera_pedidos = Common.Utilities.SqlValidators.doFalseIfDBNull(Row("genera_pedidos"))
                    _aplica_devoluciones = Common.Utilities.SqlValidators.doFalseIfDBNull(Row("aplica_devoluciones"))
                    _aplica_notas = Common.Utilities.SqlValidators.doFalseIfDBNull(Row("aplica_notas"))
                    _aplica_facturas = Common.Utilities.SqlValidators.doFalseIfDBNull(Row("aplica_facturas"))
                    _aplica_pedidos = Common.Utilities.SqlValidators.doFalseIfDBNull(Row("aplica_pedidos"))
                    _aplica_cotizaciones = Common.Utilities.SqlValidators.doFalseIfDBNull(Row("aplica_cotizaciones"))
                    _autoriza_fletes = Common.Utilities.SqlValidators.doFalseIfDBNull(Row("autoriza_fletes"))
                    _selector_precios = Common.Utilities.SqlValidators.doFalseIfDBNull(Row("selector_precios"))

                    ' The user's effective permissions and reports go into the same DataSet, as
                    ' PermisosGetDataset and ReportesGetDataset do for RUsuario.
                    PermisosXUsuario.GetDataSetLogin(_Permisos, _clv_usuario, _clv_grupousuario)
                    ' Both calls must follow GetRecord, because they add their tables to the
                    ' DataSet it created. They must also come before the loop below, which reads
                    ' the PermisosXUsuario table they put there.
                    ReportesXUsuario.GetDataSetLogin(_Permisos, _clv_usuario, _clv_grupousuario)

                    ' Row is reused as the loop variable. Only rows whose parent is 1 can set a
                    ' folder flag; a DBNull parent counts as 0, and flags are only ever set to
                    ' True. For example, a row with parent 1 and assembly_name
                    ' Garnevik.PuntoVenta.Win.InventoryFolder sets CanInventoryFolder, while the
                    ' same name with parent 0 sets nothing.
                    For Each Row In _Permisos.Tables(PermisosXUsuario.TableName).Rows
                        If Common.Utilities.SqlValidators.doZeroIfDBNull(Row("parent")) = 1 Then
                            ' Only the four exact assembly names below are recognised. Any other
                            ' name leaves every flag unchanged.
                            Select Case Row("assembly_name")
                                Case "Garnevik.PuntoVenta.Win.LogisticsFolder"
                                    _CanLogisticsFolder = True
                                Case "Garnevik.PuntoVenta.Win.InventoryFolder"
                                    _CanInventoryFolder = True
                                Case "Garnevik.PuntoVenta.Win.CatalogsFolder"
                                    _CanCatalogsFolder = True
                                Case "Garnevik.PuntoVenta.Win.ConfigurationFolder"
                                    _CanConfigurationFolder = True
                            End Select
                        End If
                    Next
                End If
            Catch ex As Exception
                ' The exception itself is neither kept nor rethrown, so LoginResult is the only
                ' trace of it.
                _LoginResult = Common.Utilities.ValidateUserResult.ExceptionError
            End Try
        End Sub

        ''' <summary>
        ''' No login: only the IDataClass members are of use.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Each auto property below is read-only from outside and backed by an underscore field
        ''' that only the login constructor writes, except password_clear, which ChangePassword also
        ''' updates. After the parameterless constructor they all keep their type defaults.
        ''' </summary>
        Public ReadOnly Property clv_usuario As Long Implements ISecurity.clv_usuario
        Public ReadOnly Property LoginResult As Common.Utilities.ValidateUserResult Implements ISecurity.LoginResult
        Public ReadOnly Property nombre As String Implements ISecurity.nombre
        Public ReadOnly Property login As String Implements ISecurity.login
        Public ReadOnly Property password As String Implements ISecurity.password
        Public ReadOnly Property password_clear As String Implements ISecurity.password_clear
        Public ReadOnly Property clv_grupousuario As Long Implements ISecurity.clv_grupousuario
        Public ReadOnly Property grupousuario As String Implements ISecurity.grupousuario
        Public ReadOnly Property foto As Byte() Implements ISecurity.foto
        Public ReadOnly Property cambia_password As Boolean Implements ISecurity.cambia_password
        Public ReadOnly Property requiere_cambiarpassword As Boolean Implements ISecurity.requiere_cambiarpassword
        Public ReadOnly Property habilitado As Boolean Implements ISecurity.habilitado
        Public ReadOnly Property agente As String Implements ISecurity.agente
        Public ReadOnly Property modifica_descuentolinea As Boolean Implements ISecurity.modifica_descuentolinea
        Public ReadOnly Property monto_descuentolinea As Double Implements ISecurity.monto_descuentolinea
        Public ReadOnly Property imprime_facturas As Boolean Implements ISecurity.imprime_facturas
        Public ReadOnly Property genera_pedidos As Boolean Implements ISecurity.genera_pedidos
        Public ReadOnly Property aplica_devoluciones As Boolean Implements ISecurity.aplica_devoluciones
        Public ReadOnly Property aplica_notas As Boolean Implements ISecurity.aplica_notas
        Public ReadOnly Property aplica_facturas As Boolean Implements ISecurity.aplica_facturas
        Public ReadOnly Property aplica_pedidos As Boolean Implements ISecurity.aplica_pedidos
        Public ReadOnly Property aplica_cotizaciones As Boolean Implements ISecurity.aplica_cotizaciones
        Public ReadOnly Property autoriza_fletes As Boolean Implements ISecurity.autoriza_fletes
        Public ReadOnly Property selector_precios As Boolean Implements ISecurity.selector_precios
        ''' <summary>
        ''' Holds the Usuarios table plus the PermisosXUsuario and ReportesXUsuario tables added at
        ''' login. It stays Nothing unless the login reached GetRecord, and CanModuleByAssembly
        ''' reads it, so that method needs a successful login first.
        ''' </summary>
        Public ReadOnly Property Permisos As DataSet Implements ISecurity.Permisos
        ''' <summary>
        ''' The four folder flags are derived in the constructor loop from parent rows of
        ''' PermisosXUsuario; they are not columns of the user row.
        ''' </summary>
        Public ReadOnly Property CanLogisticsFolder As Boolean Implements ISecurity.CanLogisticsFolder
        Public ReadOnly Property CanInventoryFolder As Boolean Implements ISecurity.CanInventoryFolder
        Public ReadOnly Property CanCatalogsFolder As Boolean Implements ISecurity.CanCatalogsFolder
        Public ReadOnly Property CanConfigurationFolder As Boolean Implements ISecurity.CanConfigurationFolder

        ''' <summary>
        ''' Text is "Local - " followed by the server and database of the default connection.
        ''' </summary>
        Public ReadOnly Property ConnectedTo As String Implements ISecurity.ConnectedTo
            Get
                ' A new connection is made on every read only to get its names. It is not opened
                ' here, and Using disposes it once the text is built.
                Using cn As System.Data.Common.DbConnection = Microsoft.Practices.EnterpriseLibrary.Data.DatabaseFactory.CreateDatabase().CreateConnection()
                    ' For example, a default connection whose DataSource is SRV1 and whose
                    ' Database is POS gives Local - SRV1/POS.
                    Return "Local - " & cn.DataSource & "/" & cn.Database
                End Using
            End Get
        End Property

        Public Function GetDataSet(ByVal FilterCriteria As String) As DataSet Implements IDataClass.GetDataSet
            ' FilterCriteria goes to the Usuarios layer unchanged and the table is named Usuarios.
            ' Unlike GetRecord, no permission or report tables are added.
            Return Usuarios.GetTableDataSet(FilterCriteria, "Usuarios", True)
        End Function

        ''' <summary>
        ''' The user row with its permissions and reports, in one DataSet.
        ''' </summary>
        Public Function GetRecord(ByVal PrimaryKey As String) As DataSet Implements IDataClass.GetRecord
            ' The user DataSet is built first because the two calls after it add their tables into
            ' this same ds.
            Dim ds As DataSet = Usuarios.GetRecord(PrimaryKey, "Usuarios", True)
            ' CLng converts the key for both child tables, so "12" gives 12. A key that is not
            ' numeric throws here, after the Usuarios read has already run.
            PermisosXUsuario.GetTableDataSet(ds, CLng(PrimaryKey), "PermisosXUsuario", False)
            ReportesXUsuario.GetTableDataSet(ds, CLng(PrimaryKey), "ReportesXUsuario", False)
            Return ds
        End Function

        Public Function SaveDataSet(ByRef ds As DataSet) As Integer Implements IDataClass.SaveDataSet
            ' Only the Usuarios layer's Save is called, with the Usuarios table name. ds is ByRef,
            ' so the callee can hand a different DataSet back to the caller.
            Return Usuarios.Save(ds, "Usuarios")
        End Function

        Public Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean Implements IDataClass.SaveRecord
            ' Both arguments are ByRef, so a key or DataSet set by the Usuarios layer reaches the
            ' caller.
            Return Usuarios.SaveRecord(PrimaryKey, ds)
        End Function

        ''' <summary>
        ''' Both passwords are compared and stored as hashes, as RUsuario sends them.
        ''' </summary>
        Public Function ChangePassword(ByVal old_password As String, ByVal new_password As String) As Common.Utilities.ChangePasswordResult Implements ISecurity.ChangePassword
            ' The old and new passwords are both hashed with EncryptPassword before the call. The
            ' user key is the one set at login, so an instance built without a login sends its
            ' default key of 0.
            Dim result As Common.Utilities.ChangePasswordResult = Usuarios.ChangePassword(_clv_usuario,
                                                       Usuarios.EncryptPassword(old_password),
                                                       Usuarios.EncryptPassword(new_password))
            ' Only a ChangeSucced result updates password_clear. password keeps the stored value
            ' read at login until the next login.
            If result = Common.Utilities.ChangePasswordResult.ChangeSucced Then _password_clear = new_password
            Return result
        End Function

        ''' <summary>
        ''' Same rule as RUsuario: exactly one PermisosXUsuario row for the assembly, and then the
        ''' column of the permission asked for (View only needs the row).
        ''' </summary>
        Public Function CanModuleByAssembly(ByVal Assembly As String, Optional ByVal Permission As Common.Utilities.ModulePermission = 0) As Boolean _
                                            Implements ISecurity.CanModuleByAssembly
            Dim valor_permiso As String = ""
            ' DataTable.Select looks for rows in the PermisosXUsuario table of Permisos whose
            ' assembly_name equals the argument.
            Dim rows() As DataRow = _Permisos.Tables(PermisosXUsuario.TableName).Select("assembly_name = '" & Assembly & "'")
            ' Zero rows and more than one row both deny. For example, two rows for the same
            ' assembly give False even when both allow the action.
            If rows.Length <> 1 Then Return False
            ' View needs only the matching row. Each other permission picks a column name, which
            ' is then read from that single row.
            Select Case Permission
                Case Common.Utilities.ModulePermission.View
                    Return True
                Case Common.Utilities.ModulePermission.Add
                    valor_permiso = "agregar"
                Case Common.Utilities.ModulePermission.Delete
                    valor_permiso = "eliminar"
                Case Common.Utilities.ModulePermission.Modify
                    valor_permiso = "modificar"
                Case Common.Utilities.ModulePermission.Print
                    valor_permiso = "imprimir"
            End Select
            ' The chosen column goes through doFalseIfDBNull, the same helper used for the flag
            ' columns at login.
            Return Common.Utilities.SqlValidators.doFalseIfDBNull(rows(0)(valor_permiso))
        End Function

        Public Function Autorizacion(ByVal clv_usuario As Long, ByVal id As Long, ByVal TipoOperacion As Common.Utilities.TipoOperacion, ByVal Sucursal As String, ByVal Motivo As String, ByRef Mensaje As String) As Boolean Implements ISecurity.Autorizacion
            ' All arguments go to the Usuarios layer unchanged. Mensaje is ByRef, so the layer's
            ' message reaches the caller.
            Return Usuarios.Autorizacion(clv_usuario, id, TipoOperacion, Sucursal, Motivo, Mensaje)
        End Function

    End Class

End Namespace
