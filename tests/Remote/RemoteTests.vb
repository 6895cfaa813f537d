Imports System.Web.Services.Protocols
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Catalogs
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Configuration
Imports Garnevik.PuntoVenta.Library.HumanResources
Imports Garnevik.PuntoVenta.Library.Inventory
Imports Garnevik.PuntoVenta.Library.Logistics
Imports Modo = Garnevik.PuntoVenta.Tests.Library.Modo

Namespace Remote
    ''' <summary>The server is another client of the test database: the remote tests run on their own, after the others.</summary>
    <CollectionDefinition("Remote", DisableParallelization:=True)>
    Public Class RemoteCollection
    End Class

    ''' <summary>The R* adapters, created by the factories in remote mode with the address of the SOAP server
    ''' stand-in (stubs/PosServer) that scripts/test.sh starts, as the program passes My.Settings.WebServiceURL.</summary>
    <Collection("Remote")>
    Public Class RemoteTests
        ' Read from the test host's .config as a file: Mono's AppSettings may come back empty once screens have run.
        Private Shared ReadOnly Url As String = Win.Ui.ServerUrl()

        ' LoginDashboardView: the key comes back ByRef, the permissions and reports are added to the same DataSet.
        <Fact>
        Public Sub LogInThroughTheServiceWithRightAndWrongPassword()
            ' Remote mode with the server's address: the login runs on the service, and the user's
            ' key, group and permissions come back on the object.
            Dim usuario As ISecurity = UsuarioFactory.Create(Modo.Remoto, "admin", "admin", Url)
            Assert.Equal(ValidateUserResult.Success, usuario.LoginResult)
            Assert.Equal(1L, usuario.clv_usuario)
            Assert.Equal("Administradores", usuario.grupousuario)
            ' Folder permissions and module permissions by assembly name are both answered from
            ' the returned permission data.
            Assert.True(usuario.CanLogisticsFolder AndAlso usuario.CanConfigurationFolder)
            Assert.True(usuario.CanModuleByAssembly("Garnevik.PuntoVenta.Win.UsuariosFolder", ModulePermission.AddNew))
            ' Assert.Single requires exactly one report row for the logistics folder's assembly.
            Assert.Single(usuario.Permisos.Tables("ReportesXUsuario").Select("assembly_name = 'Garnevik.PuntoVenta.Win.LogisticsFolder'"))
            ' ConnectedTo reads as the mode name, a dash and the server address.
            Assert.Equal("Remoto - " & Url, usuario.ConnectedTo)
            Dim mensaje As String = ""
            ' mensaje is shown as the failure text if authorisation is refused.
            Assert.True(usuario.Autorizacion(1, 1, TipoOperacion.Otro, "1", "prueba", mensaje), mensaje)
            ' A wrong password and an unknown login give different results, so the screen can mark
            ' the right field.
            Assert.Equal(ValidateUserResult.InvalidPassword, UsuarioFactory.Create(Modo.Remoto, "admin", "otra", Url).LoginResult)
            Assert.Equal(ValidateUserResult.InvalidLogin, UsuarioFactory.Create(Modo.Remoto, "nadie", "admin", Url).LoginResult)
        End Sub

        ' frmMain.LoadCatalogs: one DataSet whose tables keep their names and keys (three share "pkEstatus").
        <Fact>
        Public Sub CatalogsLoadWithTheirKeys()
            ' Catalogs for branch 1 load in one call; IsLoaded confirms the DataSet came back.
            Dim catalogos As ICatalogos = CatalogosFactory.Create(Modo.Remoto, 1, Url)
            Assert.True(catalogos.IsLoaded)
            ' GetItem returns the catalog row for a key; PermiteCambio is read from it as a
            ' boolean.
            Assert.True(CBool(catalogos.GetItem(CatalogoEnum.FormaPago, "Efectivo")("PermiteCambio")))
            Assert.True(catalogos.ItemExists(CatalogoEnum.EstatusCliente, "ALTA") AndAlso catalogos.ItemExists(CatalogoEnum.Estatus, "CONCLUIDO"))
            ' GetTipo returns an integer, hence the CInt on the enum value.
            Assert.Equal(CInt(StoreType.Tienda), SucursalesFactory.Create(Modo.Remoto, Url).GetTipo(1))
        End Sub

        ' ClientesDataControl: a new customer ("-1") gets its key back ByRef; a second one with its RFC is refused
        ' with the message that names it.
        <Fact>
        Public Sub CustomerIsReadAndSaved()
            Dim clientes As IDataClass = ClienteFactory.Create(Modo.Remoto, 1, Url)
            Assert.Equal("Publico en general", clientes.GetRecord("2087").Tables("Clientes").Rows(0)("Nombre"))
            Dim ds As DataSet = clientes.GetRecord("-1")
            ' R plus 12 upper-case hex characters, a new RFC on each run so the save is never
            ' refused as a duplicate.
            Dim rfc As String = "R" & Guid.NewGuid().ToString("N").Substring(0, 12).ToUpper()
            Dim cliente As DataRow = ds.Tables("Clientes").NewRow()
            ' The new row holds NEW as Cliente; the key used afterwards is the one SaveRecord
            ' returns in clave.
            cliente("Cliente") = "NEW"
            cliente("Nombre") = "Cliente remoto"
            cliente("RFC") = rfc
            ds.Tables("Clientes").Rows.Add(cliente)
            Dim clave As String = "-1"
            Assert.True(clientes.SaveRecord(clave, ds))
            Assert.Equal(rfc, clientes.GetRecord(clave).Tables("Clientes").Rows(0)("RFC"))
            Dim mensaje As String = ""
            ' "-1" stands for the record being edited, so the saved customer counts as another
            ' with the same RFC: Exists returns False and puts its key in the message.
            Assert.False(CType(clientes, ISearchable).Exists(rfc, "-1", mensaje, 1))
            Assert.Contains(clave, mensaje)
        End Sub

        ' VentasDataControl and CobroDataControl: a ticket priced through the service is saved, paid (a short
        ' payment is refused with its message) and posted once.
        <Fact>
        Public Sub SaleIsSavedPaidAndPosted()
            ' Sales for branch 1 on price list 3 through the service; the article is read through
            ' the service too, from ALM02.
            Dim ventas As IDataClass = VentaFactory.Create(Modo.Remoto, 1, ListaPrecios.Precio3, Url)
            Dim articulo As DataRow = ArticuloFactory.Create(Modo.Remoto, "ALM02", ListaPrecios.Precio3, "Usuario", 1, Url).GetRecord("TAL-001").Tables("Articulos").Rows(0)
            Dim ds As DataSet = ventas.GetRecord("-1")
            Dim linea As DataRow = ds.Tables("DetalleVenta").NewRow()
            linea("ID") = -1
            linea("RenglonID") = 1
            linea("Renglon") = 2048
            linea("Cantidad") = 1
            ' The line copies article, price and tax from the article row so it matches the
            ' catalog.
            For Each columna As String In {"Articulo", "Precio", "Impuesto"}
                linea(columna) = articulo(columna)
            Next
            ds.Tables("DetalleVenta").Rows.Add(linea)
            Dim venta As DataRow = ds.Tables("Ventas").NewRow()
            venta("ID") = -1
            venta("Mov") = "Nota"
            venta("Cliente") = "2087"
            venta("Almacen") = "ALM02"
            venta("Sucursal") = 1
            venta("ListaPrecios") = ListaPrecios.Precio3
            venta("UsoCFDI") = "G01"
            ' Header totals from the single line: the price, and price times Impuesto / 100 as
            ' tax.
            venta("Importe") = articulo("Precio")
            venta("Impuestos") = CDbl(articulo("Precio")) * CDbl(articulo("Impuesto")) / 100
            ds.Tables("Ventas").Rows.Add(venta)
            Dim id As String = "-1"
            ' id returns the new key as a string; payment, validation and posting below all use
            ' it.
            Assert.True(ventas.SaveRecord(id, ds))

            Dim cobros As IDataClass = CobroFactory.Create(Modo.Remoto, Url)
            Dim cobro As DataSet = cobros.GetRecord(id)
            Dim mensaje As String = ""
            ' Two passes over the same payment row: 1 first, then the record's total, each saved
            ' before validating.
            For Each importe As Decimal In {1D, CDec(cobro.Tables("VentaCobro").Rows(0)("Total"))}
                cobro.Tables("VentaCobro").Rows(0)("FormaCobro1") = "Efectivo"
                cobro.Tables("VentaCobro").Rows(0)("Importe1") = importe
                cobro.Tables("VentaCobro").Rows(0)("Cajero") = "A001"
                Assert.True(cobros.SaveRecord(id, cobro))
                ' Validation should fail only for the 1.00 payment: importe > 1D is False on the
                ' first pass and True on the second.
                Assert.Equal(importe > 1D, CType(cobros, IValidation).Validate(id, mensaje))
                If importe = 1D Then Assert.StartsWith("El cobro (1.00) no cubre", mensaje)
            Next

            Dim imprimir, puntos As Boolean
            Assert.True(CType(ventas, IMovimiento).Validate(id, mensaje), mensaje)
            ' Through IMovimiento the results are Exito and Fail; posting the concluded sale again
            ' is refused with a message.
            Assert.Equal(ProcessResult.Exito, CType(ventas, IMovimiento).Process(id, mensaje, imprimir, puntos, ""))
            Assert.Equal("CONCLUIDO", ventas.GetRecord(id).Tables("Ventas").Rows(0)("Estatus"))
            Assert.Equal(ProcessResult.Fail, CType(ventas, IMovimiento).Process(id, mensaje, imprimir, puntos, ""))
            Assert.NotEqual("", mensaje)
        End Sub

        ' frmLealtad.SalidaDiversaKNCFR: a stock movement on the record -1, saved, posted, in the kardex.
        <Fact>
        Public Sub StockMovementIsPosted()
            Dim inventarios As IDataClass = InventarioFactory.Create(Modo.Remoto, 1, Url)
            ' Record -1 gives the empty header and line tables.
            Dim ds As DataSet = inventarios.GetRecord(-1)
            Dim encabezado As DataRow = ds.Tables("Inventarios").NewRow()
            encabezado("ID") = -1
            encabezado("Mov") = "Entrada Diversa"
            encabezado("Almacen") = "ALM02"
            encabezado("AlmacenDestino") = String.Empty
            encabezado("Sucursal") = 1
            ds.Tables("Inventarios").Rows.Add(encabezado)
            Dim linea As DataRow = ds.Tables("DetalleInventario").NewRow()
            ' One line of 2 DES-001 into ALM02.
            linea("Renglon") = 2048
            linea("RenglonID") = 1
            linea("Cantidad") = 2
            linea("Articulo") = "DES-001"
            ds.Tables("DetalleInventario").Rows.Add(linea)
            Dim id As String = "-1"
            Assert.True(inventarios.SaveRecord(id, ds))

            Dim mensaje As String = ""
            Assert.True(CType(inventarios, IMovimiento).Validate(id, mensaje, 1, 1), mensaje)
            Assert.Equal(ProcessResult.OK, CType(inventarios, IMovimiento).Process(id, mensaje, False, False, ""))
            Assert.Equal("CONCLUIDO", inventarios.GetRecord(id).Tables("Inventarios").Rows(0)("Estatus"))
            Dim articulos As IExistencias = ArticuloFactory.Create(Modo.Remoto, "ALM02", ListaPrecios.Precio3, "Usuario", 1, Url)
            ' Exactly one INV kardex row must match this movement's ID; CargoU holds the two units
            ' received.
            Assert.Equal(2.0, CDbl(Assert.Single(articulos.GetKardex("DES-001", "ALM02").Tables("Kardex").Select("Modulo = 'INV' AND ModuloID = " & id))("CargoU")))
        End Sub

        ' IncidenciasDataControl and IncidenciasGridEXView: an incident saved, validated and authorised.
        <Fact>
        Public Sub IncidentIsSavedAndAuthorised()
            Dim incidencias As IDataClass = IncidenciasFactory.Create(Modo.Remoto, Url)
            Dim ds As DataSet = incidencias.GetRecord("-1")
            Dim observaciones As String = Guid.NewGuid().ToString("N")
            Dim fila As DataRow = ds.Tables("Incidencias").NewRow()
            fila("ID") = -1
            fila("Sucursal") = 1
            fila("Personal") = 1
            fila("Concepto") = "Permiso personal"
            fila("Mov") = "Falta"
            fila("FechaEmision") = #1/15/2024#
            fila("Observaciones") = observaciones
            ds.Tables("Incidencias").Rows.Add(fila)
            ' SaveDataSet returns no key, so the row is found afterwards by its Observaciones,
            ' unique to the run.
            incidencias.SaveDataSet(ds)
            ' The ID cell is assigned to an Integer without a cast, relying on implicit
            ' conversion.
            Dim id As Integer = incidencias.GetDataSet("Observaciones = '" & observaciones & "'").Tables(0).Rows(0)("ID")

            Dim mensaje As String = ""
            Assert.True(CType(incidencias, IMovimiento).Validate(id, mensaje), mensaje)
            ' Processing with Autorizada as the target leaves the incident in PROCESAR.
            Assert.Equal(ProcessResult.OK, CType(incidencias, IMovimiento).Process(id, mensaje, False, False, "Autorizada"))
            Assert.Equal("PROCESAR", incidencias.GetRecord(id).Tables("Incidencias").Rows(0)("Estatus"))
        End Sub

        ' The sales dashboard of the branch, read through the service.
        <Fact>
        Public Sub DashboardIsRead()
            ' The full namespace picks the Logistics DashboardFactory; the dashboard is built for
            ' now and branch 1.
            Dim tablero As IDashboard = Garnevik.PuntoVenta.Library.Logistics.DashboardFactory.Create(Modo.Remoto, Date.Now, 1, Url)
            Assert.NotNull(tablero.GetResumen().Tables("Resumen"))
            ' The chart's first row names the branch.
            Assert.Equal("Matriz", tablero.GetDefaultChartDataSource().Tables("Dashboard").Rows(0)("Nombre"))
        End Sub

        ' An error in a web method (a minimum over the maximum, refused by the database) reaches the caller.
        <Fact>
        Public Sub ServerErrorReachesTheCallerWithItsMessage()
            Dim maximos As IDataClass = MaximosMinimosFactory.Create(Modo.Remoto, "ALM01", Url)
            ' The LIJ-001 row of ALM01's maximums and minimums.
            Dim ds As DataSet = maximos.GetDataSet("Articulo = 'LIJ-001'")
            ds.Tables(0).Rows(0)("Minimo") = 10
            ds.Tables(0).Rows(0)("Maximo") = 5
            ' The database refuses 10 over 5, and the web method's error reaches the client as a
            ' SoapException carrying the same text.
            Assert.Equal("El minimo no puede ser mayor al maximo", Assert.Throws(Of SoapException)(Function() maximos.SaveDataSet(ds)).Message)
        End Sub
    End Class
End Namespace
