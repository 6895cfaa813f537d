Imports Garnevik.PuntoVenta.Library.Common.Catalogs
Imports Garnevik.PuntoVenta.Library.Common.Logistics
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Catalogs
    ''' <summary>
    ''' Each fact reads catalogs from a database whose rows these checks name, such as warehouse
    ''' ALM01 of branch 1, use G01 and the Efectivo payment form.
    ''' </summary>
    Public Class CatalogosTests

        ' The calls of 003 Catalogs/Catalogos.vb LCatalogos.RefreshCatalogs, with its arguments, for branch 1.
        <Fact>
        Public Sub EveryCatalogOfTheLoginLoads()
            ' All the calls below add their tables to this one DataSet, each under the name given
            ' as its third argument, which is the name the asserts later use to index ds.Tables.
            Dim ds As New DataSet()
            Almacenes.GetTableDataSet(ds, 1, "", "Almacenes", True)
            Categorias.GetTableDataSet(ds, "", "Categorias", True)
            CategoriasCliente.GetTableDataSet(ds, "", "CategoriasCliente", True)
            Comisiones.GetTableDataSet(ds, "", "Comisiones", True)
            ' Conceptos is loaded twice, with "VTAS" and with "ASIS", into two separate tables;
            ' the Vacaciones checks at the end show the first argument decides which concepts each
            ' table holds.
            Conceptos.GetTableDataSet(ds, "VTAS", "Conceptos", True)
            Conceptos.GetTableDataSet(ds, "ASIS", "ConceptosAsistencia", True)
            Estados.GetTableDataSet(ds, "", "Estados", True)
            Estatus.GetTableDataSet(ds, "", "Estatus", True)
            EstatusCliente.GetTableDataSet(ds, "", "EstatusCliente", True)
            EstatusProducto.GetTableDataSet(ds, "", "EstatusProducto", True)
            Fabricantes.GetTableDataSet(ds, "", "Fabricantes", True)
            Familias.GetTableDataSet(ds, "", "Familias", True)
            FormasPago.GetTableDataSet(ds, "", "FormasPago", True)
            Lineas.GetTableDataSet(ds, "", "Lineas", True)
            Sucursales.GetTableDataSet(ds, "", "Sucursales", True)
            TiposMovimiento.GetTableDataSet(ds, "", "TiposMovimiento", True)
            Anaqueles.GetTableDataSet(ds, "", "Anaqueles", True)
            MarcasTradeIn.GetTableDataSet(ds, "", "MarcasTradeIn", True)
            ' Unlike the other calls, this one takes no table name; its table is read back as
            ' "Financiamiento".
            VentaCobro.GetCondicionesFinanciamiento(ds, 1)
            TiposEtiqueta.GetTableDataSet(ds, "", "TiposEtiqueta", True)
            DepartamentosPersonal.GetTableDataSet(ds, "", "DepartamentosPersonal", False)
            PaqueteriasEnvio.GetTableDataSet(ds, "", "PaqueteriasEnvio", False)
            PersonalReportaA.GetTableDataSet(ds, "", "PersonalReportaA", False)
            UsoCFDI.GetTableDataSet(ds, "", "UsoCFDI", True)
            FiscalRegimen.GetTableDataSet(ds, "", "FiscalRegimen", True)

            ' There are 25 calls above, so this holds only if each call adds exactly one table of
            ' its own; a call that added no table or a second one would change the count.
            Assert.Equal(25, ds.Tables.Count)
            For Each table As DataTable In ds.Tables
                Assert.True(table.Rows.Count > 0, table.TableName & " has no rows")
            Next
            ' The screens read a table by the name of its CatalogoEnum member, or of another name of its value (LCatalogos.GetCatalog).
            For Each name As String In [Enum].GetNames(GetType(CatalogoEnum)).Except({"DireccionesEntrega"})
                ' IsDefined comes first because AndAlso then skips Parse for table names that are
                ' not enum members, such as Financiamiento, on which Parse would throw; comparing
                ' the parsed values lets a table named by any member sharing the value satisfy the
                ' name.
                Assert.True(ds.Tables.Cast(Of DataTable).Any(Function(t) [Enum].IsDefined(GetType(CatalogoEnum), t.TableName) AndAlso [Enum].Parse(GetType(CatalogoEnum), t.TableName) = [Enum].Parse(GetType(CatalogoEnum), name)), "no catalog table for CatalogoEnum." & name)
            Next
            ' Lookups by key (LCatalogos.GetItem) and the filters the screens use.
            Assert.Equal(1, CInt(ds.Tables("Almacenes").Rows.Find("ALM01")("Sucursal")))
            Assert.NotNull(ds.Tables("UsoCFDI").Rows.Find("G01"))
            Assert.True(CBool(ds.Tables("Financiamiento").Rows.Find(1)("Financiamiento")))
            Assert.True(CBool(ds.Tables("FormasPago").Rows.Find("Efectivo")("PermiteCambio")))
            ' The DataView counts only the rows that match the filter: the sales movement types of
            ' branch 1, of which the data must hold exactly 8.
            Assert.Equal(8, New DataView(ds.Tables("TiposMovimiento"), "modulo = 'VTAS' AND sucursal = 1", "", DataViewRowState.CurrentRows).Count)
            Assert.True(ds.Tables("ConceptosAsistencia").Rows.Contains("Vacaciones"))
            Assert.False(ds.Tables("Conceptos").Rows.Contains("Vacaciones"))
        End Sub

        ' LSucursales.GetTipo: the sale screen reads the kind of store of its branch.
        <Fact>
        Public Sub BranchTypeIsRead()
            ' GetTipo returns a number, so the enum member is converted to Integer before
            ' comparing.
            Assert.Equal(CInt(StoreType.Tienda), Sucursales.GetTipo(1))
        End Sub

        ' LCliente/LAgente.GetCodigoPostal: a postal code gives its settlements, town and state.
        <Fact>
        Public Sub PostalCodeIsLookedUp()
            Dim found As DataTable = Utility.GetCodigoPostal("44100").Tables(Constants.CodigosPostalesTableName)
            ' 44100 gives two settlements; the second row holds Mexicaltzingo, so the order of the
            ' rows matters, while town and state are read from the first row.
            Assert.Equal(2, found.Rows.Count)
            Assert.Equal("Mexicaltzingo", found.Rows(1)("Colonia"))
            Assert.Equal("Guadalajara", found.Rows(0)("Poblacion"))
            Assert.Equal("Jalisco", found.Rows(0)("Estado"))
            ' An unknown code still returns the table, with zero rows, not a missing table.
            Assert.Equal(0, Utility.GetCodigoPostal("99999").Tables(Constants.CodigosPostalesTableName).Rows.Count)
        End Sub
    End Class
End Namespace
