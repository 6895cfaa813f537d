Imports Garnevik.PuntoVenta.Library.Catalogs
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Library
    Public Class CatalogFactoryTests

        ' frmMain.LoadCatalogs, then the screens that read a catalog under the other names of its
        ' CatalogoEnum value (CobroDataControl, frmKardexArticulo, InventariosGridEXView, ClientesFilterControl).
        <Fact>
        Public Sub CatalogsLoadAndAreReadUnderEveryNameTheScreensUse()
            ' The factory is created in local mode for branch 1, and the catalogs are already
            ' loaded when it returns.
            Dim catalogos As ICatalogos = CatalogosFactory.Create(Modo.Local, 1, "")
            Assert.True(catalogos.IsLoaded)
            ' Assert.Same checks that both enum names give the very same object, not two equal
            ' copies.
            Assert.Same(catalogos.GetCatalog(CatalogoEnum.FormasPago), catalogos.GetCatalog(CatalogoEnum.FormaPago))
            Assert.True(CBool(catalogos.GetItem(CatalogoEnum.FormaPago, "Efectivo")("PermiteCambio")))
            ' The second argument filters the catalog; branch 1 has exactly one ALM02.
            Assert.Equal(1, catalogos.GetCatalog(CatalogoEnum.Almacen, "Sucursal = 1 AND Almacen = 'ALM02'").Count)
            Assert.True(CBool(catalogos.GetItem(CatalogoEnum.ConfAppNet, "1")("Meses3")))
            ' ItemExists tells a known category (VIP) from an unknown one.
            Assert.True(catalogos.ItemExists(CatalogoEnum.Categoria, "VIP"))
            Assert.False(catalogos.ItemExists(CatalogoEnum.Categoria, "Herramienta"))
            Assert.True(catalogos.GetCatalog(CatalogoEnum.TIPOS_MOVIMIENTO_INVENTARIOS, "modulo = 'INVENTARIOS' AND sucursal = 1").Count > 0)
            ' GetTipo returns a number, which is compared with StoreType.Tienda converted to
            ' Integer.
            Assert.Equal(CInt(StoreType.Tienda), SucursalesFactory.Create(Modo.Local).GetTipo(1))
        End Sub
    End Class
End Namespace
