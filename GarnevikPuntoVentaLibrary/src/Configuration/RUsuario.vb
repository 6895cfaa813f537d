' Holds the security profile of one user, read from a remote service through the proxy.pos client,
' and passes user-table reads and saves, password changes and authorizations to that same client.
' The login constructor validates the credentials. Only on success does it fetch one DataSet with
' the user row, copy its columns into private fields, pass that DataSet to the permission and
' report calls, and derive four folder flags from it. The read-only properties return this
' snapshot without calling the service again. CanModuleByAssembly and DoSecurity both read the
' PermisosXUsuario table of the shared _Permisos DataSet, so they depend on a successful login.
Imports Garnevik.PuntoVenta.Library.Common.Configuration

Namespace Configuration

    Public Class RUsuario
        Implements IDataClass
        Implements ISecurity

        ''' <summary>
        ''' Service client created by either constructor; every data, password and authorization
        ''' call goes through it, and ConnectedTo reports its Url.
        ''' </summary>
        Private ws As proxy.pos

        Private _clv_usuario As Long
        ''' <summary>
        ''' Outcome of the login constructor; it stays at its default when the url-only constructor
        ''' is used.
        ''' </summary>
        Private _LoginResult As Common.Utilities.ValidateUserResult
        Private _nombre As String
        Private _login As String
        Private _password As String
        ''' <summary>
        ''' Plain-text password as typed at login, or as set by the last successful ChangePassword,
        ''' while _password holds the value read from the user row.
        ''' </summary>
        Private _password_clean As String
        Private _clv_grupousuario As Long
        Private _grupousuario As String
        Private _foto As Byte()
        Private _cambia_password As Boolean
        Private _requiere_cambiarpassword As Boolean
        Private _habilitado As Boolean
        Private _agente As String

        Private _modifica_descuentolinea As Boolean
        Private _monto_descuentolinea As Double
        Private _imprime_facturas As Boolean
        Private _genera_pedidos As Boolean
        Private _aplica_devoluciones As Boolean
        Private _aplica_notas As Boolean
        Private _aplica_facturas As Boolean
        Private _aplica_pedidos As Boolean
        Private _aplica_cotizaciones As Boolean
        Private _autoriza_fletes As Boolean
        Private _selector_precios As Boolean

        ''' <summary>
        ''' One DataSet holding the user row and whatever the permission and report calls put into
        ''' it; it stays Nothing unless login succeeded.
        ''' </summary>
        Private _Permisos As DataSet

