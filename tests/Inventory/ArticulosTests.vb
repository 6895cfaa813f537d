Imports Garnevik.PuntoVenta.Library.Common.Inventory
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Inventory
    Public Class ArticulosTests

        <Fact>
        Public Sub ArticleGivesPricesForTheListAndCategoryStockAndTradeIn()
            ' For category Usuario on list Precio3, one row carries Precio 2200, PrecioNeto 2552
            ' (2200 × 1.16), PrecioLista 2400 and Precio5 2000.
            Dim usuario As DataRow = Articulos.GetRecord("SIE-001", "Usuario", ListaPrecios.Precio3, 1, "ALM01", 0).Tables("Articulos").Rows(0)
            Assert.Equal(2200D, CDec(usuario("Precio")))
            Assert.Equal(2552D, CDec(usuario("PrecioNeto")))
            Assert.Equal(2400D, CDec(usuario("PrecioLista")))
            Assert.Equal(2000D, CDec(usuario("Precio5")))
            ' Category Asociado on list Precio4 gets 2000 as Precio and still carries the Usuario
            ' price, 2100, in PrecioUsuario.
            Dim asociado As DataRow = Articulos.GetRecord("SIE-001", "Asociado", ListaPrecios.Precio4, 1, "ALM01", 0).Tables("Articulos").Rows(0)
            Assert.Equal(2000D, CDec(asociado("Precio")))
            Assert.Equal(2100D, CDec(asociado("PrecioUsuario")))

            ' A typed code or bar code is one direct hit; other text finds every match.
            Assert.Equal("SIE-001", Articulos.GetTableDataSet("7500000000028", "ALM01", ListaPrecios.Precio3).Tables("Articulos").Rows(0)("Articulo"))
            ' "pulg" is neither a code nor a bar code, so it is searched as text and finds several
            ' articles.
            Assert.True(Articulos.GetTableDataSet("pulg", "ALM01", ListaPrecios.Precio3).Tables("Articulos").Rows.Count > 1)

            ' With 0 as the quantity, every warehouse holding SIE-001 is listed: three rows, with
            ' ALM01 second. A quantity of 100000 leaves none.
            Dim existencias As DataTable = Articulos.GetExistencias("SIE-001", 1, 0).Tables("Existencias")
            Assert.Equal(3, existencias.Rows.Count)
            Assert.Equal("ALM01", existencias.Rows(1)("Almacen"))
            ' frmKardexArticulo: only the warehouses with at least the quantity of the line.
            Assert.Empty(Articulos.GetExistencias("SIE-001", 1, 100000).Tables("Existencias").Rows)
            ' The trade-in table's first row gives SIE-001 a final price of 2160.
            Assert.Equal(2160D, CDec(Articulos.GetTradeIn("SIE-001", 1).Tables("TradeIn").Rows(0)("PrecioFinal")))
        End Sub
    End Class
End Namespace
