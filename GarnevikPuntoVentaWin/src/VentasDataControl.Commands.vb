' Holds the sales document control's print, validation and line-editing commands. Print picks a
' Crystal Reports layout by movement type, may ask for authorisation, loads the report data from
' IVenta, then previews or prints it and prints card vouchers. Each of the validation functions
' returns True to let the operation go on, or False with the reason placed in strMensaje. The line
' routines write into the DetalleVenta table, recalculate each touched row with
' CalculateDetailTotals and then call CalculateTotals. The IArticulo field is rebuilt from the
' current header values before each article lookup, so prices follow the warehouse, price list,
' category and subtotal shown at that moment.
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Common.Logistics
Imports Garnevik.PuntoVenta.Library.Common.Inventory
Imports Garnevik.PuntoVenta.Library.Logistics
Imports Garnevik.PuntoVenta.Library.Inventory


Partial Public NotInheritable Class VentasDataControl
    Inherits Garnevik.PuntoVenta.Win.DataControl

    ''' <summary>
    ''' A PrintMode passed in is only a default, because invoice types below replace it.
    ''' AutomaticPrinting skips both the reprint authorisation and the card voucher printing.
    ''' </summary>
    Public Overrides Sub Print(Optional ByVal PrintMode As PrintModeEnum = PrintModeEnum.Preview, Optional ByVal AutomaticPrinting As Boolean = False)
        ' Cancelled documents stop here, before the wait cursor is set, so nothing needs to be
        ' restored.
        If DataRowView("Estatus") = "CANCELADO" Then
            ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("CannotPrint") & Space(1) & DataRowView("Estatus"), , ToolTipIcon.Warning)
            Return
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' FormatoFactura is the fallback layout for any movement type that the Select Case below
        ' does not list.
        Dim ReportName As String = My.Settings.FormatoFactura

        Select Case TipoMovimiento
            Case MovimientoVentas.Cotizacion
                ReportName = My.Settings.FormatoCotizacion
            Case MovimientoVentas.Devolucion
                ReportName = My.Settings.FormatoDevolucion
            Case MovimientoVentas.DevolucionParcial
                ReportName = My.Settings.FormatoDevolucion
            Case MovimientoVentas.NotaCargo
                ReportName = My.Settings.FormatoNota
            Case MovimientoVentas.Pedidos
                ReportName = My.Settings.FormatoPedido
            Case MovimientoVentas.Servicio
                ReportName = My.Settings.FormatoServicio
            ' Invoices always go straight to the printer, even when the caller asked for Preview.
            Case MovimientoVentas.Factura, MovimientoVentas.FacturaSaldo
                ReportName = My.Settings.FormatoFactura
                PrintMode = PrintModeEnum.ToPrinter
        End Select

        ' Only these types need an authorisation dialog before printing, and only when the print
        ' was started by hand.
        Select Case TipoMovimiento
            Case MovimientoVentas.Factura, _
                 MovimientoVentas.FacturaSaldo, _
                 MovimientoVentas.Devolucion, _
                 MovimientoVentas.DevolucionParcial, _
                 MovimientoVentas.Servicio

                If AutomaticPrinting = False Then
                    Dim Auth As New Garnevik.PuntoVenta.Win.frmAuthorize
                    With Auth
                        .Autorizacion = ControlApp.ControlApplication.AppResources.GetString("AuthorizationRequired")
                        .TipoAutorizacion = Utilities.TipoOperacion.Impresion
                        .id = PrimaryKey

                        Dim ret = .ShowDialog()

                        ' The empty Then branch means that every dialog result except Cancel lets
                        ' printing go on. Only Cancel aborts, with the CannotReprint message.
                        If ret <> System.Windows.Forms.DialogResult.Cancel Then
                        Else
                            ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("CannotReprint"), , ToolTipIcon.Warning)
                            Return
                        End If
                    End With
                End If
        End Select

        Try
            Dim reportDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument()

            ' The layout file is resolved relative to the configured ReportsPath. A missing file
            ' throws, and the Catch below shows the error.
            reportDocument.Load(System.IO.Path.Combine(My.Settings.ReportsPath, ReportName))

            ' The status is checked on this freshly loaded report data rather than on DataRowView.
            ' Row 0 of the Ventas table is assumed to exist.
            Dim dsVentas As DataSet = DirectCast(IVenta, IMovimiento).GetReporte(PrimaryKey)

            If dsVentas.Tables(Ventas.TableName).Rows(0).Item("Estatus") = "SINAFECTAR" Then
                ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("CannotPrintAffect"), , ToolTipIcon.Warning)
                Return
            End If

            reportDocument.SetDataSource(dsVentas)

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            ' Any PrintMode other than Preview or ToPrinter shows nothing, but voucher printing
            ' below still runs.
            Select Case PrintMode
                Case PrintModeEnum.Preview
                    Dim rvFactura As New frmReportPreview

                    rvFactura.crViewer.ReportSource = reportDocument
                    rvFactura.ShowDialog(DataRowView("Mov"))

                Case PrintModeEnum.ToPrinter
                    Dim NoCopias As Integer = My.Settings.NoCopias

                    ' When AskNoCopias is set, the dialog starts at the configured copy count, and
                    ' the user may change both the count and the printer. Cancel leaves the whole
                    ' method.
                    If My.Settings.AskNoCopias Then
                        With Me.PrintDialog1
                            .PrinterSettings.Copies = NoCopias
                            Dim ret As Windows.Forms.DialogResult = .ShowDialog()
                            If ret <> System.Windows.Forms.DialogResult.Cancel Then
                            Else
                                ' Establecer el cursor como una flecha.
                                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                                Exit Sub
                            End If
                            ' The copy count is read back from the dialog, so a count of 3 entered
                            ' there gives three print calls below.
                            NoCopias = .PrinterSettings.Copies
                            reportDocument.PrintOptions.PrinterName = .PrinterSettings.PrinterName
                        End With
                    End If

                    ' Each call prints a single copy, so NoCopias 2 sends two separate jobs. A
                    ' count of 0 prints nothing.
                    For I As Integer = 1 To NoCopias
                        reportDocument.PrintToPrinter(1, False, 0, 0)
                    Next
            End Select

            ''Agregamos impresion de vouchers de transacciones electronicas
            If Not AutomaticPrinting Then
                ' A null PinPad flag counts as False, so no vouchers are printed.
                If SqlValidators.doFalseIfDBNull(DataRowView("PinPad")) Then
                    Dim ICobro As IDataClass = CobroFactory.Create(My.Settings.OperationMode, My.Settings.WebServiceURL)
                    Dim reportData As DataSet = ICobro.GetRecord(PrimaryKey)

                    For Each dr As DataRow In reportData.Tables(VentaCobro.TableName).Rows
                        ' A payment record has five slots, Tipo1 to Tipo5, each paired with a
                        ' Referencia column. A slot whose Tipo is null or 0 is skipped.
                        For i As Integer = 1 To 5
                            If SqlValidators.doZeroIfDBNull(dr("Tipo" & i.ToString)) <> 0 Then
                                ' Only credit card slots print a voucher. Their reference is
                                ' converted to Long and handed to whichever card integration is
                                ' configured; any other Integracion value prints nothing.
                                If dr("Tipo" & i.ToString) = TipoFormaPago.Tarjeta_de_credito Then
                                    Select Case My.Settings.Integracion
                                        Case TipoIntegracion.Bancomer
                                            BancomerIntegration.PrintReceipt(CLng(dr("Referencia" & i.ToString)))
                                        Case TipoIntegracion.FirstData
                                            FirstDataIntegration.PrintReceipt(CLng(dr("Referencia" & i.ToString)), My.Settings.FirstCopiesVoucher)
                                    End Select
                                End If
                            End If
                        Next
                    Next
                End If
            End If
        Catch ex As Exception
            ' Errors from loading, printing or voucher printing all end up here as a balloon
            ' message. The cursor is reset just after.
            ControlApp.ControlApplication.BallonMsg(ex.Message, , ToolTipIcon.Error)
        End Try

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' OnCobroCommand does real work only while the document is SINAFECTAR; every other status
    ''' returns True straight away. On success it may also record loyalty points.
    ''' </summary>
    Private Function OnCobroCommand(ByRef strMensaje As String) As Boolean

        ' Pedidos and Cotizacion are never charged here.
        If DataRowView("Estatus") = "SINAFECTAR" Then
            Select Case TipoMovimiento
                Case MovimientoVentas.Pedidos, _
                     MovimientoVentas.Cotizacion
                    Return True
            End Select

            ' The payment form opens only when the terms label is empty or shows the default
            ' terms. Documents with other terms continue without a payment being captured.
            Select Case lblCondicion.Text
                Case String.Empty, ControlApp.ControlApplication.AppResources.GetString("TermsDefault")
                    Dim fCobro As New CobroDataForm
                    fCobro.SaldoPuntos = mLealtad.Saldo
                    ' The payment is recorded against this document's key. If the form reports
                    ' nothing saved, the check fails with IncorrectPayment.
                    Dim Actualizado As Boolean = fCobro.Edit(PrimaryKey, False, False, False, True)

                    If Not Actualizado Then
                        strMensaje = ControlApp.ControlApplication.AppResources.GetString("IncorrectPayment")
                        Return False
                    End If
            End Select

            ' Loyalty points are calculated after the payment, using the points granted and
            ' redeemed that mLealtad holds, and only when it reports Online.
            If mLealtad.Online Then
                CType(IVenta, ILealtad).CalculaPuntos(PrimaryKey, mLealtad.PuntosOtorgados, mLealtad.PuntosRedimidos)
            End If

            Return True
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' OnAutorizaAsociado requires a fingerprint match for associate customers on invoices, returns
    ''' and charge notes. Other customers and movement types pass at once.
    ''' </summary>
    Private Function OnAutorizaAsociado(ByRef strMensaje As String) As Boolean

        ' `Or` evaluates all five comparisons; the result is the same as OrElse because none of
        ' them has side effects.
        If _Categoria = CategoriaCliente.Asociado.ToString AndAlso (TipoMovimiento = MovimientoVentas.Factura Or TipoMovimiento = MovimientoVentas.FacturaSaldo Or _
                                                                    TipoMovimiento = MovimientoVentas.Devolucion Or TipoMovimiento = MovimientoVentas.DevolucionParcial Or TipoMovimiento = MovimientoVentas.NotaCargo) Then


            Dim DataSet As DataSet = DirectCast(ICliente, IAsociado).GetAsociado(_Cliente)
            ' With no associate row, and so no fingerprint data to compare, the check fails with
            ' AsociadoNoFingerPrint.
            If DataSet.Tables(Clientes.AsociadosTableName).Rows.Count > 0 Then
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                Dim fVerify As New frmVerifyFingerPrint
                With fVerify
                    .dsFingerPrint = DataSet
                    .TipoTableName = Clientes.AsociadosTableName
                    .PrimaryKeyName = Clientes.PrimaryKeyName
                    .lblNombre.Text = "Utilice el lector biometrico para capturar la huella del Asociado"
                End With
                ' Only DialogResult.OK counts as a verified identity; closing the dialog in any
                ' other way fails the check.
                If fVerify.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Return True
                Else
                    strMensaje = "No se pudo validar la identidad del Asociado correspondiente."
                    Return False
                End If
            Else
                strMensaje = ControlApp.ControlApplication.AppResources.GetString("AsociadoNoFingerPrint")
                Return False
            End If

        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' OnAutorizaFlete checks the shipping charge through ValidaFlete. When that charge is not
    ''' already valid, an authorisation is needed, and possibly a user allowed to authorise freight.
    ''' </summary>
    Private Function OnAutorizaFlete(ByRef strMensaje As String) As Boolean

        Dim dsFlete As DataSet = DirectCast(IVenta, ICobranza).ValidaFlete(PrimaryKey)
        Dim totalrows As Integer = dsFlete.Tables(Ventas.TableName).Rows.Count
        ' Exactly one row is expected. Zero rows, or more than one, fail with ErrorFreight.
        If totalrows = 1 Then
            Dim v As DataRow = dsFlete.Tables(Ventas.TableName).Rows(0)

            ' A null Validacion counts as not validated, so it leads to the authorisation dialog.
            If Not SqlValidators.doFalseIfDBNull(v("Validacion")) Then
                Dim f As New Garnevik.PuntoVenta.Win.frmAuthorize
                With f
                    ' The two placeholders are replaced with the amounts in the current culture's
                    ' currency format.
                    .Autorizacion = ControlApp.ControlApplication.AppResources.GetString("FreightAuthorization").Replace("<MontoEnvio>", Format(v("MontoEnvio"), "c")).Replace("<PrecioEnvio>", Format(v("PrecioEnvio"), "c"))
                    .TipoAutorizacion = TipoOperacion.Flete
                    .id = PrimaryKey

                    Dim result As Windows.Forms.DialogResult = .ShowDialog()
                    ' Cancelling the dialog fails with FreightNeedJustification. On OK, the user
                    ' who signed in the dialog is checked when the row asks for it.
                    If result = Windows.Forms.DialogResult.OK Then
                        'checkear que solo los usuarios jefes autoricen
                        If SqlValidators.doTrueIfDBNull(v("RequiereAutorizacion")) Then
                            ' A null RequiereAutorizacion counts as True, so the signing user must
                            ' then have autoriza_fletes.
                            If Not .Usuario.autoriza_fletes Then
                                strMensaje = ControlApp.ControlApplication.AppResources.GetString("FreightNeedAuthorization")
                                Return False
                            Else
                                Return True
                            End If
                        Else
                            Return True
                        End If
                    Else
                        strMensaje = ControlApp.ControlApplication.AppResources.GetString("FreightNeedJustification")
                        Return False
                    End If
                End With
            Else
                Return True
            End If

        Else
            strMensaje = ControlApp.ControlApplication.AppResources.GetString("ErrorFreight")
            Return False
        End If

    End Function

    ''' <summary>
    ''' CheckGeneraMovimiento asks which movement a pending document should generate. It writes back
    ''' through GeneraMov, or sets strMensaje when the user cancels.
    ''' </summary>
    Private Sub CheckGeneraMovimiento(ByRef strMensaje As String, ByRef GeneraMov As String)
        ' Types other than Pedidos, Cotizacion and Servicio return without touching strMensaje or
        ' GeneraMov.
        Select Case TipoMovimiento
            Case MovimientoVentas.Pedidos, MovimientoVentas.Cotizacion, MovimientoVentas.Servicio
            Case Else
                Exit Sub
        End Select

        'Si el documento de Cotizacion podria generar un pedido o una factura,
        'Si el Pedido al cobrarse genera una factura
        Dim Estatus As Object = DataRowView("Estatus")
        ' Estatus is an Object, so these comparisons are late bound. Any status other than
        ' PENDIENTE or CONFIRMAR leaves both ByRef arguments unchanged.
        If Estatus = "PENDIENTE" _
           OrElse Estatus = "CONFIRMAR" Then
            Dim fGenerar As New frmOpcionesProcesar

            With fGenerar
                .SetPermissions()
                ' The option to generate a Pedido is offered only when the source document is a
                ' Cotizacion.
                .ShowPedido = TipoMovimiento = MovimientoVentas.Cotizacion
                .ShowDialog()

                ' A cancelled dialog sets the message and leaves GeneraMov as the caller passed
                ' it.
                Select Case .Resultado
                    Case GenerarResult.Cancelar
                        strMensaje = ControlApp.ControlApplication.AppResources.GetString("ValidationGenerateMov")
                    Case Else
                        GeneraMov = .GeneraMov
                End Select

            End With
        End If

    End Sub

    ''' <summary>
    ''' Forwards to the movement service using this document's key.
    ''' </summary>
    Public Overrides Function GetFromOrigen() As String
        Return DirectCast(IVenta, IMovimiento).GetFromOrigen(PrimaryKey)
    End Function

    ''' <summary>
    ''' AddDetalleVenta adds one unit of an article. A new line is created when none exists, and an
    ''' existing line's quantity is raised by one.
    ''' </summary>
    Private Sub AddDetalleVenta(ByVal Articulo As String)
        ' The article key is matched exactly. The number of live rows found decides between a new
        ' line and an existing one.
        Dim drows() As DataRow = DataSet.Tables(DetalleVenta.TableName).Select(Articulos.PrimaryKeyName & "='" & Articulo & "'")
        Select Case drows.Length
            Case 0
                ' IArticulo is rebuilt from the current warehouse, price list, category, branch
                ' and subtotal, so the new line gets prices for those values. Row 0 of the lookup
                ' is assumed to exist.
                IArticulo = ArticuloFactory.Create(My.Settings.OperationMode, _Almacen, ListaPreciosMov, _Categoria, My.Settings.Sucursal, My.Settings.WebServiceURL, numSubtotal.Value)

                Dim DSArticulo As DataSet = IArticulo.GetRecord(Articulo)
                Dim DRArticulo As DataRow = DSArticulo.Tables(Articulos.TableName).Rows(0)


                ' Once the grid holds NoPartidas rows, the line is refused with a warning, but
                ' totals are still recalculated below.
                If GridEX.RowCount < My.Settings.NoPartidas Then
                    Dim vdrow As DataRow = DataSet.Tables(DetalleVenta.TableName).NewRow

                    vdrow("ID") = PrimaryKey
                    ' On an empty table MAX returns DBNull, which counts as 0, so the first line
                    ' gets RenglonID 1.
                    vdrow("RenglonID") = SqlValidators.doZeroIfDBNull(DataSet.Tables(DetalleVenta.TableName).Compute("MAX(RenglonID)", "")) + 1
                    ' Renglon is RenglonID times 2048, so RenglonID 3 gives 6144.
                    vdrow("Renglon") = vdrow("RenglonID") * 2048

                    vdrow("Cantidad") = 1
                    vdrow("Disponible") = DRArticulo("Disponible")

                    vdrow("Articulo") = Trim(Articulo)
                    vdrow("Descripcion") = DRArticulo("Descripcion")
                    vdrow("Codigo") = DRArticulo("Codigo")

                    vdrow("Familia") = DRArticulo("Familia")
                    vdrow("Peso") = DRArticulo("Peso")
                    vdrow("Categoria") = DRArticulo("Categoria")

                    vdrow("Sucursal") = DRArticulo("Sucursal")
                    vdrow("SucursalAlmacen") = DRArticulo("SucursalAlmacen")

                    vdrow("PrecioLista") = DRArticulo("PrecioLista")
                    vdrow("PrecioListaNeto") = DRArticulo("PrecioListaNeto")
                    ' The commission percentage comes from the selected row of cmbComision. With
                    ' nothing selected, or a null Porcentaje, prices are not scaled.
                    Dim PorcComision As Double = 0
                    If cmbComision.SelectedIndex <> -1 Then
                        cmbComision.DropDownList.Row = cmbComision.SelectedIndex
                        PorcComision = CType(Utilities.SqlValidators.doZeroIfDBNull(cmbComision.DropDownList.GetRow.Cells("Porcentaje").Value), Double)
                    End If

                    ' A positive discount in lblDescuento.Tag switches the line to list prices. In
                    ' both branches the commission scales the price: PrecioLista 100 with
                    ' Porcentaje 5 gives Precio 105.
                    If lblDescuento.Tag > 0.0 Then
                        vdrow("Precio") = DRArticulo("PrecioLista") * (1 + (PorcComision / 100))
                        vdrow("PrecioNeto") = DRArticulo("PrecioListaNeto") * (1 + (PorcComision / 100))
                    Else
                        vdrow("Precio") = DRArticulo("Precio") * (1 + (PorcComision / 100))
                        vdrow("PrecioNeto") = DRArticulo("PrecioNeto") * (1 + (PorcComision / 100))
                    End If

                    vdrow("PrecioUsuario") = DRArticulo("PrecioUsuario")
                    vdrow("PrecioUsuarioNeto") = DRArticulo("PrecioUsuarioNeto")

                    vdrow("PrecioAsociado") = DRArticulo("PrecioAsociado")
                    vdrow("PrecioAsociadoNeto") = DRArticulo("PrecioAsociadoNeto")

                    vdrow("DescuentoLinea") = DRArticulo("DescuentoLinea")
                    vdrow("PermiteDescuento") = DRArticulo("PermiteDescuento")

                    vdrow("PuntosAsociado") = DRArticulo("PuntosAsociado")
                    vdrow("PuntosUsuario") = DRArticulo("PuntosUsuario")

                    vdrow("Impuesto") = DRArticulo("Impuesto")
                    vdrow("CambiaPrecio") = DRArticulo("CambiaPrecio")

                    ' Line totals are computed before the row joins the table, so the row is added
                    ' with its totals already set.
                    CalculateDetailTotals(vdrow)
                    DataSet.Tables(DetalleVenta.TableName).Rows.Add(vdrow)

                    GridEX.MoveLast()
                    GridEX.EnsureVisible()
                Else
                    ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("ValidationLimitItems").Replace("<Partidas>", My.Settings.NoPartidas.ToString()), , ToolTipIcon.Warning)
                End If

            ' For an existing line, only live row states get the extra unit and the line
            ' recalculation.
            Case 1
                Dim vdrow As DataRow = drows(0)
                Select Case vdrow.RowState
                    Case DataRowState.Added, DataRowState.Unchanged, DataRowState.Modified
                        With vdrow
                            .Item("Cantidad") = .Item("Cantidad") + 1
                            CalculateDetailTotals(vdrow)
                        End With
                End Select
            ' More than one line for the same article is reported as an error, and the method
            ' leaves without recalculating totals.
            Case Else
                ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("ErrorItems"), , ToolTipIcon.Error)
                Exit Sub
        End Select


        ' Header totals are recalculated after either a new line or a quantity change.
        CalculateTotals()

    End Sub

    ''' <summary>
    ''' The line menu, on the current line: delete it, its article's kardex and stock, a price from
    ''' the price selector, or its trade-in price for an old tool handed in.
    ''' </summary>
    Private Sub CommandManagerVentas_CommandClick(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CommandManagerVentas.CommandClick
        ' Commands act only on a data record. Group or header rows, or no current row, do nothing.
        If GridEX.GetRow() Is Nothing OrElse GridEX.GetRow().RowType <> Janus.Windows.GridEX.RowType.Record Then Exit Sub
        Dim vdrow As DataRow = CType(GridEX.GetRow().DataRow, DataRowView).Row

        Select Case e.Command.Key
            Case cmdEliminar.Key
                ' The grid removes the line itself, and no totals are recalculated in this branch.
                GridEX.Delete()

            Case cmdKardex.Key
                Dim frmKardex As New frmKardexArticulo
                With frmKardex
                    .Articulo = vdrow("Articulo")
                    .Almacen = _Almacen
                    .Cantidad = CInt(vdrow("Cantidad"))
                    .ShowKardex()
                End With

            Case cmdPriceSelector.Key
                ' The article is looked up again with the current header values, so the price
                ' selector sees prices for this customer and subtotal.
                IArticulo = ArticuloFactory.Create(My.Settings.OperationMode, _Almacen, ListaPreciosMov, _Categoria, My.Settings.Sucursal, My.Settings.WebServiceURL, numSubtotal.Value)
                Dim frmPrecios As New frmPriceSelector
                frmPrecios.drArticulo = IArticulo.GetRecord(vdrow("Articulo")).Tables(Articulos.TableName).Rows(0)
                If frmPrecios.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    vdrow("Precio") = frmPrecios.Precio
                    ' The net price adds the line's tax percentage: Precio 200 with Impuesto 16
                    ' gives 232. A null Impuesto gives 200.
                    vdrow("PrecioNeto") = frmPrecios.Precio * (1 + SqlValidators.doZeroIfDBNull(vdrow("Impuesto")) / 100)
                    CalculateDetailTotals(vdrow)
                    CalculateTotals()
                End If

            Case cmdRenewOld.Key
                IArticulo = ArticuloFactory.Create(My.Settings.OperationMode, _Almacen, ListaPreciosMov, _Categoria, My.Settings.Sucursal, My.Settings.WebServiceURL, numSubtotal.Value)
                Dim dsTradeIn As DataSet = DirectCast(IArticulo, ITradeIn).GetTradeIn(vdrow("Articulo"), My.Settings.Sucursal)
                ' Only an article with a trade-in price can be renewed.
                If dsTradeIn.Tables("TradeIn").Rows.Count = 0 Then Exit Sub
                ' The brand list is loaded before the data source is set. A confirmed trade-in
                ' replaces the price the same way as the price selector and stores the handed-in
                ' quantity, brand and SKU on the line.
                Dim frmRenueva As New frmTradeIn
                ControlApp.LoadCombo(frmRenueva.cmbMarcas, ControlApp.ControlApplication.Catalogos.GetCatalog(CatalogoEnum.MarcasTradeIn), "Marca", "Marca")
                frmRenueva.DataSource = dsTradeIn
                If frmRenueva.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    vdrow("Precio") = frmRenueva.Precio
                    vdrow("PrecioNeto") = frmRenueva.Precio * (1 + SqlValidators.doZeroIfDBNull(vdrow("Impuesto")) / 100)
                    vdrow("trd_Cantidad") = frmRenueva.Cantidad
                    vdrow("trd_Marca") = frmRenueva.Marca
                    vdrow("trd_SKU") = frmRenueva.SKU
                    CalculateDetailTotals(vdrow)
                    CalculateTotals()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The invoice being returned, picked from the customer's posted invoices; the text typed in
    ''' txtFacturaDevolucion starts the search.
    ''' </summary>
    Private Sub cmdFacturaDevolucion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFacturaDevolucion.Click
        ' The lookup is unavailable while the document is read-only.
        If Not AllowEdit Then Exit Sub
        ' The customer's key stays out of the filter's SQL text: the other customers' invoices are dropped here.
        Dim dsFacturas As DataSet = IVenta.GetDataSet("Mov IN ('Factura', 'Factura Electronica') AND Estatus = 'CONCLUIDO'")
        ' Select() returns an array copy of the rows, so removing rows inside this loop does not
        ' disturb the iteration. The customer match ignores case.
        For Each drFactura As DataRow In dsFacturas.Tables(Ventas.TableName).Select()
            If Not String.Equals(_Cliente, drFactura("Cliente").ToString(), StringComparison.OrdinalIgnoreCase) Then dsFacturas.Tables(Ventas.TableName).Rows.Remove(drFactura)
        Next
        ' When none of the posted invoices belong to this customer, a warning is shown and the
        ' search form does not open.
        If dsFacturas.Tables(Ventas.TableName).Rows.Count = 0 Then
            ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("NonExistingInvoice"), "", ToolTipIcon.Warning)
            Exit Sub
        End If

        Dim FrmSearch As New VentasSearchForm
        With FrmSearch
            .SearchMode = SearchModes.Incremental
            .CanAddNew = False
            ' The typed text seeds an incremental search on MovID. The chosen invoice's key is
            ' written back only when a result is picked.
            If .Search(dsFacturas, Ventas.TableName, "MovID", txtFacturaDevolucion.Text.Trim) Then
                txtFacturaDevolucion.Text = .ResultKey
            End If
        End With
    End Sub

    ''' <summary>
    ''' CalculatePrices reprices every live line for the given customer category. Lines whose
    ''' CambiaPrecio is true keep their price, and any price set earlier through the line menu is
    ''' replaced on the other lines.
    ''' </summary>
    Private Sub CalculatePrices(ByVal Categoria As String)

        For Each vdrow As DataRow In DataSet.Tables(DetalleVenta.TableName).Rows
            Select Case vdrow.RowState
                Case DataRowState.Added, DataRowState.Unchanged, DataRowState.Modified
                    ' The commission is re-read from cmbComision for each line, so every repriced
                    ' line uses the same percentage.
                    If Not vdrow("CambiaPrecio") Then
                        Dim PorcComision As Double = 0
                        If cmbComision.SelectedIndex <> -1 Then
                            cmbComision.DropDownList.Row = cmbComision.SelectedIndex
                            PorcComision = CType(Utilities.SqlValidators.doZeroIfDBNull(cmbComision.DropDownList.GetRow.Cells("Porcentaje").Value), Double)
                        End If

                        ' A positive discount means list prices, as in AddDetalleVenta.
                        If lblDescuento.Tag > 0.0 Then
                            vdrow("Precio") = vdrow("PrecioLista") * (1 + (PorcComision / 100))
                            vdrow("PrecioNeto") = vdrow("PrecioListaNeto") * (1 + (PorcComision / 100))
                        Else

                            ' The UserCategory resource text selects user prices; any other
                            ' category text selects associate prices.
                            vdrow("Precio") = IIf(Categoria = ControlApp.ControlApplication.AppResources.GetString("UserCategory"), vdrow("PrecioUsuario"), vdrow("PrecioAsociado"))
                            vdrow("PrecioNeto") = IIf(Categoria = ControlApp.ControlApplication.AppResources.GetString("UserCategory"), vdrow("PrecioUsuarioNeto"), vdrow("PrecioAsociadoNeto"))
                            ' Associate pricing clears the line discount to DBNull, while user
                            ' pricing keeps the stored discount.
                            vdrow("DescuentoLinea") = IIf(Categoria = ControlApp.ControlApplication.AppResources.GetString("UserCategory"), vdrow("Descuentolinea"), DBNull.Value)

                            ' The commission is applied after the category price: PrecioUsuario 80
                            ' with Porcentaje 10 gives 88.
                            vdrow("Precio") *= (1 + (PorcComision / 100))
                            vdrow("PrecioNeto") *= (1 + (PorcComision / 100))
                        End If

                        CalculateDetailTotals(vdrow)
                    End If
            End Select
        Next

        ' Header totals are recalculated once, after every line has been repriced.
        CalculateTotals()

    End Sub
End Class
