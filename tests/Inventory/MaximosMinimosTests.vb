Imports Garnevik.PuntoVenta.Library.Common.Inventory

Namespace Inventory
    Public Class MaximosMinimosTests

        ' Minimum and maximum of a warehouse saved and read back; a minimum over the maximum is refused.
        <Fact>
        Public Sub MinimumAndMaximumAreSavedAndReadBack()
            ' Reads the DES-001 row of ALM02; Save then returns 1 for the one changed row.
            Dim ds As DataSet = MaximosMinimos.GetTableDataSet("Articulo LIKE '%DES-001%'", "ALM02", MaximosMinimos.TableName, False)
            ds.Tables(0).Rows(0)("Minimo") = 5
            ds.Tables(0).Rows(0)("Maximo") = 30
            Assert.Equal(1, MaximosMinimos.Save(ds))
            Dim fila As DataRow = MaximosMinimos.GetTableDataSet("Articulo LIKE '%DES-001%'", "ALM02").Tables(0).Rows(0)
            Assert.Equal("ALM02 5 30", String.Join(" ", fila("Almacen"), fila("Minimo"), fila("Maximo")))
            ' ALM01 keeps a minimum of 0, so the saved values belong to one warehouse only.
            Assert.Equal(0.0, CDbl(MaximosMinimos.GetTableDataSet("Articulo = 'DES-001'", "ALM01").Tables(0).Rows(0)("Minimo")))

            ' 40 is over the maximum of 30, so Save throws and the stored minimum stays at 5.
            fila("Minimo") = 40
            Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Sub() MaximosMinimos.Save(fila.Table.DataSet))
            Assert.Equal("El minimo no puede ser mayor al maximo", ex.Message)
            Assert.Equal(5.0, CDbl(MaximosMinimos.GetTableDataSet("Articulo = 'DES-001'", "ALM02").Tables(0).Rows(0)("Minimo")))
        End Sub
    End Class
End Namespace
