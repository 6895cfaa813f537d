Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Inventory

Namespace Library
    Public Class InventoryFactoryTests

        ' frmKardexArticulo: the stock of a product in the warehouses of the branch, with at least a quantity.
        <Fact>
        Public Sub ProductExistencesAreRead()
            Dim articulos As IExistencias = ArticuloFactory.Create(Modo.Local, "ALM01", ListaPrecios.Precio3, "Usuario", 1, "")
            Dim existencias As DataTable = articulos.GetExistencias("SIE-001", 1, 0).Tables("Existencias")
            Assert.Equal({"01", "ALM01", "ALM02"}, existencias.Select().Select(Function(r) CStr(r("Almacen"))).ToArray())
            Assert.Empty(articulos.GetExistencias("SIE-001", 1, 100000).Tables("Existencias").Rows)
        End Sub

        ' frmLealtad.SalidaDiversaKNCFR: a movement built on the record -1, saved and posted.
        <Fact>
        Public Sub StockMovementIsPosted()
            Dim inventarios As IDataClass = InventarioFactory.Create(Modo.Local, 1, "")
            Dim ds As DataSet = inventarios.GetRecord(-1)
            Dim encabezado As DataRow = ds.Tables("Inventarios").NewRow()
            encabezado("ID") = -1
            encabezado("Mov") = "Entrada Diversa"
            encabezado("Almacen") = "ALM01"
            encabezado("AlmacenDestino") = String.Empty
            encabezado("Sucursal") = 1
            ds.Tables("Inventarios").Rows.Add(encabezado)
            Dim linea As DataRow = ds.Tables("DetalleInventario").NewRow()
            linea("Renglon") = 2048
            linea("RenglonID") = 1
            linea("Cantidad") = 3
            linea("Articulo") = "SIE-001"
            ds.Tables("DetalleInventario").Rows.Add(linea)
            Dim id As Integer = -1
            Assert.True(inventarios.SaveRecord(id, ds))

            Dim mensaje As String = ""
            Assert.True(CType(inventarios, IMovimiento).Validate(id, mensaje, 1, 1), mensaje)
            Assert.Equal(ProcessResult.OK, CType(inventarios, IMovimiento).Process(id, mensaje, False, False, ""))
            Assert.Equal("CONCLUIDO", inventarios.GetRecord(id).Tables("Inventarios").Rows(0)("Estatus"))
            Dim articulos As IExistencias = ArticuloFactory.Create(Modo.Local, "ALM01", ListaPrecios.Precio3, "Usuario", 1, "")
            Assert.Equal(3.0, CDbl(articulos.GetKardex("SIE-001", "ALM01").Tables("Kardex").Select("Modulo = 'INV' AND ModuloID = " & id)(0)("CargoU")))
        End Sub
    End Class
End Namespace
