Imports System.Windows.Forms
Imports Garnevik.PuntoVenta.Library.Common.Logistics
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Win
Imports Settings = Garnevik.PuntoVenta.Win.My.MySettings

Namespace Win
    ''' <summary>The sale screen (VentasDataForm, VentasDataControl) as the sales list opens it after logging in.</summary>
    Public Class VentasDataFormTests

        ''' <summary>Logged in as admin in the mode given, on the sales list; the station's warehouse set.</summary>
        Private Shared Function OpenSales(mode As OperationMode) As VentasGridEXView
            ' Both settings are written before Ui.Start, so the program starts in the mode under
            ' test and with the station's warehouse already set; CloseSales puts them back
            ' afterwards.
            Settings.Default.OperationMode = mode
            Settings.Default.AlmacenPrimario = "ALM01"
            Dim main As frmMain = Ui.Start()
            ' The view after start must be the login dashboard, or the cast fails. LogIn returns
            ' only once cmdLogin is enabled again, which means the login has answered.
            Ui.LogIn(DirectCast(main.CurrentContentView, LoginDashboardView), "admin", "admin")
            ' Choosing the sales folder replaces the content view with the sales list. The cast
            ' below fails if any other view comes up.
            main.CurrentFolder = ControlApp.RootFolder.LogisticsFolder.Folders(GetType(PuntoVentaFolder))
            Return DirectCast(main.CurrentContentView, VentasGridEXView)
        End Function

        ''' <summary>
        ''' Runs in every test's Finally block. It closes the main form and restores Remoto and an
        ''' empty warehouse, so the next test starts from the same settings whatever this one
        ''' changed.
        ''' </summary>
        Private Shared Sub CloseSales()
            ControlApp.MainForm.Close()
            Settings.Default.OperationMode = OperationMode.Remoto
            Settings.Default.AlmacenPrimario = ""
        End Sub

        Private Shared Sub Add(c As VentasDataControl, code As String)
            ' Typing the code and then sending Enter through OnKeyDown is how a line is added.
            ' Nothing is added until the KeyDown handlers run.
            c.txtArticulo.Text = code
            Ui.Press(c.txtArticulo, Keys.Enter)
        End Sub

        Private Shared Function Lines(c As VentasDataControl) As String()
            ' Select() with no filter returns the current rows in table order and leaves out
            ' deleted ones. So a line removed with cmdEliminar drops out of the array. Each entry
            ' reads "Articulo Cantidad Importe", for example "DES-001 1 50".
            Return c.DataSet.Tables("DetalleVenta").Select().Select(Function(r) CStr(r("Articulo") & " " & r("Cantidad") & " " & r("Importe"))).ToArray()
        End Function

        ' A ticket: codes typed in txtArticulo (an unknown one adds nothing and says so), a quantity changed in the grid,
        ' a line deleted from its menu, the totals after each; processed with a coupon applied and deleted, then a cash
        ' payment, the list shows it CONCLUIDO. An unposted sale saved on other terms opens from the list with them.
        <Theory>
        <InlineData(OperationMode.Local)>
        <InlineData(OperationMode.Remoto)>
        Public Sub TicketByCodePaidInCash(mode As OperationMode)
            Ui.Run(Sub()
                       Dim view As VentasGridEXView = OpenSales(mode)
                       Try
                           Dim id As String = Nothing
                           ' Ui.Answer only polls for the dialog, so it has to be registered
                           ' before the call that opens it. Here that call is Ui.Click(view,
                           ' "cmdNota") below, and the handler runs while that dialog is modal.
                           Ui.Answer(Of VentasDataForm)(
                               Sub(f)
                                   Dim c As VentasDataControl = f.VentasDataControl1
                                   Add(c, "NO-EXISTE")
                                   ' An unknown code adds no row. Its message appears as a tray
                                   ' balloon with the code appended. Ui.Balloon also closes the
                                   ' balloons it reads, so later reads see only new ones.
                                   Assert.Equal(Ui.Message("NoItemsWithCriteria") & " NO-EXISTE", Ui.Balloon())
                                   Add(c, "DP-14")
                                   Add(c, "7500000000042")
                                   Assert.Equal({"DES-001 1 50", "LIJ-001 1 800"}, Lines(c))
                                   ' 850 is the sum of the two lines, 50 + 800.
                                   Assert.Equal(850D, c.numImporte.Value)

                                   ' The quantity is edited in the DataGridView inside GridEX.
                                   ' EndEdit commits the cell, and the line and totals are
                                   ' recalculated from that value.
                                   Dim grid As DataGridView = c.GridEX.Controls.OfType(Of DataGridView)().First()
                                   c.GridEX.Row = 0
                                   grid.CurrentCell = grid.Rows(0).Cells("Cantidad")
                                   grid.BeginEdit(True)
                                   grid.EditingControl.Text = "3"
                                   grid.EndEdit()
                                   ' Quantity 3 at 50 each gives 150, so the subtotal is 150 + 800
                                   ' = 950. With tax of 152, the total is 1102.
                                   Assert.Equal({"DES-001 3 150", "LIJ-001 1 800"}, Lines(c))
                                   Assert.Equal({950D, 152D, 1102D}, {c.numImporte.Value, c.numImpuestos.Value, c.numTotal.Value})

                                   c.GridEX.Row = 1
                                   ' The context menu acts on the current row, so Row is set to 1
                                   ' first to delete the LIJ-001 line.
                                   Ui.MenuClick(c.GridEX, "cmdEliminar")
                                   Assert.Equal({"DES-001 3 150"}, Lines(c))
                                   ' Only the 150 line is left, and 174 is that amount with its
                                   ' tax.
                                   Assert.Equal(174D, c.numTotal.Value)

                                   c.cmbAgente.Value = "A001"
                                   Ui.Answer(Of CobroDataForm)(Sub(cobro)
                                                                   cobro.CobroDataControl1.txtCupon.Text = "CUPON-0001"
                                                                   cobro.CobroDataControl1.cmdApply.PerformClick()
                                                                   ' This Reply is registered before cmdDeleteCupon. It
                                                                   ' answers the Yes/No box that the deletion raises.
                                                                   Ui.Reply("Yes")
                                                                   cobro.CobroDataControl1.cmdDeleteCupon.PerformClick()
                                                                   Assert.Equal("Cupon CUPON-0001 cancelado", cobro.CobroDataControl1.lblAplicacion.Text)
                                                                   cobro.CobroDataControl1.numImporte.Value = 200
                                                                   cobro.CobroDataControl1.cmdAdd.PerformClick()
                                                                   ' This one is registered before cmdSave and answers
                                                                   ' the box the save shows with No.
                                                                   Ui.Reply("No")
                                                                   Ui.Command(cobro, "commandManager", "cmdSave")
                                                               End Sub)
                                   ' cmdProcess opens the payment dialog answered above.
                                   ' PrimaryKey is read afterwards so the list can find this sale
                                   ' by its ID.
                                   Ui.Command(f, "commandManager", "cmdProcess")
                                   id = c.PrimaryKey
                               End Sub)
                           Ui.Click(view, "cmdNota")
                           With view.VentasFilterControl1
                               ' Filtering to today's Nota movements and searching reloads the
                               ' grid's DataSource. Single() fails if the sale is missing or
                               ' matched twice.
                               .dteFecha.BindableValue = Date.Today
                               .cmbTipoMovimiento.Value = "Nota"
                               .cmdSearch.PerformClick()
                           End With
                           Assert.Equal("CONCLUIDO", view.DataSource.Tables("Ventas").Select("ID = " & id).Single()("Estatus"))

                           ' An unposted sale saved on other terms than the default opens from the list with its own terms.
                           Dim credito As Integer = Logistics.VentaPrueba.Nueva("2087", {{"DES-001", 1}}, condicion:="Credito 30 dias")
                           ' The search runs again so the newly created sale is in the list before
                           ' it is selected and opened.
                           view.VentasFilterControl1.cmdSearch.PerformClick()
                           view.GridSelectedItem = CStr(credito)
                           Dim condicion As String = Nothing
                           ' This handler is registered before view.Edit opens the form. It reads
                           ' the terms label and then cancels, so Edit returns and the value can
                           ' be checked.
                           Ui.Answer(Of VentasDataForm)(Sub(f)
                                                            condicion = f.VentasDataControl1.lblCondicion.Text
                                                            Ui.Command(f, "commandManager", "cmdCancel")
                                                        End Sub)
                           view.Edit()
                           Assert.Equal("Credito 30 dias", condicion)
                       Finally
                           CloseSales()
                       End Try
                   End Sub)
        End Sub

        ' A ticket paid in parts, two by card on the Bancomer pin pad and three in other forms, then cancelled with a
        ' supervisor's authorization: the pin pad reverses the card payments and the list shows the ticket CANCELADO.
        <Fact>
        Public Sub CardTicketCancelled()
            Ui.Run(Sub()
                       Dim view As VentasGridEXView = OpenSales(OperationMode.Local)
                       ' The integration is switched on after the program has started and is reset
                       ' in Finally before CloseSales.
                       Settings.Default.Integracion = TipoIntegracion.Bancomer
                       Try
                           Dim id As String = Nothing
                           Ui.Answer(Of VentasDataForm)(
                               Sub(f)
                                   Add(f.VentasDataControl1, "DP-14")
                                   f.VentasDataControl1.cmbAgente.Value = "A001"
                                   Ui.Answer(Of CobroDataForm)(Sub(cobro)
                                                                   ' Two card charges, a cheque and a debit card take slots 1 to 4; the rest in cash goes to slot 5.
                                                                   For Each pago In {("Tarjeta de Credito", 10), ("Tarjeta de Credito", 10), ("Cheque", 10), ("Tarjeta de Debito", 10), ("Efectivo", 18)}
                                                                       cobro.CobroDataControl1.cmbFormaPago.Value = pago.Item1
                                                                       cobro.CobroDataControl1.txtReferencia.Text = "4711"
                                                                       cobro.CobroDataControl1.numImporte.Value = pago.Item2
                                                                       cobro.CobroDataControl1.cmdAdd.PerformClick()
                                                                   Next
                                                                   ' Row 0 of VentaCobro holds the payments in numbered
                                                                   ' column pairs, FormaCobroN and ImporteN. The fifth
                                                                   ' payment, 18 in cash, lands in pair 5. The parts
                                                                   ' add up to 10 × 4 + 18 = 58.
                                                                   Dim slots As DataRow = cobro.CobroDataControl1.DataSet.Tables("VentaCobro").Rows(0)
                                                                   Assert.Equal(New Object() {"Efectivo", 18D}, {slots("FormaCobro5"), slots("Importe5")})
                                                                   Ui.Command(cobro, "commandManager", "cmdSave")
                                                               End Sub)
                                   ' This answers, with No, the box that processing raises.
                                   Ui.Reply("No")
                                   Ui.Command(f, "commandManager", "cmdProcess")
                                   id = f.VentasDataControl1.PrimaryKey
                               End Sub)
                           Ui.Click(view, "cmdNota")
                           ' Show-all, followed by a search, makes sure the processed ticket is
                           ' listed and can be selected by its ID.
                           view.VentasFilterControl1.chkShowAll.Checked = True
                           view.VentasFilterControl1.cmdSearch.PerformClick()
                           view.GridSelectedItem = id
                           Ui.Answer(Of VentasDataForm)(
                               Sub(f)
                                   ' The authorization dialog and the Yes confirmation are both
                                   ' registered before cmdDelete, which raises them in turn.
                                   Ui.Answer(Of frmAuthorize)(Sub(a)
                                                                  a.txtLogin.Text = "admin"
                                                                  a.txtPassword.Text = "admin"
                                                                  a.txtMotivo.Text = "prueba"
                                                                  a.cmdOK.PerformClick()
                                                              End Sub)
                                   Ui.Reply("Yes")
                                   Ui.Command(f, "commandManager", "cmdDelete")
                                   ' The single-line If covers both statements. Only if the form
                                   ' is still open after the delete is a No reply queued and the
                                   ' form cancelled, so that view.Edit returns.
                                   If f.Visible Then Ui.Reply("No") : Ui.Command(f, "commandManager", "cmdCancel")
                               End Sub)
                           view.Edit()
                           ' Searching again reloads the list, so the row shows the status written
                           ' by the cancellation.
                           view.VentasFilterControl1.cmdSearch.PerformClick()
                           Assert.Equal("CANCELADO", view.DataSource.Tables("Ventas").Select("ID = " & id).Single()("Estatus"))
                       Finally
                           Settings.Default.Integracion = TipoIntegracion.NoIntegrado
                           CloseSales()
                       End Try
                   End Sub)
        End Sub

        ' A card payment on the First Data component (its stand-in): the approved transaction's record holds its values,
        ' and the voucher reads them back with the sale. Asked from the payment screen before any, the last transaction
        ' shows as declined.
        <Theory>
        <InlineData(OperationMode.Local)>
        <InlineData(OperationMode.Remoto)>
        Public Sub FirstDataPaymentSavesItsRecord(mode As OperationMode)
            Ui.Run(Sub()
                       OpenSales(mode)
                       ' The component runs as a separate process with its output redirected.
                       ' ReadLine blocks until it writes its first line, so no payment is sent to
                       ' it before then.
                       Dim component As Process = Process.Start(New ProcessStartInfo("mono", "FirstDataComponent.exe") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                       Try
                           component.StandardOutput.ReadLine()
                           ' The last transaction asked for on the payment screen before there is any: the dialog shows it declined.
                           Settings.Default.Integracion = TipoIntegracion.FirstData
                           Dim resultado As String = Nothing
                           ' Registered before the CobroDataForm.Edit call below opens the dialog.
                           ' Inside it, the transaction dialog is answered before cmdFirstData
                           ' shows it. Its result is kept, and then both dialogs are cancelled.
                           Ui.Answer(Of CobroDataForm)(Sub(cobro)
                                                           Ui.Answer(Of frmFirstDataTxn)(Sub(txn)
                                                                                             resultado = txn.lblResultado.Text
                                                                                             txn.cmdCancelar.PerformClick()
                                                                                         End Sub)
                                                           Ui.Command(cobro, "commandManager", "cmdFirstData")
                                                           Ui.Command(cobro, "commandManager", "cmdCancel")
                                                       End Sub)
                           Call New CobroDataForm().Edit(CStr(Logistics.VentaPrueba.Nueva("2087", {{"DES-001", 1}})), False, False, False, True)
                           ' The result is checked only after Edit has returned. No transaction
                           ' has been made yet at this point.
                           Assert.Equal("15  - DECLINADA", resultado)

                           Dim pago As New FirstDataIntegration(TipoOperacionPinPad.Venta, Logistics.VentaPrueba.Nueva("2087", {{"DES-001", 1}}), 58.5)
                           ' pago.Message is shown if the request fails.
                           Assert.True(pago.sendRequest(), pago.Message)
                           Assert.True(pago.SaveRequest())
                           Dim voucher As DataRow = FirstData.GetReporte(pago.clv_firstdata).Tables("FirstData").Rows(0)
                           ' The voucher read back through clv_firstdata must match the
                           ' authorization number and PAN of the approved transaction. The amount
                           ' 58.5 comes back as "5850", in hundredths, and the movement is Nota.
                           Assert.Equal({pago.Num_autorizacion.Value, pago.Pan.Value, "5850", "Nota"}, {voucher("NumAutorizacion"), voucher("Pan"), voucher("MontoTotal"), voucher("Mov")})
                       Finally
                           ' The component is killed if still running, so no process outlives the
                           ' test.
                           If Not component.HasExited Then component.Kill()
                           Settings.Default.Integracion = TipoIntegracion.NoIntegrado
                           CloseSales()
                       End Try
                   End Sub)
        End Sub
        ' Points (the redemption form of payment) are taken once the redeeming employee's fingerprint verifies: the
        ' seed's employee 1, finger "Indice derecho"; the payment's reference is the employee.
        <Fact>
        Public Sub PointsPaidAfterTheStaffFingerprintVerifies()
            Ui.Run(Sub()
                       OpenSales(OperationMode.Local)
                       Try
                           Ui.Answer(Of CobroDataForm)(Sub(cobro)
                                                           ' The fingerprint dialog is answered before the
                                                           ' points payment raises it. The Reply is registered
                                                           ' before the verification button is clicked; it
                                                           ' types "Indice derecho" into the input box titled
                                                           ' "Lector de huellas" and confirms with OK.
                                                           Ui.Answer(Of frmVerifyFingerPrint)(Sub(huella)
                                                                                                  Ui.Reply("OK", "Lector de huellas", "Indice derecho")
                                                                                                  huella.VerificationControl1.Controls.OfType(Of Button)().Single().PerformClick()
                                                                                              End Sub)
                                                           cobro.CobroDataControl1.cmbFormaPago.Value = "Puntos"
                                                           cobro.CobroDataControl1.numImporte.Value = 58
                                                           cobro.CobroDataControl1.cmdAdd.PerformClick()
                                                           Dim pago As DataRow = cobro.CobroDataControl1.DataSet.Tables("VentaCobro").Rows(0)
                                                           ' The points payment goes to slot 1, and its
                                                           ' reference is the verified employee, 1.
                                                           Assert.Equal({"Puntos", "1"}, {pago("FormaCobro1"), pago("Referencia1")})
                                                           Ui.Command(cobro, "commandManager", "cmdSave")
                                                       End Sub)
                           ' Edit has to return True. A points balance of 100 covers the 58 taken
                           ' in points.
                           Assert.True(New CobroDataForm With {.SaldoPuntos = 100}.Edit(CStr(Logistics.VentaPrueba.Nueva("1001", {{"DES-001", 1}})), False, False, False, True))
                       Finally
                           CloseSales()
                       End Try
                   End Sub)
        End Sub
    End Class
End Namespace
