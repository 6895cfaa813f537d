Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Configuration
Imports Garnevik.PuntoVenta.Library.Catalogs
Imports Ventas = Garnevik.PuntoVenta.Library.Logistics
Imports Inventario = Garnevik.PuntoVenta.Library.Inventory
Imports RH = Garnevik.PuntoVenta.Library.HumanResources

Namespace Library
    ''' <summary>Log-in, user data and reports through the 003 factories in local mode (LUsuario, LReportes).</summary>
    Public Class ConfigurationFactoryTests

        ' LoginDashboardView: the user, its folders, permissions and the report list of the dashboard.
        <Fact>
        Public Sub LogInReadsTheUsersPermissionsAndReports()
            ' The right password gives Success, user key 1, group Administradores and the clear
            ' password back.
            Dim usuario As ISecurity = UsuarioFactory.Create(Modo.Local, "admin", "admin", "")
            Assert.Equal(ValidateUserResult.Success, usuario.LoginResult)
            Assert.Equal(1L, usuario.clv_usuario)
            Assert.Equal("Administradores", usuario.grupousuario)
            Assert.Equal("admin", usuario.password_clear)
            Assert.True(usuario.CanLogisticsFolder AndAlso usuario.CanInventoryFolder AndAlso usuario.CanCatalogsFolder AndAlso usuario.CanConfigurationFolder)
            ' A known module passes with and without the AddNew permission, while an unknown
            ' assembly name fails.
            Assert.True(usuario.CanModuleByAssembly("Garnevik.PuntoVenta.Win.UsuariosFolder"))
            Assert.True(usuario.CanModuleByAssembly("Garnevik.PuntoVenta.Win.UsuariosFolder", ModulePermission.AddNew))
            Assert.False(usuario.CanModuleByAssembly("Garnevik.PuntoVenta.Win.NoSuchFolder"))
            Dim permisos As DataTable = usuario.Permisos.Tables("PermisosXUsuario")
            ' Permission rows are read from the user's DataSet: four under parent 1, one
            ' UsuariosFolder row under ConfigurationFolder and one report for LogisticsFolder.
            Assert.Equal(4, permisos.Select("[parent] = 1").Length)
            Assert.Single(permisos.Select("assembly_parent = 'Garnevik.PuntoVenta.Win.ConfigurationFolder' AND assembly_name = 'Garnevik.PuntoVenta.Win.UsuariosFolder'"))
            Assert.Single(usuario.Permisos.Tables("ReportesXUsuario").Select("assembly_name = 'Garnevik.PuntoVenta.Win.LogisticsFolder'"))
            Assert.StartsWith("Local - ", usuario.ConnectedTo)
            ' frmAuthorize: the logged user authorises an operation.
            Dim mensaje As String = ""
            ' The user authorises with its own key for branch 1; mensaje becomes the assertion's
            ' text if the check fails.
            Assert.True(usuario.Autorizacion(usuario.clv_usuario, 1, TipoOperacion.Otro, "1", "prueba", mensaje), mensaje)
        End Sub

        ' frmAuthorize and LoginDashboardView tell a wrong password from an unknown login.
        <Fact>
        Public Sub WrongPasswordOrUnknownLoginIsRefused()
            ' A wrong password gives InvalidPassword, key -1 and no folders, while an unknown
            ' login gives InvalidLogin, so the two cases are told apart.
            Dim usuario As ISecurity = UsuarioFactory.Create(Modo.Local, "admin", "otra", "")
            Assert.Equal(ValidateUserResult.InvalidPassword, usuario.LoginResult)
            Assert.Equal(-1L, usuario.clv_usuario)
            Assert.False(usuario.CanLogisticsFolder)
            Assert.Equal(ValidateUserResult.InvalidLogin, UsuarioFactory.Create(Modo.Local, "nadie", "admin", "").LoginResult)
        End Sub

        ' frmReportWizard: a report of the user's list, its parameters, then its data.
        <Fact>
        Public Sub ReportInfoAndSourceOfAReportOfTheUser()
            Dim usuario As ISecurity = UsuarioFactory.Create(Modo.Local, "admin", "admin", "")
            ' The key of the first report in the user's list selects the report.
            Dim clave As Long = usuario.Permisos.Tables("ReportesXUsuario").Rows(0)("clv_reporte")
            Dim reporte As IReporte = ReporteFactory.Create(Modo.Local, clave, "")
            Dim info As DataSet = reporte.GetReportInfo()
            Dim fila As DataRow = info.Tables("Reportes").Rows(0)
            ' Assert.Single returns the only parameter row and fails if there are none or several.
            Dim parametro As DataRow = Assert.Single(info.Tables("ReporteParametros").Rows.Cast(Of DataRow)())
            ' tipo_control must hold a type name that Type.GetType can resolve; otherwise it
            ' returns Nothing.
            Assert.NotNull(Type.GetType(parametro("tipo_control")))
            ' The request names the report's stored procedure and table, plus one parameter whose
            ' DbType is parsed from its name, with "admin" as the value.
            Dim datos As New ReportInfo With {.sp_name = fila("stored_procedure"), .tablename = fila("nombre_tabla"),
                .params = New List(Of MyDbParameter) From {New MyDbParameter With {.param_name = parametro("nombre_parametro_sql"),
                .type = [Enum].Parse(GetType(DbType), parametro("tipo_parametro_sql")), .value = "admin"}}}
            Dim mensaje As String = ""
            ' The request is sent as JSON. On success, mensaje stays empty and the named table's
            ' first row has login admin.
            Dim fuente As DataSet = reporte.GetReportSource(Common.Serialization.Newtonsoft.SerializeJSON(Of ReportInfo)(datos), mensaje)
            Assert.Equal("", mensaje)
            Assert.Equal("admin", fuente.Tables(datos.tablename).Rows(0)("login"))
            ' An unknown procedure gives Nothing and a message instead of an exception.
            Assert.Null(reporte.GetReportSource("{""sp_name"":""NoSuchProcedure"",""tablename"":""t"",""params"":[]}", mensaje))
            Assert.NotEqual("", mensaje)
        End Sub

        ' Remote mode (the stored setting "Remoto") needs the web service address.
        <Fact>
        Public Sub RemoteModeWithoutAnAddressIsRefused()
            ' Assert.Throws requires exactly Exception, not a derived type. The user factory gets
            ' a single space as the address; the others get an empty one.
            Assert.Throws(Of Exception)(Function() UsuarioFactory.Create(Modo.Remoto, "admin", "admin", " "))
            Assert.Throws(Of Exception)(Function() CatalogosFactory.Create(Modo.Remoto, 1, ""))
            Assert.Throws(Of Exception)(Function() Ventas.VentaFactory.Create(Modo.Remoto, 1, 1, ""))
            Assert.Throws(Of Exception)(Function() Inventario.ArticuloFactory.Create(Modo.Remoto, "ALM01", "1", "Usuario", 1, ""))
            Assert.Throws(Of Exception)(Function() RH.IncidenciasFactory.Create(Modo.Remoto, ""))
        End Sub
    End Class
End Namespace
