' Loads, checks, saves, processes and cancels one sales movement on the sales data form.
' SetBinding binds the header controls to the Ventas row and works out TipoMovimiento from the
' stored Mov text. It also decides from Estatus whether the record can be edited. ValidateData
' writes header values back and applies per-movement rules, and SaveData hands the whole DataSet,
' header and detail, to IVenta. ProcessData runs a fixed chain of checks, collection and
' processing. DeleteRow cancels after authorization and first reverses any payment-terminal
' charges. TipoMovimiento, ListaPreciosMov, IVenta and mLealtad are shared by these methods;
' SetBinding sets ListaPreciosMov and, for existing records, TipoMovimiento.
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Partial Public NotInheritable Class VentasDataControl
    Inherits Garnevik.PuntoVenta.Win.DataControl

    ''' <summary>
    ''' Adds the control bindings first and loads the combos, then branches on EditMode. After the
    ''' branch, the price list, status bar and control visibility are set for both modes.
    ''' ProcessData calls this again after a failed collection to redisplay the reloaded record.
    ''' </summary>
    Public Overrides Sub SetBinding()
        Me.DataMember = Garnevik.PuntoVenta.Library.Common.Logistics.Ventas.TableName
        Me.AddBinding(Me.cmbDireccionEntrega, "Value", "EnviarA", "")
        Me.AddBinding(Me.cmbAgente, "Value", "Agente", "")
        Me.AddBinding(Me.txtObservaciones, "Text", "Observaciones", "")
        Me.AddBinding(Me.cmbConcepto, "Value", "Concepto", "")
        Me.AddBinding(Me.cmbComision, "Value", "Sobreprecio", "")
        Me.AddBinding(Me.txtFacturaDevolucion, "Text", "FacturaDevolucion", "")
        Me.AddBinding(Me.cmbUsoCFDI, "Value", "UsoCFDI", "")

        Me.LoadCombos()

        Select Case EditMode

            Case DataFormEditMode.Edit

                ' Maps the stored Mov text to TipoMovimiento. ValidateData writes the reverse
                ' mapping for new rows, so both string sets must match exactly. A Mov value that
                ' is not listed leaves TipoMovimiento as it was.
                Select Case Me.DataRowView.Item("Mov")
                    Case "Nota"
                        Me.TipoMovimiento = Library.Common.Utilities.MovimientoVentas.Venta
                    Case "Factura"
                        Me.TipoMovimiento = Library.Common.Utilities.MovimientoVentas.FacturaManual
                    Case "Factura Electronica"
                        Me.TipoMovimiento = Library.Common.Utilities.MovimientoVentas.FacturaElectronica
                    Case "Pedido"
                        Me.TipoMovimiento = Library.Common.Utilities.MovimientoVentas.Pedido
                    Case "Cotizacion"
                        Me.TipoMovimiento = Library.Common.Utilities.MovimientoVentas.Cotizacion
                    Case "Devolucion Venta"
                        Me.TipoMovimiento = Library.Common.Utilities.MovimientoVentas.Devolucion
                    Case "Dev Electronica"
                        Me.TipoMovimiento = Library.Common.Utilities.MovimientoVentas.DevolucionElectronica
                    Case "Servicio"
                        Me.TipoMovimiento = Library.Common.Utilities.MovimientoVentas.Servicio
                End Select

                ' Existing records show their stored FechaEmision; new rows show today's short
                ' date instead.
                Me.lblFecha.Text = Me.DataRowView.Item("FechaEmision")

                ' The second argument is True for a stored record and False for the configured
                ' default customer on a new row.
                Me.SetCustomerData(Me.DataRowView.Item(Garnevik.PuntoVenta.Library.Common.Logistics.Clientes.PrimaryKeyName), True)

                Me.SetWarehouseData(Me.DataRowView.Item(Garnevik.PuntoVenta.Library.Common.Catalogs.Almacenes.PrimaryKeyName))

                ' Estatus decides editability. For example, a Pedido whose Estatus is none of the
                ' three listed values becomes read-only, but its CantidadA column is shown, and
                ' SaveData treats that visible column as permission to save.
                Select Case Me.DataRowView.Item("Estatus")
                    Case "SINAFECTAR"
                        Me.AllowEdit = True
                        ' CantidadA stays hidden for drafts and for finished or cancelled
                        ' movements.
                        Me.GridEX.RootTable.Columns("CantidadA").Visible = False
                    Case "CONCLUIDO", "CANCELADO"
                        Me.AllowEdit = False
                        Me.GridEX.RootTable.Columns("CantidadA").Visible = False
                    Case Else
                        Me.AllowEdit = False
                        Select Case Me.TipoMovimiento
                            Case Library.Common.Utilities.MovimientoVentas.Pedido, Library.Common.Utilities.MovimientoVentas.Cotizacion, Library.Common.Utilities.MovimientoVentas.Servicio
                                Me.GridEX.RootTable.Columns("CantidadA").Visible = True
                        End Select
                End Select

                ' Shows the record's primary key in the status bar.
                Me.stpID.Text = Me.DataRowView.Item(Garnevik.PuntoVenta.Library.Common.Logistics.Ventas.PrimaryKeyName)

            Case DataFormEditMode.AddNew

                ' Adds a new row through the currency manager and makes it current, so DataRowView
                ' below refers to that new row.
                Me.CurrencyManager.AddNew()

                Me.lblFecha.Text = Date.Now.ToShortDateString

                Me.SetCustomerData(My.Settings.ClienteDefault, False)

                Me.SetWarehouseData(My.Settings.AlmacenPrimario)

                ' Presets UsoCFDI on the new row. ValidateData still requires a selection in
                ' cmbUsoCFDI for the two electronic types.
                Me.DataRowView.Row.Item("UsoCFDI") = "G01"

                Me.AllowEdit = True

        End Select

        'Modificado 2016.07.05 - Aplicar la lista para los siguientes movimientos de la factura
        If IsDBNull(Me.DataRowView.Item("ListaPrecios")) Then
            ' A row with no stored price list falls back to the configured default, and IVenta is
            ' left as it was.
            ListaPreciosMov = My.Settings.ListaPrecios 'Default
        Else
            ListaPreciosMov = CType(Me.DataRowView.Item("ListaPrecios"), Library.Common.Utilities.ListaPrecios)
            ' A stored list is kept for the whole movement, and IVenta is rebuilt with it, so
            ' later IVenta calls use this movement's list instead of the configured one.
            Me.IVenta = Library.Logistics.VentaFactory.Create(My.Settings.OperationMode, My.Settings.Sucursal, ListaPreciosMov, My.Settings.WebServiceURL)
        End If
        ' Written back in both branches so the row always carries a list.
        Me.DataRowView.Row.Item("ListaPrecios") = ListaPreciosMov
        'Fin Modificado 2016.07.05

        If My.Settings.Sucursal <> 1 Then
            ' Both renew commands stay available only when the configured branch is 1.
            Me.cmdRenewOld.Enabled = Janus.Windows.UI.InheritableBoolean.False
            Me.cmdRenewOld1.Enabled = Janus.Windows.UI.InheritableBoolean.False
        End If

        'OPCIONES
        Me.stpSucursal.Text = ControlApp.ControlApplication.AppResources.GetString("Branch") & Space(1) & My.Settings.Sucursal
        ' The status bar shows the list actually in use for this movement, not necessarily the
        ' configured one.
        Me.stpPrecioVenta.Text = ControlApp.ControlApplication.AppResources.GetString("PriceList") + Space(1) + ListaPreciosMov.ToString
        Me.stpCuentaDinero.Text = My.Settings.CtaDinero

        'Modificado 2016.08.31 - Mostrar cupon aplicado
        If Not IsDBNull(Me.DataRowView.Item("CuponAplicado")) Then
            ' The coupon panel is filled only when CuponAplicado is non-null and is cleared
            ' otherwise, so a rebind after a failed collection does not keep stale text.
            Me.stpCuponAplicado.Text = ControlApp.ControlApplication.AppResources.GetString("Coupon") & Space(1) & Me.DataRowView.Item("CuponNo") & Space(1) & Me.DataRowView.Item("Promocion")
        Else
            Me.stpCuponAplicado.Text = String.Empty
        End If
        'Fin Modificado

        Me.cmbConcepto.Visible = (TipoMovimiento = MovimientoVentas.DevolucionElectronica Or TipoMovimiento = MovimientoVentas.Devolucion)
        ' The concept controls are shown only for the two return types, the same pair ValidateData
        ' requires a concept for.
        Me.lblConcepto.Visible = (TipoMovimiento = MovimientoVentas.DevolucionElectronica Or TipoMovimiento = MovimientoVentas.Devolucion)

        ' The original-invoice controls follow the same two return types; ValidateData requires
        ' non-blank text in txtFacturaDevolucion for them.
        Me.lblFacturaDevolucion.Visible = (TipoMovimiento = MovimientoVentas.DevolucionElectronica Or TipoMovimiento = MovimientoVentas.Devolucion)
        Me.txtFacturaDevolucion.Visible = (TipoMovimiento = MovimientoVentas.DevolucionElectronica Or TipoMovimiento = MovimientoVentas.Devolucion)
        Me.cmdFacturaDevolucion.Visible = (TipoMovimiento = MovimientoVentas.DevolucionElectronica Or TipoMovimiento = MovimientoVentas.Devolucion)

        ' cmbUsoCFDI is shown for FacturaElectronica and DevolucionElectronica, the same pair
        ' ValidateData checks.
        Me.cmbUsoCFDI.Visible = (TipoMovimiento = MovimientoVentas.FacturaElectronica Or TipoMovimiento = MovimientoVentas.DevolucionElectronica)

        'Modificado 2016.01.28 
        With Me.GridEX
            ' The grid is bound to the detail table of the same DataSet that SaveData passes to
            ' IVenta, so grid edits are saved together with the header.
            .DataSource = Me.DataSet
            .DataMember = Library.Common.Logistics.DetalleVenta.TableName
        End With

        ' Totals are computed last, once the grid is bound to the detail rows.
        Me.CalculateTotals()

    End Sub

    ''' <summary>
    ''' Shows a balloon and returns False at the first failing check. Values written to the row
    ''' before that check stay written. Any exception is reported with its message and also returns
    ''' False.
    ''' </summary>
    Public Overrides Function ValidateData() As Boolean

        Try
            Dim objRow As DataRow

            ' Pushes pending edits from the header controls and the grid into the data before
            ' anything is read.
            Me.ValidateChildren()
            Me.GridEX.UpdateData()

            objRow = Me.DataRowView.Row

            If Me.EditMode = DataFormEditMode.AddNew Then
                ' Only new rows get primary key -1, the configured branch, the movement's price
                ' list and a Mov text.
                objRow.Item(Library.Common.Logistics.Ventas.PrimaryKeyName) = -1
                objRow.Item("Sucursal") = My.Settings.Sucursal
                objRow.Item("ListaPrecios") = ListaPreciosMov
                If TipoMovimiento = MovimientoVentas.Servicio Then
                    ' A Servicio movement records the article of its first detail row; further
                    ' down, a Servicio is required to have exactly one detail row.
                    objRow.Item("ServicioArticulo") = Me.DataSet.Tables(Library.Common.Logistics.DetalleVenta.TableName).Rows(0).Item("Articulo")
                End If
                ' The reverse of the Mov mapping in SetBinding.
                Select Case TipoMovimiento
                    Case MovimientoVentas.Venta
                        objRow.Item("Mov") = "Nota"
                    Case MovimientoVentas.FacturaManual
                        objRow.Item("Mov") = "Factura"
                    Case MovimientoVentas.FacturaElectronica
                        objRow.Item("Mov") = "Factura Electronica"
                    Case MovimientoVentas.Cotizacion
                        objRow.Item("Mov") = "Cotizacion"
                    Case MovimientoVentas.Pedido
                        objRow.Item("Mov") = "Pedido"
                    Case MovimientoVentas.Devolucion
                        objRow.Item("Mov") = "Devolucion Venta"
                    Case MovimientoVentas.DevolucionElectronica
                        objRow.Item("Mov") = "Dev Electronica"
                    Case MovimientoVentas.Servicio
                        objRow.Item("Mov") = "Servicio"
                End Select
            End If

            ' A blank or whitespace-only customer fails. The trimmed code is stored only once it
            ' passes.
            If String.IsNullOrEmpty(Me._Cliente.Trim) Then
                Call ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("RequiredCustomer"), ControlApp.ControlApplication.AppResources.GetString("RequiredField"), ToolTipIcon.Warning)
                Return False
            Else
                Select Case TipoMovimiento
                    Case MovimientoVentas.Pedido, MovimientoVentas.Cotizacion, MovimientoVentas.Devolucion, MovimientoVentas.DevolucionElectronica, MovimientoVentas.Servicio
                        ' These five types reject the configured default customer. For example, a
                        ' Pedido for ClienteDefault fails with NoFrontCustomerSale, while a Venta
                        ' for the same customer passes.
                        If Me._Cliente = My.Settings.ClienteDefault Then
                            Call ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("NoFrontCustomerSale"), ControlApp.ControlApplication.AppResources.GetString("IncorrectCustomer"), ToolTipIcon.Warning)
                            Return False
                        End If
                End Select
                objRow.Item("Cliente") = Me._Cliente.Trim

            End If

            ' A warehouse is required in every mode and is stored trimmed.
            If String.IsNullOrEmpty(Me._Almacen.Trim) Then
                Call ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("RequiredWarehouse"), ControlApp.ControlApplication.AppResources.GetString("RequiredField"), ToolTipIcon.Warning)
                Return False
            Else
                objRow.Item("Almacen") = Me._Almacen.Trim
            End If

            ' A delivery address is required only while its combo is enabled.
            If Me.cmbDireccionEntrega.Enabled = True Then
                If Me.cmbDireccionEntrega.SelectedIndex = -1 Then
                    Call ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("RequiredDeliveryAddress"), ControlApp.ControlApplication.AppResources.GetString("RequiredField"), ToolTipIcon.Warning)
                    Me.cmbDireccionEntrega.Focus()
                    Return False
                End If
            End If

            ' An agent must always be selected.
            If Me.cmbAgente.SelectedIndex = -1 Then
                Call ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("RequiredAgent"), ControlApp.ControlApplication.AppResources.GetString("RequiredField"), ToolTipIcon.Warning)
                Me.cmbAgente.Focus()
                Return False
            End If

            ' These header values come from display controls rather than bindings, so they are
            ' copied into the row here.
            objRow.Item("Condicion") = Me.lblCondicion.Text.Trim
            objRow.Item("Descuento") = Me.lblDescuento.Text.Trim
            objRow.Item("Importe") = Me.numImporte.Value
            objRow.Item("Impuestos") = Me.numImpuestos.Value

            ' Both return types need a concept and the text of the original invoice.
            If Me.TipoMovimiento = MovimientoVentas.Devolucion Or Me.TipoMovimiento = MovimientoVentas.DevolucionElectronica Then
                If Me.cmbConcepto.SelectedIndex = -1 Then
                    Call ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("RequiredConcept"), ControlApp.ControlApplication.AppResources.GetString("RequiredField"), ToolTipIcon.Warning)
                    Me.cmbConcepto.Focus()
                    Return False
                End If
                If Me.txtFacturaDevolucion.Text.Trim = String.Empty Then
                    Call ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("RequiredInvoice"), ControlApp.ControlApplication.AppResources.GetString("RequiredField"), ToolTipIcon.Warning)
                    Me.txtFacturaDevolucion.Focus()
                    Return False
                End If
            End If

            ' Both electronic types need a usage selection.
            If Me.TipoMovimiento = MovimientoVentas.FacturaElectronica OrElse Me.TipoMovimiento = MovimientoVentas.DevolucionElectronica Then
                If Me.cmbUsoCFDI.SelectedIndex = -1 Then
                    Call ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("RequiredUsage"), ControlApp.ControlApplication.AppResources.GetString("RequiredField"), ToolTipIcon.Warning)
                    Me.cmbUsoCFDI.Focus()
                    Return False
                End If
            End If

            ' Records the authorizing user only when one was set.
            If Me._AuthorizedUser IsNot Nothing Then
                objRow.Item("Autorizado") = Me._AuthorizedUser.clv_usuario
            End If

            ' A movement must have at least one detail row.
            If Me.DataSet.Tables(Library.Common.Logistics.DetalleVenta.TableName).Rows.Count = 0 Then
                Call ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("ValidationNoItems"), "", ToolTipIcon.Warning)
                Return False
            End If

            ' A Servicio with more than one detail row is rejected; for example, two rows give
            ' ValidationError.
            If Me.TipoMovimiento = MovimientoVentas.Servicio And Me.DataSet.Tables(Library.Common.Logistics.DetalleVenta.TableName).Rows.Count > 1 Then
                Call ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("ValidationError"), "", ToolTipIcon.Warning)
                Return False
            End If

            objRow = Nothing
            Return True
        Catch ex As Exception
            ' Exceptions are reported with their message appended, and the movement counts as not
            ' valid.
            Call ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("ValidationError") + Space(1) + ex.Message, "", ToolTipIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Saves when the record is editable or when CantidadA is visible, which SetBinding does for
    ''' pending Pedido, Cotizacion and Servicio. Otherwise it returns True without saving anything.
    ''' </summary>
    Public Overrides Function SaveData() As Boolean
        If Me.AllowEdit = True OrElse Me.GridEX.RootTable.Columns("CantidadA").Visible = True Then
            ' Commits the current row's pending edit so the bound control values are in the
            ' DataSet before it is sent.
            Me.CurrencyManager.EndCurrentEdit()
            Return Me.IVenta.SaveRecord(Me.PrimaryKey, Me.DataSet)
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Runs these steps in order: status check, IMovimiento.Validate, associate and freight
    ''' authorization, collection, then Process. Each failing step before Process shows strMessage
    ''' and returns Fail. strMessage is reused across all steps.
    ''' </summary>
    Public Overrides Function ProcessData() As Library.Common.Utilities.ProcessResult

        Dim objStatus As Object

        objStatus = Me.DataRowView.Item("Estatus")
        ' Finished or cancelled movements cannot be processed again.
        If objStatus = "CONCLUIDO" OrElse objStatus = "CANCELADO" Then
            Call ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("CannotProcess") & Space(1) & Me.DataRowView.Item("Estatus"), "", ToolTipIcon.Warning)
            Return Library.Common.Utilities.ProcessResult.Fail
        End If

        Dim strMessage As String = String.Empty

        ' Validation runs on the stored record by primary key, so it follows the save. Its message
        ' comes back through strMessage.
        If Not CType(Me.IVenta, Library.IMovimiento).Validate(Me.PrimaryKey, strMessage, 0, -1L) Then
            Call ControlApp.ControlApplication.BallonMsg(strMessage, "", ToolTipIcon.Warning)
            Return Library.Common.Utilities.ProcessResult.Fail
        End If

        'Modificado 2010.03.16
        'Verificar permisos de operacion
        If Not Me.OnAutorizaAsociado(strMessage) Then
            Call ControlApp.ControlApplication.BallonMsg(strMessage, "", ToolTipIcon.Warning)
            Return Library.Common.Utilities.ProcessResult.Fail
        End If

        'Verificar permisos de operacion
        If Not Me.OnAutorizaFlete(strMessage) Then
            Call ControlApp.ControlApplication.BallonMsg(strMessage, "", ToolTipIcon.Warning)
            Return Library.Common.Utilities.ProcessResult.Fail
        End If

        'Modificado 2016.05.11
        If Me.blnDireccionEntrega = True Then
            ' This message is informational only, and processing continues. The token in the
            ' resource text is replaced with the current warehouse code.
            Call ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("ChangingWarehouse").Replace("<Almacen>", Me._Almacen), "", ToolTipIcon.Info)
        End If

        'Proceso de cobro
        If Not Me.OnCobroCommand(strMessage) Then
            ' When collection fails, the record is reloaded by key and SetBinding reruns, so the
            ' form shows the stored data. The wait cursor covers that reload.
            Cursor.Current = Cursors.WaitCursor
            Call ControlApp.ControlApplication.BallonMsg(strMessage, "", ToolTipIcon.Warning)
            Me.SetDataSource(Me.PrimaryKey)
            Me.SetBinding()
            Cursor.Current = Cursors.Default
            Return Library.Common.Utilities.ProcessResult.Fail
        End If

        'Replicacion
        Dim strClienteReplica As String = String.Empty

        ' May fill strClienteReplica, which is then passed to Process.
        Call Me.CheckGeneraMovimiento(strMessage, strClienteReplica)

        Dim blnHasToGetScore As Boolean = False

        ' blnHasToGetScore starts False and is read only after this call, so loyalty registration
        ' depends on Process setting it. The result is returned unchanged.
        Dim result As Library.Common.Utilities.ProcessResult = CType(Me.IVenta, Library.IMovimiento).Process(Me.PrimaryKey, strMessage, Me.mHasToPrint, blnHasToGetScore, strClienteReplica)

        If result = Library.Common.Utilities.ProcessResult.Fail Then
            Call ControlApp.ControlApplication.BallonMsg(strMessage, ControlApp.ControlApplication.AppResources.GetString("ErrorProcess"), ToolTipIcon.Error)
        End If

        'Modificado 2009.09.04
        If blnHasToGetScore AndAlso Me.mLealtad.Online AndAlso result <> Library.Common.Utilities.ProcessResult.Fail Then
            ' RefreshEstatus runs first so mLealtad carries the stored Mov, MovID, status and
            ' total after processing. Only then are transactions registered and the points saved
            ' through ILealtad.
            Me.RefreshEstatus()
            Me.mLealtad.RegistraTransacciones()
            CType(Me.IVenta, Library.ILealtad).RegistraLealtad(Me.PrimaryKey, Me.mLealtad.PuntosOtorgados, Me.mLealtad.PuntosRedimidos, Me.mLealtad.Saldo)
        End If

        Return result

    End Function

    ''' <summary>
    ''' Asks for cancellation authorization, reverses any payment-terminal charges, then cancels
    ''' through IMovimiento. strMessage carries the failure text back to the caller.
    ''' </summary>
    Public Overrides Function DeleteRow(ByRef strMessage As String) As Boolean

        Dim strMotivo As String = String.Empty

        Dim objFormAuth As New frmAuthorize
        Dim objUsuario As Library.Configuration.ISecurity

        With objFormAuth
            .Autorizacion = ControlApp.ControlApplication.AppResources.GetString("AuthorizationRequiredCancel")
            .TipoAutorizacion = Library.Common.Utilities.TipoOperacion.CancelaTransaccion
            .id = Me.PrimaryKey
            ' Cancel disposes the dialog and aborts. OK captures the reason, and the dialog's user
            ' is later passed to Cancel.
            Select Case .ShowDialog
                Case Windows.Forms.DialogResult.OK
                    strMotivo = .Motivo
                Case Windows.Forms.DialogResult.Cancel
                    .Dispose()
                    Return False
            End Select
            objUsuario = .Usuario
            .Dispose()
        End With

        'Verificar si existe algun cobro con PinPad
        If Library.Common.Utilities.SqlValidators.doFalseIfDBNull(Me.DataRowView.Item("PinPad")) Then

            Select Case My.Settings.Integracion

                ' With no integration configured, a sale paid through the terminal cannot be
                ' cancelled here.
                Case Library.Common.Utilities.TipoIntegracion.NoIntegrado
                    strMessage = ControlApp.ControlApplication.AppResources.GetString("SaleErrorCancelPinPad")
                    Return False

                Case Library.Common.Utilities.TipoIntegracion.Bancomer, Library.Common.Utilities.TipoIntegracion.FirstData
                    Dim objCobro As Library.IDataClass

                    ' Loads the payment records of this sale by its primary key.
                    objCobro = Library.Logistics.CobroFactory.Create(My.Settings.OperationMode, My.Settings.WebServiceURL)
                    Dim dsData As DataSet = objCobro.GetRecord(Me.PrimaryKey)

                    For Each objRow As DataRow In dsData.Tables(Library.Common.Logistics.VentaCobro.TableName).Rows
                        ' Each payment row has five slots with suffixes 1 to 5. A slot is reversed
                        ' only when its Tipo is non-zero and equals Pinpad; for example, Tipo2 =
                        ' Pinpad reverses using Importe2, FormaCobro2 and Referencia2.
                        For i As Integer = 1 To 5
                            ' The flag is cleared before each slot and read after its progress
                            ' dialog closes.
                            Me.blnCancel = False
                            If Library.Common.Utilities.SqlValidators.doZeroIfDBNull(objRow.Item("Tipo" + i.ToString)) <> 0 Then
                                If objRow.Item("Tipo" + i.ToString) = Library.Common.Utilities.TipoFormaPago.Pinpad Then
                                    'SI es PinPad Cancelar el pago
                                    Me.ProgressDialog = New frmProcessing With {.Caption = "Procesando cancelación de pago en PinPad..."}

                                    Dim objCobroInfo As New CobroInfo(objRow.Item("Importe" + i.ToString), objRow.Item("FormaCobro" + i.ToString), objRow.Item("Referencia" + i.ToString))

                                    ' Starts the reversal in the background worker; the modal
                                    ' dialog below blocks until it is closed.
                                    Me.BackgroundWorker1.RunWorkerAsync(objCobroInfo)

                                    Me.ProgressDialog.ShowDialog()

                                    If Me.blnCancel Then
                                        ' When the flag is set, the payments are saved as changed
                                        ' so far, including references already cleared, and the
                                        ' sale is not cancelled.
                                        objCobro.SaveRecord(Me.PrimaryKey, dsData)
                                        Return False
                                    Else
                                        ' Clears the reference of the reversed slot in the payment
                                        ' data that is saved afterwards.
                                        objRow.Item("Referencia" + i.ToString) = DBNull.Value
                                    End If

                                End If
                            End If
                        Next
                    Next
                    ' Saves the payment data once every row and slot has been handled.
                    objCobro.SaveRecord(Me.PrimaryKey, dsData)

            End Select

        End If

        ' Loyalty work happens only when the cancellation succeeds.
        If CType(Me.IVenta, Library.IMovimiento).Cancel(Me.PrimaryKey, objUsuario.clv_usuario, strMotivo, strMessage) Then

            'Modificado 2016.12.02
            If Me.mLealtad.Online Then
                Select Case Me.TipoMovimiento
                    Case MovimientoVentas.Venta, MovimientoVentas.FacturaManual, MovimientoVentas.FacturaElectronica, MovimientoVentas.Devolucion, MovimientoVentas.DevolucionElectronica

                        ' Uses the status loaded before cancellation. For example, a SINAFECTAR
                        ' Nota skips loyalty, while any other status for these five types
                        ' refreshes mLealtad and registers transactions.
                        If Me.DataRowView.Item("Estatus") <> "SINAFECTAR" Then
                            Me.RefreshEstatus()
                            Me.mLealtad.RegistraTransacciones()
                        End If

                End Select
            End If

            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Copies the stored header fields of this movement into mLealtad before loyalty transactions
    ''' are registered.
    ''' </summary>
    Private Sub RefreshEstatus()

        ' The filter is built by appending the primary key to the key column name.
        Dim ds As DataSet = Me.IVenta.GetDataSet(Library.Common.Logistics.Ventas.PrimaryKeyName + " = " + Me.PrimaryKey)

        ' Copies the values only when exactly one row matches; otherwise mLealtad keeps its
        ' previous values.
        If ds.Tables(Library.Common.Logistics.Ventas.TableName).Rows.Count = 1 Then
            With Me.mLealtad
                .Mov = ds.Tables(Library.Common.Logistics.Ventas.TableName).Rows(0).Item("Mov")
                .MovID = ds.Tables(Library.Common.Logistics.Ventas.TableName).Rows(0).Item("MovID")
                .ModuloID = ds.Tables(Library.Common.Logistics.Ventas.TableName).Rows(0).Item("ID")
                .Estatus = ds.Tables(Library.Common.Logistics.Ventas.TableName).Rows(0).Item("Estatus")
                .Cliente = ds.Tables(Library.Common.Logistics.Ventas.TableName).Rows(0).Item("Cliente")
                .Importe = ds.Tables(Library.Common.Logistics.Ventas.TableName).Rows(0).Item("Total")
            End With
        End If

    End Sub

End Class
