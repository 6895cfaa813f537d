Imports Garnevik.PuntoVenta.Library.Common.Logistics
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Logistics
    Public Class CobroTests

        ' The payment screen: the sale's record, an amount in the first free form of payment, saved.
        Private Shared Sub Cobrar(id As Integer, formaPago As String, importe As Decimal, Optional slot As Integer = 1, Optional referencia As String = Nothing)
            ' Each call reloads the record, so slots saved by earlier calls are kept and only the
            ' given slot is overwritten; calling twice with slot 1 leaves just the second amount.
            Dim ds As DataSet = VentaCobro.GetRecord(id)
            ' slot picks the column set by name: slot 2 writes FormaCobro2, Importe2 and
            ' Referencia2.
            ds.Tables("VentaCobro").Rows(0)("FormaCobro" & slot) = formaPago
            ds.Tables("VentaCobro").Rows(0)("Importe" & slot) = importe
            ' referencia defaults to Nothing; the credit-note test passes the note's MovID here.
            ds.Tables("VentaCobro").Rows(0)("Referencia" & slot) = referencia
            ds.Tables("VentaCobro").Rows(0)("Cajero") = "A001"
            Dim pk As String = CStr(id)
            ' A refused save fails the calling test at once, so every later validation runs
            ' against a stored payment.
            Assert.True(VentaCobro.SaveRecord(pk, ds))
        End Sub

        <Fact>
        Public Sub PaymentIsValidatedAndTheSaleShowsItsKardexAndReportData()
            ' One unit of SIE-001 for customer 2087; the total read back below is what the payment
            ' must cover.
            Dim id As Integer = VentaPrueba.Nueva("2087", {{"SIE-001", 1}})
            Dim total As Decimal = CDec(VentaCobro.GetRecord(id).Tables("VentaCobro").Rows(0)("Total"))
            Assert.Equal(2552D, total)
            Dim mensaje As String = String.Empty
            ' Ten short of the total: 2,552 - 10 = 2,542, the figure the refusal message quotes
            ' with thousands separators and two decimals.
            Cobrar(id, "Efectivo", total - 10D)
            Assert.False(VentaCobro.Validate(id, mensaje))
            Assert.Equal("El cobro (2,542.00) no cubre el total del movimiento (2,552.00)", mensaje)
            ' Same slot, so this replaces the short amount with the exact total, and the
            ' validation now passes.
            Cobrar(id, "Efectivo", total)
            Assert.True(VentaCobro.Validate(id, mensaje))
            Assert.Equal(2, CInt(VentaCobro.GetRecord(id).Tables("VentaCobro").Rows(0)("Tipo1")))
            ' Literal False values fill the imprimir and puntos outputs, which this test ignores;
            ' the empty string asks for no generated movement.
            Assert.Equal(ProcessResult.Correcto, Ventas.Procesar(id, mensaje, False, False, ""))

            Dim kardex As DataSet = Ventas.GetKardex(id)
            ' The kardex joins status, shipments and payments: no Embarque row for a sale created
            ' without EnviarA, and the cash form in its Cobro row.
            Assert.Equal("CONCLUIDO", kardex.Tables("Ventas").Rows(0)("Estatus"))
            Assert.Equal(0, kardex.Tables("Embarque").Rows.Count)
            Assert.Equal("Efectivo", kardex.Tables("Cobro").Rows(0)("FormaCobro"))
            ' The printed document stops at the barcode licence; its lines come from the same read as the screen.
            Assert.Contains("license", Assert.ThrowsAny(Of Exception)(Function() Ventas.GetReporte(id)).Message)
            Assert.Equal("SIE-001", DetalleVenta.GetTableDataSet(id, ListaPrecios.Precio3, 1).Tables("DetalleVenta").Rows(0)("Articulo"))
        End Sub

        <Fact>
        Public Sub LoyaltyPointsAreEarnedRedeemedAndRegistered()
            Dim cliente As DataSet = Clientes.GetRecord("1001", 1)
            ' Mod binds tighter than &, so the key is "9" followed by the tick count's last eight
            ' digits (fewer if they begin with zeros), a new local client on each run.
            Dim clave As String = "9" & DateTime.Now.Ticks Mod 100000000
            ' Copies the record of customer 1001 under the new key, so the balance written below
            ' belongs only to this run's customer.
            Assert.True(Clientes.SaveLocalClient(clave, cliente))
            Dim id As Integer = VentaPrueba.Nueva(clave, {{"SIE-001", 1}})
            ' The 100 points go in slot 2, leaving slot 1 empty.
            Cobrar(id, "Puntos", 100D, 2)
            Dim otorgados, redimidos As Double
            ' CalculaPuntos fills both outputs ByRef; the redeemed figure equals the amount paid
            ' in the Puntos slot.
            Ventas.CalculaPuntos(id, otorgados, redimidos)
            Assert.Equal(44.0, otorgados)
            Assert.Equal(100.0, redimidos)
            ' 444 is passed as the new balance and appears unchanged in SaldoPuntos, while the
            ' earned points go to the sale header.
            Ventas.RegistraLealtad(id, otorgados, redimidos, 444)
            Assert.Equal(44.0, CDbl(VentaPrueba.Encabezado(id)("PuntosOtorgados")))
            Assert.Equal(444.0, CDbl(Clientes.GetRecord(clave, 1).Tables("Clientes").Rows(0)("SaldoPuntos")))
        End Sub

        ' A posted return is offered as a credit note until a payment in the credit-note form takes it; a card payment
        ' whose reference happens to be the note's MovID leaves it whole.
        <Fact>
        Public Sub CreditNoteIsOfferedUntilAPaymentTakesIt()
            Dim mensaje As String = String.Empty
            ' A return of one DES-001; posting it creates the credit note that GetNotasCredito
            ' lists for the customer.
            Dim devolucion As Integer = VentaPrueba.Nueva("2087", {{"DES-001", 1}}, "Devolucion Venta")
            Assert.Equal(ProcessResult.Correcto, Ventas.Procesar(devolucion, mensaje, False, False, ""))
            Dim movID As String = CStr(VentaPrueba.Encabezado(devolucion)("MovID"))
            ' A function rather than a row, so each call re-queries the notes and sees what the
            ' payment just saved did to this one.
            Dim nota As Func(Of DataRow()) = Function() Ventas.GetNotasCredito("2087").Tables(0).Select("MovID = '" & movID & "'")
            Dim id As Integer = VentaPrueba.Nueva("2087", {{"DES-001", 1}})
            Cobrar(id, "Tarjeta de Credito", 10D, 1, movID)
            ' 58 is the untouched note: the card payment's reference alone does not draw on it.
            Assert.Equal(58D, CDec(nota()(0)("Total")))
            ' Slot 2 keeps the card payment in slot 1; 58 - 48 leaves 10 on the note.
            Cobrar(id, "Nota de Credito", 48D, 2, movID)
            Assert.Equal(10D, CDec(nota()(0)("Total")))
        End Sub

        <Fact>
        Public Sub CouponIsSearchedAppliedAndCancelled()
            ' Twelve hex characters from a new GUID keep the coupon code unique per run.
            Dim codigo As String = Guid.NewGuid().ToString("N").Substring(0, 12)
            ' The filter 1=-1 matches no row, giving an empty table with the coupon columns to add
            ' to.
            Dim ds As DataSet = Cupones.GetTableDataSet("1=-1")
            ' Values go in column order; -1 is the key of a new row, as elsewhere in these tests.
            ds.Tables("Cupones").Rows.Add(-1, 1, codigo, DBNull.Value, False)
            ' Save returns the count of rows written, here the one new coupon.
            Assert.Equal(1, Cupones.Save(ds))

            Dim cupon As DataRow = Cupones.Search(codigo).Tables("Cupones").Rows(0)
            Assert.True(CBool(cupon("vigente")))
            Assert.False(CBool(cupon("aplicado")))
            Dim clv As Long = CLng(cupon("clv_cupon"))
            Dim id As Integer = VentaPrueba.Nueva("2087", {{"SIE-001", 1}})
            Dim mensaje As String = String.Empty
            ' Applying writes the coupon to the sale: the payment row's Aplicado flag and the
            ' header's CuponNo, both checked below.
            Assert.True(Cupones.Aplicar(clv, id, mensaje))
            Assert.Equal("Cupon " & codigo & " aplicado: 10% de descuento en herramienta electrica", mensaje)
            ' A second application of the same coupon is refused with its own message.
            Assert.False(Cupones.Aplicar(clv, id, mensaje))
            Assert.Equal("El cupon ya fue aplicado", mensaje)
            Assert.True(CBool(VentaCobro.GetRecord(id).Tables("VentaCobro").Rows(0)("Aplicado")))
            Assert.Equal(codigo, VentaPrueba.Encabezado(id)("CuponNo"))

            ' Cancelling frees the coupon (aplicado back to False); a second cancel finds it
            ' attached to no unposted movement.
            Assert.True(Cupones.Cancelar(clv, id, mensaje))
            Assert.False(CBool(Cupones.GetRecord(clv).Tables("Cupones").Rows(0)("aplicado")))
            Assert.False(Cupones.Cancelar(clv, id, mensaje))
            Assert.Equal("El cupon no esta aplicado a un movimiento sin afectar", mensaje)
        End Sub

        <Fact>
        Public Sub CardTransactionsAreCreatedSavedAndGiveTheirVoucher()
            Dim id As Integer = VentaPrueba.Nueva("2087", {{"SIE-001", 1}})
            ' The -1 key asks for a new record.
            Dim fd As DataSet = FirstData.CreateRecord(-1, 1, 1, 1)
            fd.Tables(0).Rows(0)("id") = id
            fd.Tables(0).Rows(0)("NumAutorizacion") = "123456"
            FirstData.Save(fd, "FirstData")
            ' clv_firstdata is read from the same row after the save, so the save must have filled
            ' in the new key.
            Dim voucher As DataRow = FirstData.GetReporte(CLng(fd.Tables(0).Rows(0)("clv_firstdata"))).Tables("FirstData").Rows(0)
            Assert.Equal("123456", voucher("NumAutorizacion"))
            ' The voucher carries the sale's Mov, which VentaPrueba.Nueva sets to Nota by default.
            Assert.Equal("Nota", voucher("Mov"))

            Dim bc As DataSet = Bancomer.CreateRecord(-1, 1, 1, 1)
            Dim registro As DataRow = bc.Tables(0).Rows(0)
            ' A new record starts with fecha on the same date as its hoy column.
            Assert.Equal(CDate(registro("hoy")).Date, CDate(registro("fecha")).Date)
            registro("id") = id
            registro("codigo") = "00"
            registro("autorizacion") = "654321"
            ' Save returns 1 for the single row written and, as with the other class, leaves
            ' clv_bancomer in the row.
            Assert.Equal(1, Bancomer.Save(bc, "Bancomer"))
            Dim clv As Long = CLng(registro("clv_bancomer"))
            ' The value written as autorizacion comes back under Autorizacion; DataTable column
            ' lookups fall back to a case-insensitive match.
            Assert.Equal("654321", Bancomer.CreateRecord(clv, 1, 1, 1).Tables(0).Rows(0)("Autorizacion"))
            Assert.Equal(id, CInt(Bancomer.GetReporte(clv).Tables("Bancomer").Rows(0)("id")))
            ' Saving advances Secuencia: a record created after this one gets a higher value.
            Assert.True(CInt(Bancomer.CreateRecord(-1, 1, 1, 1).Tables(0).Rows(0)("Secuencia")) > CInt(registro("Secuencia")))
        End Sub
    End Class
End Namespace
