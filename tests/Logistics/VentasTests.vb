Imports Garnevik.PuntoVenta.Library.Common.Inventory
Imports Garnevik.PuntoVenta.Library.Common.Logistics
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Logistics
    ''' <summary>A sale as VentasDataControl builds it: the empty record "-1", one line per article from
    ''' Articulos.GetRecord, the totals the screen computes, saved through Ventas.SaveRecord.</summary>
    Friend Module VentaPrueba
        ''' <summary>
        ''' lineas is a two-column array, one row per line with the article key and then the
        ''' quantity, so {{"TAL-001", 1}, {"DES-001", 2}} gives two detail lines; by default the
        ''' sale is a Contado Nota with no delivery address.
        ''' </summary>
        Friend Function Nueva(cliente As String, lineas As Object(,), Optional mov As String = "Nota", Optional enviarA As Object = Nothing, Optional condicion As String = "Contado") As Integer
            ' Record -1 is the empty record; the header table comes from here and the detail table
            ' from the next call.
            Dim ds As DataSet = Ventas.GetRecord(-1)
            ' Adds the DetalleVenta table for record -1 to the same DataSet, so header and lines
            ' are saved together.
            DetalleVenta.GetTableDataSet(ds, -1, ListaPrecios.Precio3, 1)
            Dim venta As DataRow = ds.Tables("Ventas").NewRow()
            venta("ID") = -1
            venta("Mov") = mov
            venta("Cliente") = cliente
            ' If gives DBNull when no address is passed, so the column is never set to Nothing.
            venta("EnviarA") = If(enviarA, DBNull.Value)
            venta("Almacen") = "ALM01"
            venta("Agente") = "A001"
            venta("Sucursal") = 1
            venta("ListaPrecios") = ListaPrecios.Precio3
            venta("UsoCFDI") = "G01"
            venta("Condicion") = condicion
            ' Both totals start at zero and grow one line at a time.
            Dim importe, impuestos As Double
            For i As Integer = 0 To lineas.GetLength(0) - 1
                ' Each article is read for the same price list, branch and warehouse as the
                ' header, so price and tax match what the screen would offer.
                Dim articulo As DataRow = Articulos.GetRecord(CStr(lineas(i, 0)), "Usuario", ListaPrecios.Precio3, 1, "ALM01", importe).Tables("Articulos").Rows(0)
                Dim linea As DataRow = ds.Tables("DetalleVenta").NewRow()
                linea("ID") = -1
                ' RenglonID counts from 1; Renglon steps by 2048, giving 2048, 4096 and so on.
                linea("RenglonID") = i + 1
                linea("Renglon") = (i + 1) * 2048
                linea("Cantidad") = lineas(i, 1)
                linea("Articulo") = articulo("Articulo")
                linea("Precio") = articulo("Precio")
                linea("Impuesto") = articulo("Impuesto")
                ds.Tables("DetalleVenta").Rows.Add(linea)
                ' Importe adds price times quantity and the tax adds that product times Impuesto /
                ' 100: a price of 50, quantity 2 and rate 16 add 100 and 16.
                importe += CDbl(articulo("Precio")) * CDbl(lineas(i, 1))
                impuestos += CDbl(articulo("Precio")) * CDbl(lineas(i, 1)) * CDbl(articulo("Impuesto")) / 100
            Next
            ' The header takes the sums over all lines as its computed totals.
            venta("Importe") = importe
            venta("Impuestos") = impuestos
            ds.Tables("Ventas").Rows.Add(venta)
            Dim id As String = "-1"
            ' id goes in as "-1" and SaveRecord replaces it with the new key, which CInt turns
            ' into the returned number; a refused save fails the calling test here.
            Assert.True(Ventas.SaveRecord(id, ds))
            Return CInt(id)
        End Function

        Friend Function Encabezado(id As Integer) As DataRow
            ' Reads the header row afresh, so status and MovID reflect the latest save, posting or
            ' cancellation.
            Return Ventas.GetRecord(id).Tables("Ventas").Rows(0)
        End Function

        Friend Function Existencia(articulo As String) As Double
            ' Disponible in ALM01, the warehouse Nueva sells from; tests compare it before and
            ' after posting or cancelling.
            Return CDbl(Articulos.GetRecord(articulo, "Usuario", ListaPrecios.Precio3, 1, "ALM01", 0).Tables("Articulos").Rows(0)("Disponible"))
        End Function
    End Module

    Public Class VentasTests

        <Fact>
        Public Sub SaleIsSavedValidatedPostedCopiedAndTheCopyCancelled()
            Dim id As Integer = VentaPrueba.Nueva("2087", {{"TAL-001", 1}, {"DES-001", 2}})
            Dim ds As DataSet = Ventas.GetRecord(id)
            ' GetRecord alone gives the header; this call adds the lines whose count is checked
            ' below.
            DetalleVenta.GetTableDataSet(ds, id, ListaPrecios.Precio3, 1)
            Assert.Equal("SINAFECTAR", ds.Tables("Ventas").Rows(0)("Estatus"))
            Assert.Equal("Almacen General", ds.Tables("Ventas").Rows(0)("NombreAlmacen"))
            Assert.Equal(1566D, CDec(ds.Tables("Ventas").Rows(0)("Total")) - 116D)
            Assert.Equal(2, ds.Tables("DetalleVenta").Rows.Count)
            ' Rows(1) is the DES-001 line: two units give an Importe of 100, so 50 each before
            ' tax.
            Assert.Equal(100.0, CDbl(ds.Tables("DetalleVenta").Rows(1)("Importe")))

            Dim mensaje As String = String.Empty
            Assert.True(Ventas.Validate(id, mensaje))
            ' Stock is read after validation and before posting, so the checks below see only this
            ' sale's effect.
            Dim taladros As Double = VentaPrueba.Existencia("TAL-001"), desarmadores As Double = VentaPrueba.Existencia("DES-001")
            Dim imprimir, puntos As Boolean
            ' imprimir and puntos come back ByRef: this cash Nota asks for a print and earns no
            ' points.
            Assert.Equal(ProcessResult.Correcto, Ventas.Procesar(id, mensaje, imprimir, puntos, ""))
            Assert.True(imprimir)
            Assert.False(puntos)
            Dim venta As DataRow = VentaPrueba.Encabezado(id)
            Assert.Equal("CONCLUIDO", venta("Estatus"))
            Assert.False(IsDBNull(venta("MovID")))
            ' Posting takes out the sold quantities, 1 of TAL-001 and 2 of DES-001.
            Assert.Equal(taladros - 1, VentaPrueba.Existencia("TAL-001"))
            Assert.Equal(desarmadores - 2, VentaPrueba.Existencia("DES-001"))
            ' ModuloID ties a kardex row to its movement, picking this sale's row among earlier
            ' ones; AbonoU holds the 2 units taken out.
            Dim kardex As DataRow = Articulos.GetKardex("DES-001", "ALM01").Tables("Kardex").Select("ModuloID = " & id)(0)
            Assert.Equal(2.0, CDbl(kardex("AbonoU")))
            ' Posted once, the "Resultado" row refuses a second posting, and the list cannot delete it.
            Assert.Equal(ProcessResult.Incorrecto, Ventas.Procesar(id, mensaje, imprimir, puntos, ""))
            ' The message has three lines: ERROR, the reason, then the movement name and its ID.
            Assert.Equal("ERROR" & vbCrLf & "El movimiento esta CONCLUIDO" & vbCrLf & "Nota " & id, mensaje)
            ' The list's read for branch 1, filtered to this sale; deleting the row and saving the
            ' DataSet is how the list deletes.
            Dim lista As DataSet = Ventas.GetTableDataSet(1, "ID = " & id)
            lista.Tables("Ventas").Rows(0).Delete()
            Assert.Equal("Solo se eliminan movimientos sin afectar", Assert.ThrowsAny(Of Exception)(Function() Ventas.Save(lista)).Message)

            Dim copia As Integer
            ' copia comes back ByRef with the new ID; the copy starts unposted with both lines.
            Assert.True(Ventas.Copiar(id, mensaje, copia))
            Assert.Equal("SINAFECTAR", VentaPrueba.Encabezado(copia)("Estatus"))
            Assert.Equal(2, DetalleVenta.GetTableDataSet(copia, ListaPrecios.Precio3, 1).Tables("DetalleVenta").Rows.Count)
            ' Cancelling the unposted copy succeeds; a second cancel of it is refused.
            Assert.True(Ventas.Cancelar(copia, 1, "Copia de prueba", mensaje))
            Assert.Equal("CANCELADO", VentaPrueba.Encabezado(copia)("Estatus"))
            Assert.False(Ventas.Cancelar(copia, 1, "Otra vez", mensaje))
            Assert.Equal("El movimiento ya esta cancelado", mensaje)
            ' Cancelling the posted sale gives its stock back.
            Assert.True(Ventas.Cancelar(id, 1, "Devuelta", mensaje))
            ' Back to the figure read before posting: one unit taken out, one returned.
            Assert.Equal(taladros, VentaPrueba.Existencia("TAL-001"))
        End Sub

        <Fact>
        Public Sub SaleThatFailsValidationGivesItsMessageAndIsDeletedFromTheList()
            ' 1000 units exceed the stock, so validation names the article that falls short.
            Dim id As Integer = VentaPrueba.Nueva("2087", {{"TAL-001", 1000}})
            Dim mensaje As String = String.Empty
            Assert.False(Ventas.Validate(id, mensaje))
            Assert.Equal("Existencia insuficiente del articulo TAL-001", mensaje)

            Dim lista As DataSet = Ventas.GetTableDataSet(1, "ID = " & id)
            lista.Tables("Ventas").Rows(0).Delete()
            ' An unposted sale can be deleted: Save returns the one deleted row and the next read
            ' finds none.
            Assert.Equal(1, Ventas.Save(lista))
            Assert.Equal(0, Ventas.GetTableDataSet(1, "ID = " & id).Tables("Ventas").Rows.Count)
        End Sub

        <Fact>
        Public Sub PendingOrderGeneratesTheSaleItNames()
            ' A Pedido for customer 1001: posting leaves it PENDIENTE rather than CONCLUIDO.
            Dim id As Integer = VentaPrueba.Nueva("1001", {{"DES-001", 1}}, "Pedido")
            Dim mensaje As String = String.Empty
            Dim imprimir, puntos As Boolean
            Assert.Equal(ProcessResult.Correcto, Ventas.Procesar(id, mensaje, imprimir, puntos, ""))
            Assert.Equal("PENDIENTE", VentaPrueba.Encabezado(id)("Estatus"))
            ' Posting again without a movement name is refused; the last argument of Procesar
            ' names the movement to generate.
            Assert.Equal(ProcessResult.Incorrecto, Ventas.Procesar(id, mensaje, imprimir, puntos, ""))
            Assert.Contains("Indique el movimiento a generar", mensaje)
            ' With Nota the order concludes and GeneroMovimiento reports the new sale, which
            ' GetFromOrigen finds by its origin and which starts unposted.
            Assert.Equal(ProcessResult.GeneroMovimiento, Ventas.Procesar(id, mensaje, imprimir, puntos, "Nota"))
            Assert.Equal("CONCLUIDO", VentaPrueba.Encabezado(id)("Estatus"))
            Dim nota As DataRow = VentaPrueba.Encabezado(Ventas.GetFromOrigen(id))
            Assert.Equal("Nota", nota("Mov"))
            Assert.Equal("SINAFECTAR", nota("Estatus"))
        End Sub

        <Fact>
        Public Sub FreightOfADeliveryIsValidatedAndAuthorized()
            ' Ten DES-001 sent to address 1 with no freight line among the lines.
            Dim id As Integer = VentaPrueba.Nueva("1001", {{"DES-001", 10}}, enviarA:=1)
            Dim flete As DataRow = Ventas.ValidaFlete(id).Tables("Ventas").Rows(0)
            ' Validacion stays False until authorised; MontoEnvio is the 20 of freight the sale
            ' would carry.
            Assert.False(CBool(flete("Validacion")))
            Assert.Equal(20D, CDec(flete("MontoEnvio")))
            ' Authorising records who and why; the same check then passes.
            Ventas.AutorizaFlete(id, "Supervisor", "Cliente frecuente")
            Assert.True(CBool(Ventas.ValidaFlete(id).Tables("Ventas").Rows(0)("Validacion")))
            ' A sale that already carries a FLETE line passes without any authorisation.
            Assert.True(CBool(Ventas.ValidaFlete(VentaPrueba.Nueva("1001", {{"DES-001", 10}, {"FLETE", 1}}, enviarA:=1)).Tables("Ventas").Rows(0)("Validacion")))
        End Sub

        <Fact>
        Public Sub DashboardSummarizesTheDaysSales()
            Dim id As Integer = VentaPrueba.Nueva("2087", {{"DES-001", 1}})
            Dim mensaje As String = String.Empty
            Assert.Equal(ProcessResult.Correcto, Ventas.Procesar(id, mensaje, False, False, ""))
            ' Select picks the concluded Notas row of today's summary for branch 1; the >= checks
            ' allow for other tests posting sales the same day.
            Dim resumen As DataRow = Ventas.GetResumen(Date.Today, 1).Tables(Ventas.ResumenTable).Select("Mov = 'Nota' AND Estatus = 'CONCLUIDO'")(0)
            Assert.True(CInt(resumen("Movimientos")) >= 1)
            Dim ds As DataSet = Ventas.GetDefaultChartDataSource(Date.Today, 1)
            Dim bonos As DataRow = ds.Tables(Ventas.DashboardTable).Rows(0)
            Assert.Equal("Matriz", bonos("Nombre"))
            ' The DES-001 line alone is 50 before tax, so ImporteHoy reaches at least 50 whether
            ' or not it counts tax.
            Assert.True(CDbl(bonos("ImporteHoy")) >= 50)
            Assert.True(CBool(bonos("BonosActivos")))
            ' Exactly one bonus-by-growth row exists for branch 1.
            Assert.Equal(1, ds.Tables("BonoXCrecimiento").Select("Sucursal = 1").Length)
        End Sub
    End Class
End Namespace