#Region "Security Methods"
        ''' <summary>
        ''' The folder flags start False and DoSecurity only ever sets them to True.
        ''' </summary>
        Private _CanLogisticsFolder As Boolean
        Private _CanInvetoryFolder As Boolean
        Private _CanCatalogsFolder As Boolean
        Private _CanConfigurationFolder As Boolean

#End Region

#Region "Public Properties"
        ''' <summary>
        ''' Never throws: any failure from the service or from reading the row lands in the Catch,
        ''' which sets LoginResult to WebError. Callers must check LoginResult before relying on any
        ''' other member.
        ''' </summary>
        Sub New(ByVal url As String, ByVal login As String, ByVal password As String)
            Try

                ws = New proxy.pos() With {.Url = url}
                ' _clv_usuario is handed to ValidateLogin before it is used as the key for the
                ' security query below.
                _LoginResult = ws.ValidateLogin(login, password, _clv_usuario)

                ' Only the success case loads data. For any other result every field keeps its
                ' default, _Permisos stays Nothing and the folder flags stay False.
                Select Case _LoginResult
                    Case Common.Utilities.ValidateUserResult.Succed

                        _Permisos = New DataSet()

                        ' The DataSet returned by UsuariosGetSecurity replaces the empty one
                        ' created just above.
                        _Permisos = ws.UsuariosGetSecurity(_clv_usuario)

                        Dim Row As DataRow
                        ' Only the first row of the Usuarios table is read; an empty table makes
                        ' Rows(0) throw, and the Catch reports that as WebError.
                        Row = _Permisos.Tables(Usuarios.TableName).Rows(0)
                        ' clv_usuario, nombre, login, password and clv_grupousuario are assigned
                        ' without a DBNull check, so a null in any of them also ends as WebError.
                        ' The remaining columns go through SqlValidators helpers that substitute
                        ' False, zero or a zero string for DBNull.
                        _clv_usuario = Row("clv_usuario")
                        _nombre = Row("nombre")
                        _login = Row("login")
                        _password = Row("password")
                        ' The clear copy comes from the constructor argument, not from the row.
                        _password_clean = password
                        _clv_grupousuario = Row("clv_grupousuario")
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

                        ' Both calls receive the shared DataSet together with the user and group
                        ' keys. DoSecurity must run after them because it reads the
                        ' PermisosXUsuario table from that DataSet.
                        ws.PermisosGetDataset(_Permisos, _clv_usuario, _clv_grupousuario)
                        ws.ReportesGetDataset(_Permisos, _clv_usuario, _clv_grupousuario)

                        DoSecurity()
                        Row = Nothing

                End Select
            Catch ex As Exception
                _LoginResult = Common.Utilities.ValidateUserResult.WebError
            End Try
        End Sub

        ''' <summary>
        ''' Creates only the client: no login runs, so the user fields, permissions and folder flags
        ''' stay at their defaults. The Catch rethrows, so construction errors reach the caller
        ''' unchanged.
        ''' </summary>
        Public Sub New(ByVal url As String)
            Try
                ws = New proxy.pos With {.Url = url}
            Catch ex As Exception
                Throw
            End Try
        End Sub

        Public ReadOnly Property clv_usuario As Long Implements ISecurity.clv_usuario
            Get
                Return _clv_usuario
            End Get
        End Property

        Public ReadOnly Property LoginResult As Common.Utilities.ValidateUserResult Implements ISecurity.LoginResult
            Get
                Return _LoginResult
            End Get
        End Property

        Public ReadOnly Property nombre As String Implements ISecurity.nombre
            Get
                Return _nombre
            End Get
        End Property

        Public ReadOnly Property login As String Implements ISecurity.login
            Get
                Return _login
            End Get
        End Property

        Public ReadOnly Property password As String Implements ISecurity.password
            Get
                Return _password
            End Get
        End Property

        Public ReadOnly Property password_clear As String Implements ISecurity.password_clear
            Get
                Return _password_clean
            End Get
        End Property


        Public ReadOnly Property clv_grupousuario As Long Implements ISecurity.clv_grupousuario
            Get
                Return _clv_grupousuario
            End Get
        End Property

        Public ReadOnly Property grupousuario As String Implements ISecurity.grupousuario
            Get
                Return _grupousuario
            End Get
        End Property


        Public ReadOnly Property foto As Byte() Implements ISecurity.foto
            Get
                Return _foto
            End Get
        End Property

        Public ReadOnly Property cambia_password As Boolean Implements ISecurity.cambia_password
            Get
                Return _cambia_password
            End Get
        End Property

        Public ReadOnly Property requiere_cambiarpassword As Boolean Implements ISecurity.requiere_cambiarpassword
            Get
                Return _requiere_cambiarpassword
            End Get
        End Property

        Public ReadOnly Property habilitado As Boolean Implements ISecurity.habilitado
            Get
                Return _habilitado
            End Get
        End Property

        Public ReadOnly Property agente As String Implements ISecurity.agente
            Get
                Return _agente
            End Get
        End Property

        Public ReadOnly Property modifica_descuentolinea As Boolean Implements ISecurity.modifica_descuentolinea
            Get
                Return _modifica_descuentolinea
            End Get
        End Property

        Public ReadOnly Property monto_descuentolinea As Double Implements ISecurity.monto_descuentolinea
            Get
                Return _monto_descuentolinea
            End Get
        End Property

        Public ReadOnly Property genera_pedidos As Boolean Implements ISecurity.genera_pedidos
            Get
                Return _genera_pedidos
            End Get
        End Property

        Public ReadOnly Property imprime_facturas As Boolean Implements ISecurity.imprime_facturas
            Get
                Return _imprime_facturas
            End Get
        End Property

        Public ReadOnly Property aplica_cotizaciones As Boolean Implements ISecurity.aplica_cotizaciones
            Get
                Return _aplica_cotizaciones
            End Get
        End Property

        Public ReadOnly Property aplica_devoluciones As Boolean Implements ISecurity.aplica_devoluciones
            Get
                Return _aplica_devoluciones
            End Get
        End Property

        Public ReadOnly Property aplica_facturas As Boolean Implements ISecurity.aplica_facturas
            Get
                Return _aplica_facturas
            End Get
        End Property

        Public ReadOnly Property aplica_notas As Boolean Implements ISecurity.aplica_notas
            Get
                Return _aplica_notas
            End Get
        End Property

        Public ReadOnly Property aplica_pedidos As Boolean Implements ISecurity.aplica_pedidos
            Get
                Return _aplica_pedidos
            End Get
        End Property

        Public ReadOnly Property autoriza_fletes As Boolean Implements ISecurity.autoriza_fletes
            Get
                Return _autoriza_fletes
            End Get
        End Property

        Public ReadOnly Property selector_precios As Boolean Implements ISecurity.selector_precios
            Get
                Return _selector_precios
            End Get
        End Property

        Public ReadOnly Property Permisos As DataSet Implements ISecurity.Permisos
            Get
                Return _Permisos
            End Get
        End Property


#Region "Security Methods"

        Public ReadOnly Property CanCatalogsFolder As Boolean Implements ISecurity.CanCatalogsFolder
            Get
                Return _CanCatalogsFolder
            End Get
        End Property

        Public ReadOnly Property CanConfigurationFolder As Boolean Implements ISecurity.CanConfigurationFolder
            Get
                Return _CanConfigurationFolder
            End Get
        End Property

        Public ReadOnly Property CanInventoryFolder As Boolean Implements ISecurity.CanInventoryFolder
            Get
                Return _CanInvetoryFolder
            End Get
        End Property

        Public ReadOnly Property CanLogisticsFolder As Boolean Implements ISecurity.CanLogisticsFolder
            Get
                Return _CanLogisticsFolder
            End Get
        End Property

#End Region

#End Region

        ''' <summary>
        ''' The four IDataClass methods forward the filter, key or DataSet unchanged to the matching
        ''' Usuarios calls of the service and return the service's results as they are.
        ''' </summary>
        Public Function GetDataSet(ByVal FilterCriteria As String) As DataSet Implements IDataClass.GetDataSet
            Return ws.UsuariosGetDataSet(FilterCriteria)
        End Function

        Public Function GetRecord(ByVal PrimaryKey As String) As DataSet Implements IDataClass.GetRecord
            Return ws.UsuariosGetRecord(PrimaryKey)
        End Function

        Public Function SaveDataSet(ByRef ds As DataSet) As Integer Implements IDataClass.SaveDataSet
            Return ws.UsuariosSaveDataSet(ds)
        End Function

        Public Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean Implements IDataClass.SaveRecord
            Return ws.UsuariosSaveRecord(PrimaryKey, ds)
        End Function


        ''' <summary>
        ''' Both passwords pass through Usuarios.EncryptPassword before they reach the service.
        ''' _clv_usuario selects the account, so the call depends on a successful login.
        ''' </summary>
        Public Function ChangePassword(ByVal old_password As String, ByVal new_password As String) As Common.Utilities.ChangePasswordResult Implements ISecurity.ChangePassword

            Dim response As proxy.ChangePasswordResult = ws.ChangePassword(_clv_usuario,
                                                       Usuarios.EncryptPassword(old_password),
                                                       Usuarios.EncryptPassword(new_password))

            ' The service enum is mapped onto the Common enum: ChangeSucced and WrongPassword map
            ' to their namesakes, and every other response becomes WebError.
            Select Case response
                Case proxy.ChangePasswordResult.ChangeSucced
                    ' Only the clear copy is updated; _password keeps the value read at login.
                    _password_clean = new_password
                    Return Common.Utilities.ChangePasswordResult.ChangeSucced
                Case proxy.ChangePasswordResult.WrongPassword
                    Return Common.Utilities.ChangePasswordResult.WrongPassword
                Case Else
                    Return Common.Utilities.ChangePasswordResult.WebError
            End Select
        End Function


        ''' <summary>
        ''' Returns True only when exactly one PermisosXUsuario row has the given assembly_name; no
        ''' match or duplicate rows give False. With the default Permission None, the match alone
        ''' grants access. Otherwise the permission selects the column agregar, eliminar, modificar
        ''' or imprimir, and that column's value decides, with DBNull counting as False. For
        ''' example, Print on a single matching row whose imprimir is True returns True, while the
        ''' same row with imprimir DBNull returns False.
        ''' </summary>
        Public Function CanModuleByAssembly(ByVal Assembly As String, Optional ByVal Permission As Common.Utilities.ModulePermission =
                                            Common.Utilities.ModulePermission.None) As Boolean _
                                            Implements ISecurity.CanModuleByAssembly

            Dim valor_permiso As String = ""
            Dim rows() As DataRow
            rows = _Permisos.Tables(PermisosXUsuario.TableName).Select("assembly_name = '" & Assembly & "'")
            If (rows.Length = 1) Then
                Select Case Permission

                    Case Common.Utilities.ModulePermission.None
                        Return True
                    Case Common.Utilities.ModulePermission.Add
                        valor_permiso = "agregar"
                    Case Common.Utilities.ModulePermission.Delete
                        valor_permiso = "eliminar"
                    Case Common.Utilities.ModulePermission.Update
                        valor_permiso = "modificar"
                    Case Common.Utilities.ModulePermission.Print
                        valor_permiso = "imprimir"
                End Select
                Return Common.Utilities.SqlValidators.doFalseIfDBNull(rows(0)(valor_permiso))
            Else
                Return False
            End If

        End Function

        ''' <summary>
        ''' Forwards all six arguments, including the ByRef Mensaje, to the service and returns its
        ''' Boolean answer unchanged.
        ''' </summary>
        Public Function Autorizacion(ByVal clv_usuario As Long, ByVal id As Long, ByVal TipoAutorizacion As Common.Utilities.TipoOperacion, ByVal Sucursal As String, ByVal Motivo As String, ByRef Mensaje As String) As Boolean Implements ISecurity.Autorizacion
            Return ws.UsuariosAutorizacion(clv_usuario, id, TipoAutorizacion, Sucursal, Motivo, Mensaje)
        End Function


#Region "Security Implementation"

        ''' <summary>
        ''' A permission row counts only when its parent column equals 1, with DBNull read as 0.
        ''' Among those rows, a name matching one of the four folder assemblies switches the
        ''' corresponding flag on, and any other name is ignored. Flags are never cleared, so one
        ''' qualifying row is enough and duplicates change nothing.
        ''' </summary>
        Private Sub DoSecurity()
            Dim Row As DataRow

            For Each Row In _Permisos.Tables(PermisosXUsuario.TableName).Rows
                If Common.Utilities.SqlValidators.doZeroIfDBNull(Row("parent")) = 1 Then
                    Select Case Row("assembly_name")
                        Case "Garnevik.PuntoVenta.Win.LogisticsFolder"
                            _CanLogisticsFolder = True
                        Case "Garnevik.PuntoVenta.Win.InventoryFolder"
                            _CanInvetoryFolder = True
                        Case "Garnevik.PuntoVenta.Win.CatalogsFolder"
                            _CanCatalogsFolder = True
                        Case "Garnevik.PuntoVenta.Win.ConfigurationFolder"
                            _CanConfigurationFolder = True
                    End Select
                End If
            Next
        End Sub

        ''' <summary>
        ''' Built from the fixed prefix "Remoto - " followed by the client's current Url.
        ''' </summary>
        Public ReadOnly Property ConnectedTo As String Implements ISecurity.ConnectedTo
            Get
                Return "Remoto - " & ws.Url.ToString
            End Get
        End Property


#End Region

    End Class

End Namespace
