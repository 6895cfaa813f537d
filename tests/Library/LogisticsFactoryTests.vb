Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Logistics
Imports Inventario = Garnevik.PuntoVenta.Library.Inventory

Namespace Library
    Public Class LogisticsFactoryTests

        ' ClientesDataControl: a customer is read; a new one ("-1") has its RFC checked and is saved.
        <Fact>
        Public Sub CustomerIsReadAndANewOneSaved()
            Dim clientes As IDataClass = ClienteFactory.Create(Modo.Local, 1, "")
            Assert.Equal("2087", clientes.GetRecord("2087").Tables("Clientes").Rows(0)("Cliente"))
            Dim ds As DataSet = clientes.GetRecord("-1")
            Dim nombre As String = "Cliente " & Guid.NewGuid().ToString("N")
            Dim rfc As String = "F" & Guid.NewGuid().ToString("N").Substring(0, 12).ToUpper()
            Dim cliente As DataRow = ds.Tables("Clientes").NewRow()
            cliente("Cliente") = "NEW"
            cliente("Nombre") = nombre
            cliente("RFC") = rfc
            cliente("PedirTono") = False
            cliente("PermissionBase") = True
            ds.Tables("Clientes").Rows.Add(cliente)
            Dim mensaje As String = ""
            Assert.True(CType(clientes, ISearchable).Exists(rfc, "-1", mensaje, 1))
            Dim clave As String = "-1"
            Assert.True(clientes.SaveRecord(clave, ds))
            Assert.Equal(nombre, clientes.GetRecord(clave).Tables("Clientes").Rows(0)("Nombre"))
            Assert.False(CType(clientes, ISearchable).Exists(rfc, "-1", mensaje, 1))
        End Sub

        ' VentasDataControl: a ticket with a line priced by ArticuloFactory is saved, validated and posted;
        ' the product's kardex shows it and the sales dashboard counts it.
        <Fact>
        Public Sub SaleIsSavedPostedAndCountedInTheDashboard()
            Dim ventas As IDataClass = VentaFactory.Create(Modo.Local, 1, ListaPrecios.Precio3, "")
            Dim articulos As IDataClass = Inventario.ArticuloFactory.Create(Modo.Local, "ALM01", ListaPrecios.Precio3, "Usuario", 1, "")
            Dim articulo As DataRow = articulos.GetRecord("SIE-001").Tables("Articulos").Rows(0)
            Dim ds As DataSet = ventas.GetRecord("-1")
            ds.Tables("DetalleVenta").Rows.Add(ds.Tables("DetalleVenta").NewRow())
            Dim linea As DataRow = ds.Tables("DetalleVenta").Rows(0)
            linea("ID") = -1
            linea("RenglonID") = 1
            linea("Renglon") = 2048
            linea("Cantidad") = 1
            linea("Articulo") = articulo("Articulo")
            linea("Precio") = articulo("Precio")
            linea("Impuesto") = articulo("Impuesto")
            Dim venta As DataRow = ds.Tables("Ventas").NewRow()
            venta("ID") = -1
            venta("Mov") = "Nota"
            venta("Cliente") = "2087"
            venta("Almacen") = "ALM01"
            venta("Sucursal") = 1
            venta("ListaPrecios") = ListaPrecios.Precio3
            venta("UsoCFDI") = "G01"
            venta("Importe") = articulo("Precio")
            venta("Impuestos") = CDbl(articulo("Precio")) * CDbl(articulo("Impuesto")) / 100
            ds.Tables("Ventas").Rows.Add(venta)
            Dim id As String = "-1"
            Assert.True(ventas.SaveRecord(id, ds))

            Dim mensaje As String = "", imprimir, puntos As Boolean
            Assert.True(CType(ventas, IMovimiento).Validate(id, mensaje, 0, -1L), mensaje)
            Assert.Equal(ProcessResult.Exito, CType(ventas, IMovimiento).Process(id, mensaje, imprimir, puntos, ""))
            Assert.Equal("CONCLUIDO", ventas.GetRecord(id).Tables("Ventas").Rows(0)("Estatus"))
            Assert.Equal(ProcessResult.Fail, CType(ventas, IMovimiento).Process(id, mensaje, imprimir, puntos, ""))
            Assert.Single(CType(articulos, IExistencias).GetKardex("SIE-001", "ALM01").Tables("Kardex").Select("Modulo = 'VTAS' AND ModuloID = " & id))

            Dim tablero As IDashboard = DashboardFactory.Create(Modo.Local, Date.Now, 1, "")
            Assert.True(CInt(tablero.GetResumen().Tables("Resumen").Select("Mov = 'Nota' AND Estatus = 'CONCLUIDO'")(0)("Movimientos")) >= 1)
            Assert.Equal("Matriz", tablero.GetDefaultChartDataSource().Tables("Dashboard").Rows(0)("Nombre"))
        End Sub
    End Class
End Namespace
