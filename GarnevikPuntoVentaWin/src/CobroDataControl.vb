' Runs the payment step of a sale. It loads one cobro record, which has five payment slots
' (FormaCobroN, ImporteN, ReferenciaN), shows it through bound labels, and lets the cashier add or
' merge payments, remove them, and apply or cancel a coupon. Each change is written into the row
' and saved through ICobro. The record is then reloaded with SetDataSource and rebound with
' SetBinding, which also recalculates the paid, change and pending amounts. Card payments and
' their cancellations run on the pinpad in BackgroundWorker1 and BackgroundWorker2 while a modal
' progress dialog blocks the form. The workers report back through the shared fields Referencia
' and blnCancel. ValidateData lets the sale close only when the amount paid covers the total.
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Logistics
Imports Garnevik.PuntoVenta.Library.HumanResources
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Common.Logistics
Imports Garnevik.PuntoVenta.Library.Common.Catalogs
Imports Garnevik.PuntoVenta.Library.Common.HumanResources

''' <summary>
''' A data control for a single cobro record. The add, delete and coupon commands each finish by
''' saving, reloading and rebinding, so the labels always show what was persisted.
''' </summary>
Public NotInheritable Class CobroDataControl : Inherits DataControl
    ''' <summary>
    ''' The data access object is picked from OperationMode and the web service URL. It is also cast
    ''' to IValidation in ValidateData.
    ''' </summary>
    Private ReadOnly ICobro As IDataClass = CobroFactory.Create(My.Settings.OperationMode, My.Settings.WebServiceURL)
    ''' <summary>
    ''' Coupon access. ApplyCupon casts it to ISearchable to look up a code, and both coupon
    ''' commands cast it to IPromociones to apply or cancel.
    ''' </summary>
    Private ReadOnly ICupon As IDataClass = CuponFactory.Create(My.Settings.OperationMode, My.Settings.WebServiceURL)
    ''' <summary>
    ''' Sum of all five ImporteN columns. CalculateTotals rebuilds it, and ValidateData compares it
    ''' with Total.
    ''' </summary>
    Private mTotalPagado As Double = 0.0
    ''' <summary>
    ''' Change owed: the overpayment, capped at mMaximoCambio. CalculateTotals computes it.
    ''' </summary>
    Private mCambio As Double = 0.0
    ''' <summary>
    ''' Sum of the slots whose payment method has PermiteCambio set in the FormaPago catalog. It is
    ''' the most change that can be handed back.
    ''' </summary>
    Private mMaximoCambio As Double = 0.0
    ''' <summary>
    ''' Total minus paid, floored at zero. The "paid" image is shown only when this is exactly zero.
    ''' </summary>
    Private mPorPagar As Double = 0.0
    ''' <summary>
    ''' Tipo of the method selected in cmbFormaPago. cmbFormaPago_ValueChanged sets it, and
    ''' OnAddFormaCobroCommand reads it to choose between card, credit note and redemption handling.
    ''' </summary>
    Private mTipoForma As Utilities.TipoFormaPago = Utilities.TipoFormaPago.ChequePersonal
    Private ReadOnly mTieneCobrosIntegrados As Integer = 0
    ''' <summary>
    ''' Key of the coupon being applied or cancelled. cmdDeleteCupon_Click reads it back from the
    ''' bound label.
    ''' </summary>
    Private clv_cupon As Long = -1
    Private mAplicado As Boolean = False
    ''' <summary>
    ''' Points balance set through SaldoPuntos. SetBinding displays it, and redemption (Donativo)
    ''' payments are checked against it.
    ''' </summary>
    Private mSaldoPuntos As Double = 0.0
    ''' <summary>
    ''' Modal dialog shown while a pinpad worker runs. The worker's RunWorkerCompleted closes it,
    ''' and that is what lets ShowDialog return.
    ''' </summary>
    Private ProgressDialog As frmProcessing
    ' Datos De Forma de Cobro
    Private FormaPago As String = String.Empty
    Private Importe As Double = 0.0
    Private Referencia As String = String.Empty
    Private TipoPromocion As TipoMesesSinIntereses = TipoMesesSinIntereses.SinPromocion
    ''' <summary>
    ''' Set by a pinpad worker when the operation fails or throws. The caller checks it after
    ''' ShowDialog returns and, if it is set, stops before touching the row.
    ''' </summary>
    Private blnCancel As Boolean = False

    ''' <summary>
    ''' Must be assigned before SetBinding to appear in lblSaldoPuntos. It is also read again
    ''' whenever a redemption payment is added.
    ''' </summary>
    Public WriteOnly Property SaldoPuntos() As Double
        Set(ByVal Value As Double)
            mSaldoPuntos = Value
        End Set
    End Property

    ''' <summary>
    ''' Replaces DataSet with a fresh copy of the record. Every caller follows this with SetBinding,
    ''' because existing bindings still point at the old DataSet.
    ''' </summary>
    Public Overrides Sub SetDataSource(ByVal PrimaryKey As String)
        DataSet = ICobro.GetRecord(PrimaryKey)
        Me.PrimaryKey = PrimaryKey
    End Sub

    ''' <summary>
    ''' Fills the payment method combo from the cached FormaPago catalog. It runs on every
    ''' SetBinding, so the list is reloaded after each save.
    ''' </summary>
    Protected Overrides Sub LoadCombos()
        With ControlApp.ControlApplication.Catalogos
            '... Formas de Pago
            ControlApp.LoadCombo(cmbFormaPago, .GetCatalog(CatalogoEnum.FormaPago), FormasPago.ValueMember, FormasPago.DisplayMember)
        End With
    End Sub

    ''' <summary>
    ''' Called once at load and again after each save or coupon change. Besides binding, it stamps
    ''' the logged user into Cajero and the configured account into CtaDinero, resets the method
    ''' combo to the default, and recalculates the totals.
    ''' </summary>
    Public Overrides Sub SetBinding()
        '... Load Combos
        LoadCombos()

        DataMember = VentaCobro.TableName
        ' Campos Restantes
        AddBinding(lblFormaCobro1, "Text", "FormaCobro1", "")
        AddBinding(lblFormaCobro2, "Text", "FormaCobro2", "")
        AddBinding(lblFormaCobro3, "Text", "FormaCobro3", "")
        AddBinding(lblFormaCobro4, "Text", "FormaCobro4", "")
        AddBinding(lblFormaCobro5, "Text", "FormaCobro5", "")

        AddBinding(lblImporte1, "Text", "Importe1", "c")
        AddBinding(lblImporte2, "Text", "Importe2", "c")
        AddBinding(lblImporte3, "Text", "Importe3", "c")
        AddBinding(lblImporte4, "Text", "Importe4", "c")
        AddBinding(lblImporte5, "Text", "Importe5", "c")

        ' Shown only, never written back: Mono's binding would put the label's empty text (no coupon) into the Int64 column.
        AddBinding(lblCuponAplicado, New Binding("Text", DataSet, DataMember & ".clv_cupon", False, DataSourceUpdateMode.Never))
        ' The coupon delete button is enabled only while the row reports a coupon as applied. The
        ' code box and apply button follow PorAplicar instead.
        AddBinding(cmdDeleteCupon, "Enabled", "Aplicado", "")
        AddBinding(txtCupon, "Enabled", "PorAplicar", "")
        AddBinding(cmdApply, "Enabled", "PorAplicar", "")
        AddBinding(lblTotalTicket, "Text", "Total", "c")

        ' Formatted as currency like the amounts, from the value passed in through SaldoPuntos.
        lblSaldoPuntos.Text = Format(mSaldoPuntos, "c")

        ' These columns are written on the row directly, not through bindings. They reach the
        ' database on the next EndCurrentEdit and SaveRecord.
        DataRowView.Row("Cajero") = ControlApp.ControlApplication.UserLogged.agente
        DataRowView.Row("CtaDinero") = SqlValidators.doDBNullIfZeroString(My.Settings.CtaDinero)
        ' Setting the value raises cmbFormaPago_ValueChanged, which updates mTipoForma and enables
        ' or disables the reference and financing controls.
        Me.cmbFormaPago.Value = ControlApp.ControlApplication.AppResources.GetString("PaymentDefault")
        '... Calcular Cambios
        CalculateTotals()
    End Sub

    ''' <summary>
    ''' Runs two checks in order: the authorization check from the data class, then the amount
    ''' check. The first failure shows a balloon and returns False.
    ''' </summary>
    Public Overrides Function ValidateData() As Boolean
        Dim strMessage As String = String.Empty

        '... Validar Autorizaciones
        If CType(ICobro, IValidation).Validate(CInt(PrimaryKey), strMessage, 0, -1) = False Then
            ControlApp.ControlApplication.BallonMsg(strMessage, "", ToolTipIcon.Warning)
            Return False
        End If

        ' Both sides are rounded to cents before comparing, so tiny differences don't block the
        ' sale. Example: Total 100.004 becomes 100.00, paid 100.00 stays 100.00, and the sale
        ' passes. Total 100.01 against paid 100.00 fails and focuses the amount box.
        If Math.Round(DataRowView("Total"), 2, MidpointRounding.AwayFromZero) > Math.Round(mTotalPagado, 2, MidpointRounding.AwayFromZero) Then
            ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("PaymentValidate"), "", ToolTipIcon.Warning)
            numImporte.Focus()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Pending edits are committed first so bound values are in the row. Only Edition mode saves
    ''' anything, and the result is True whatever EditMode is.
    ''' </summary>
    Public Overrides Function SaveData() As Boolean
        CurrencyManager.EndCurrentEdit()
        Select Case EditMode
            Case DataFormEditMode.Edition
                ICobro.SaveRecord(PrimaryKey, DataSet)
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Returns True straight away for any method other than Donativo. For Donativo it loads every
    ''' enrolled person and asks for a fingerprint match. On success the matched key becomes
    ''' Referencia, which is later stored in the slot.
    ''' </summary>
    Private Function OnAutorizaPersonal(ByRef strMensaje As String) As Boolean
        If mTipoForma = TipoFormaPago.Donativo Then
            Dim IPersonal As IDataCatalog = PersonalFactory.Create(My.Settings.OperationMode, My.Settings.WebServiceURL, My.Settings.Sucursal)
            Dim dsReloj As DataSet = IPersonal.GetDataSet("1=1")
            ' No enrolled records means no fingerprint can match, so the check fails before the
            ' reader dialog opens.
            If dsReloj.Tables(Personal.TableName).Rows.Count <= 0 Then
                strMensaje = "Personal sin Enrolar"
                Return False
            End If

            Cursor.Current = Cursors.WaitCursor
            Using frm As New frmVerifyFingerPrint
                With frm
                    .dsFingerPrint = dsReloj
                    .TipoTableName = Personal.TableName
                    .PrimaryKeyName = Personal.PrimaryKeyName
                    .lblNombre.Text = "Utilice el lector biometrico para capturar la huella del Personal que reliza la Redención"
                End With
                If frm.ShowDialog = DialogResult.OK Then
                    Referencia = frm.PrimaryKey
                    Return True
                Else
                    strMensaje = "No se pudo validar la identidad del Personal correspondiente."
                    Return False
                End If
            End Using
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Applies a coupon by code. It refuses if the row already has one applied or the code is
    ''' empty. It then looks the code up and handles zero, one or several matches. Only one match
    ''' that is current and not yet used is sent to AplicarCupon, and after that the record is
    ''' reloaded.
    ''' </summary>
    Friend Sub ApplyCupon()
        If SqlValidators.doFalseIfDBNull(DataRowView("Aplicado")) Then
            ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("ErrorCoupon"), "", ToolTipIcon.Warning)
            Exit Sub
        End If
        If txtCupon.Text.Trim = String.Empty Then
            ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("CouponNonExisting"), "", ToolTipIcon.Warning)
            Exit Sub
        End If

        Dim CveCupon As String = txtCupon.Text.Trim
        Dim ds As DataSet

        ' The input and both status labels are cleared before the search, so stale messages never
        ' remain next to a new result.
        txtCupon.Text = String.Empty
        lblValidacion.Text = String.Empty
        lblAplicacion.Text = String.Empty

        ds = DirectCast(ICupon, ISearchable).Search(CveCupon, 0)

        ' Counts the matching coupons. A code that matches several rows is rejected, not applied
        ' to any of them.
        Select Case ds.Tables(Cupones.TableName).Rows.Count
            Case 0
                lblValidacion.Text = ControlApp.ControlApplication.AppResources.GetString("CouponNonExisting")
            Case 1
                Dim row As DataRow = ds.Tables(Cupones.TableName).Rows(0)
                ' Checks vigente first, then aplicado. An expired coupon gets the expired message
                ' with its start and end dates, whether or not it was used.
                If SqlValidators.doFalseIfDBNull(row("vigente")) Then
                    If SqlValidators.doFalseIfDBNull(row("aplicado")) Then
                        lblValidacion.Text = ControlApp.ControlApplication.AppResources.GetString("CouponApplied").Replace("<Texto>", CStr(row("texto"))).Replace("<Descripcion>", CStr(row("descripcion")))
                    Else
                        Cursor.Current = Cursors.WaitCursor
                        lblValidacion.Text = ControlApp.ControlApplication.AppResources.GetString("CouponCurrent").Replace("<Texto>", CStr(row("texto"))).Replace("<Descripcion>", CStr(row("descripcion")))
                        ' Stored in the field so the same key is used for the apply call.
                        clv_cupon = row(Cupones.PrimaryKeyName)
                        ' PrimaryKey ties the coupon to this cobro. The inputs are disabled only
                        ' when the call reports success.
                        mAplicado = DirectCast(ICupon, IPromociones).AplicarCupon(clv_cupon, PrimaryKey, lblAplicacion.Text)
                        If mAplicado Then
                            txtCupon.Enabled = False
                            Me.cmdApply.Enabled = False
                            lblAplicacion.ForeColor = Color.Navy
                        Else
                            lblAplicacion.ForeColor = Color.Red
                        End If

                        Cursor.Current = Cursors.Default
                        ' Reloading and rebinding brings in any amounts the coupon changed on the
                        ' server, and SetBinding recalculates the totals.
                        SetDataSource(PrimaryKey)
                        SetBinding()
                    End If
                Else
                    lblValidacion.Text = ControlApp.ControlApplication.AppResources.GetString("CouponExpired").Replace("<Texto>", CStr(row("texto"))).Replace("<Descripcion>", CStr(row("descripcion"))).Replace("<Inicio>", Format(row("inicio"), "dd/MM/yyyy HH:mm")).Replace("<Fin>", Format(row("fin"), "dd/MM/yyyy HH:mm"))
                End If
            Case Else
                lblValidacion.Text = "Existe mas de 1 cupón con el código por lo que no se puede aplicar, ponganse en contacto con el departamento de Sistemas"
        End Select
    End Sub

    ''' <summary>
    ''' Adds one payment. It validates the method, the amount, the reference and the financing
    ''' choice, and picks one of the five slots. It runs the method-specific step: a pinpad sale, a
    ''' credit note pick or a redemption check. It then writes the slot, saves, reloads and rebinds.
    ''' Any early exit leaves the row unchanged.
    ''' </summary>
    Private Sub OnAddFormaCobroCommand()
        Dim blnResultado As Boolean = True

        FormaPago = String.Empty
        Importe = 0.0
        Referencia = String.Empty
        TipoPromocion = TipoMesesSinIntereses.SinPromocion
        ' Cleared here so a cancel flag from an earlier pinpad run can't abort this one.
        blnCancel = False

        If cmbFormaPago.SelectedIndex = -1 Then
            ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("PaymentSelect"), "", ToolTipIcon.Warning)
            cmbFormaPago.Focus()
            Exit Sub
        Else
            FormaPago = Me.cmbFormaPago.Text
        End If

        ' A zero amount is rejected before any slot search or pinpad call.
        If numImporte.Value = 0 Then
            ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("PaymentGreater0"), "", ToolTipIcon.Warning)
            numImporte.Focus()
            Exit Sub
        Else
            Importe = numImporte.Value
        End If

        ' Solicitar la Referencia
        If txtReferencia.Enabled Then
            ' The reference box is enabled only for personal cheques and transfers. Other methods
            ' get their reference from the pinpad, the credit note search or the fingerprint
            ' check, or none at all.
            If txtReferencia.Text.Trim = String.Empty Then
                ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("RequiredReference"), "", ToolTipIcon.Warning)
                txtReferencia.Focus()
                Exit Sub
            Else
                Referencia = txtReferencia.Text.Trim
            End If
        End If

        ' Determinar si es una allmacena de tarjeta de credito y si quieren utilizarlo para meses sin intereses
        If chkFinanciamiento.Enabled Then
            ' If the cashier confirms but no month option is checked, TipoPromocion stays
            ' SinPromocion.
            If chkFinanciamiento.Checked Then
                Select Case MessageBox.Show("Esta seguro que desea realizar la venta con un financiamiento a meses sin intereses?", "Dalnovel", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    Case DialogResult.Yes
                        Select Case True
                            Case opt3Meses.Checked
                                TipoPromocion = TipoMesesSinIntereses.TresMeses
                            Case opt6Meses.Checked
                                TipoPromocion = TipoMesesSinIntereses.SeisMeses
                            Case opt12Meses.Checked
                                TipoPromocion = TipoMesesSinIntereses.DoceMeses
                        End Select
                    Case DialogResult.No
                        numImporte.Focus()
                        Exit Sub
                End Select
            Else
                TipoPromocion = TipoMesesSinIntereses.SinPromocion
            End If
        End If

        ' True means a repeated method is merged into the slot that already holds it. Card and
        ' credit note payments set it to False so each gets its own slot, because a slot's
        ' Referencia is the single transaction or note key later used to cancel it or reprint its
        ' receipt.
        Dim boolCierre As Boolean = True
        '... Validar Importe de Cambio
        Select Case mTipoForma
            ' A card payment cannot exceed the rounded Total, since it gives no change. Example:
            ' Total 99.995 rounds to 100.00, so 100.00 is allowed and 100.01 is refused.
            Case TipoFormaPago.TarjetaDeCredito
                '... Verificar que no haya propina
                If Math.Round(numImporte.Value, 2, MidpointRounding.AwayFromZero) > Math.Round(DataRowView("Total"), 2, MidpointRounding.AwayFromZero) Then
                    ControlApp.ControlApplication.BallonMsg("No se permiten cobros mayores al total de la venta en esta forma de pago, ya que no generan cambio", "", ToolTipIcon.Error)
                    numImporte.Focus()
                    Exit Sub
                Else
                    boolCierre = False
                End If

            Case TipoFormaPago.NotaCredito

                boolCierre = False
        End Select

        ' Buscar el siguiente elemento desocupado y ahi es donde se debe de guardar el valor
        Dim Posicion As Integer = 1
        ' Set when the loop finds a usable slot. If it stays False, all slots are taken by other
        ' methods.
        Dim ListCierre As Boolean = False
        Dim intVeces As Integer = 1
        Dim bolDisp As Boolean
        ' Finds the slot (1 to 5) for this payment. Posicion wraps from 5 back to 1, and intVeces
        ' counts the visits; the loop stops once intVeces reaches 11. When boolCierre is False,
        ' the first empty slot on the first lap is taken. When it is True, a slot already holding
        ' the same method is reused at any point, and an empty slot is accepted only from the
        ' second lap on (intVeces > 5). That way a repeated method is merged before a new slot is
        ' opened.
        Do
            If IsDBNull(DataRowView("FormaCobro" & Posicion.ToString)) AndAlso (Not boolCierre OrElse intVeces > 5) Then
                ListCierre = True
                Exit Do
            End If
            If cmbFormaPago.Value = SqlValidators.doZeroStringIfDBNull(DataRowView("FormaCobro" & Posicion.ToString)) AndAlso boolCierre Then
                ListCierre = True
                Exit Do
            End If
            If Posicion = 5 Then
                Posicion = 1
            Else
                Posicion += 1
            End If
            intVeces += 1

            ' Example with boolCierre True, slot 1 holding A and slot 2 holding B. Adding A stops
            ' at once on slot 1. Adding C finds no match on visits 1 to 5. Visit 6 wraps to slot
            ' 1, which is full, and visit 7 is slot 2, also full. Visit 8 is slot 3, which is
            ' empty with intVeces above 5, so it is taken. With all five slots full and no match,
            ' intVeces reaches 11 and the loop ends with ListCierre False.
            bolDisp = ListCierre Or intVeces = 11 'cerrar cuando se haya recorrido
        Loop Until bolDisp = True

        If Not ListCierre Then
            ControlApp.ControlApplication.BallonMsg("No hay más formas de pago disponibles para este movimiento", "", ToolTipIcon.Error)
            Exit Sub
        End If

        '... Procesar acciones correspondientes a las formas de Pago con desglose
        Cursor.Current = Cursors.WaitCursor
        ' Uses the Posicion just chosen. Only card, credit note and redemption payments have an
        ' extra step here, and any other Tipo goes straight to writing the slot.
        Select Case mTipoForma
            Case TipoFormaPago.TarjetaDeCredito
                Select Case My.Settings.Integracion
                    Case Utilities.TipoIntegracion.Bancomer, Utilities.TipoIntegracion.FirstData
                        ' RunWorkerAsync starts the pinpad sale, and ShowDialog blocks here until
                        ' RunWorkerCompleted closes the dialog. By then the worker has set
                        ' Referencia on success or blnCancel on failure.
                        ProgressDialog = New frmProcessing
                        ProgressDialog.Caption = "Procesando forma de pago en PinPad..."
                        BackgroundWorker1.RunWorkerAsync()
                        ProgressDialog.ShowDialog()

                        If blnCancel Then Exit Sub
                    ' Card methods need an integration configured in the options. Without one the
                    ' payment is refused.
                    Case Utilities.TipoIntegracion.NoIntegrado
                        ControlApp.ControlApplication.BallonMsg("Para utilizar una forma de pago Integrada debe indicar en Opciones el tipo de integracion", "", ToolTipIcon.Error)
                        Exit Sub
                End Select
            Case TipoFormaPago.NotaCredito
                Dim f As New VentasSearchForm
                Cursor.Current = Cursors.WaitCursor

                ' Loads the customer's credit notes for the search form. The note chosen becomes
                ' this slot's Referencia.
                Dim IData As IDataClass = VentaFactory.Create(My.Settings.OperationMode, My.Settings.Sucursal, CInt(My.Settings.ListaPrecios), My.Settings.WebServiceURL)
                Dim ds As DataSet = DirectCast(IData, ICobranza).GetNotasCredito(DataRowView("Cliente"))

                With f
                    .SearchMode = SearchModes.Incremental
                    .PrimaryKeyName = "MovID"
                    .CanAddNew = False
                    .DataSource = ds
                    .DataMember = Ventas.TableName
                End With

                Cursor.Current = Cursors.Default
                Select Case f.Search("", "")
                    ' blnResultado is still True here, so this branch runs when Search returns
                    ' True and any other result leaves through Case Else.
                    Case blnResultado
                        ' The note's balance must cover the amount. Example: a balance of 50.00
                        ' with an amount of 60.00 shows the warning and clears the inputs.
                        If Math.Round(f.Total, 2, MidpointRounding.AwayFromZero) < Math.Round(numImporte.Value, 2, MidpointRounding.AwayFromZero) Then
                            ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("ReturnValidationAmount").Replace("<Importe>", Format(numImporte.Value, "c")).Replace("<Saldo>", Format(f.Total, "c")), "", ToolTipIcon.Warning)
                            numImporte.Value = 0
                            txtReferencia.Text = String.Empty
                            cmdAdd.Enabled = True
                            numImporte.Focus()
                            Exit Sub
                        Else
                            Referencia = f.ResultKey
                        End If
                    Case Else
                        numImporte.Value = 0
                        txtReferencia.Text = String.Empty
                        numImporte.Focus()
                        cmdAdd.Enabled = True
                        Exit Sub
                End Select
            Case TipoFormaPago.Donativo
                ' The fingerprint check runs only when ConfirmaRedencion is set. Without it,
                ' Referencia keeps whatever was set earlier in this call.
                If My.Settings.ConfirmaRedencion Then
                    Dim strMessage As String = String.Empty
                    If Not OnAutorizaPersonal(strMessage) Then
                        cmdAdd.Enabled = True
                        numImporte.Value = 0
                        txtReferencia.Text = String.Empty
                        numImporte.Focus()
                        Exit Sub
                    End If
                End If
                ' Redemptions merge into one slot, so the amount already in the chosen slot counts
                ' too. Example: balance 100, slot holds 60, new amount 50, and 110 > 100 is
                ' refused.
                If numImporte.Value + SqlValidators.doZeroIfDBNull(DataRowView.Row("Importe" + Posicion.ToString)) > SqlValidators.doZeroIfDBNull(mSaldoPuntos) Then
                    ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("RedemptionValidationAmount").Replace("<Saldo>", Format(SqlValidators.doZeroIfDBNull(mSaldoPuntos), "C")).Replace("<Importe>", Format(numImporte.Value, "C")), "", ToolTipIcon.Warning)
                    numImporte.Focus()
                    cmdAdd.Enabled = True
                    Exit Sub
                End If
        End Select
        ' The slot stores the combo's display text as the method name.
        DataRowView.Row.Item("FormaCobro" + Posicion.ToString) = FormaPago
        If boolCierre Then
            ' Merging adds to the slot's amount and appends the reference, separated by a comma
            ' and space unless the slot's reference was empty.
            DataRowView.Row.Item("Importe" + Posicion.ToString) = SqlValidators.doZeroIfDBNull(DataRowView.Row.Item("Importe" + Posicion.ToString)) + Importe
            DataRowView.Row.Item("Referencia" + Posicion.ToString) &= IIf(SqlValidators.doZeroStringIfDBNull(DataRowView.Row.Item("Referencia" + Posicion.ToString)) = String.Empty, String.Empty, ", ") & Referencia
        Else
            DataRowView.Row.Item("Importe" + Posicion.ToString) = Importe
            DataRowView.Row.Item("Referencia" + Posicion.ToString) = Referencia
        End If

        Cursor.Current = Cursors.Default
        CurrencyManager.EndCurrentEdit()
        ' The row is saved at once, not on form close, so a pinpad charge already made is never
        ' left unrecorded in the form alone.
        ICobro.SaveRecord(PrimaryKey, DataSet)
        SetDataSource(PrimaryKey)
        ' The reloaded DataSet holds only this record, so position 0 is that record.
        CurrencyManager.Position = 0
        SetBinding()
        cmdAdd.Enabled = True
        numImporte.Value = 0
        txtReferencia.Text = String.Empty
        numImporte.Focus()
    End Sub

    ''' <summary>
    ''' Recomputes paid, change and pending from the five slots and Total, and shows them rounded to
    ''' cents.
    ''' </summary>
    Private Sub CalculateTotals()
        '... Calcular Monto Total Pagado y Cambio
        mTotalPagado = 0.0
        ' Reset before the loop because both values are sums.
        mMaximoCambio = 0.0

        For exIndex As Integer = 1 To 5
            mTotalPagado += SqlValidators.doZeroIfDBNull(DataRowView("Importe" & exIndex.ToString))
            ' Methods missing from the catalog still count as paid, but they never add to the
            ' change limit.
            If ControlApp.ControlApplication.Catalogos.ItemExists(CatalogoEnum.FormaPago, SqlValidators.doZeroStringIfDBNull(DataRowView("FormaCobro" & exIndex.ToString))) Then
                If SqlValidators.doFalseIfDBNull(ControlApp.ControlApplication.Catalogos.GetItem(CatalogoEnum.FormaPago, SqlValidators.doZeroStringIfDBNull(DataRowView("FormaCobro" & exIndex.ToString)))("PermiteCambio")) Then
                    mMaximoCambio += SqlValidators.doZeroIfDBNull(DataRowView("Importe" & exIndex.ToString))
                End If
            End If
        Next
        lblTotalPagado.Text = Format(Math.Round(mTotalPagado, 2, MidpointRounding.AwayFromZero), "c")

        mCambio = 0.0
        mCambio = mTotalPagado - DataRowView("Total")
        ' Change is the overpayment clamped between 0 and mMaximoCambio. Example: Total 100, a
        ' change-allowing slot of 5, and another slot of 110 give paid 115 and an overpayment of
        ' 15, so the change is capped at 5.
        mCambio = IIf(mCambio > 0.0, IIf(mCambio > mMaximoCambio, mMaximoCambio, mCambio), 0)
        lblCambio.Text = Format(Math.Round(mCambio, 2, MidpointRounding.AwayFromZero), "c")

        mPorPagar = 0.0
        mPorPagar = DataRowView("Total") - mTotalPagado
        mPorPagar = IIf(mPorPagar < 0.0, 0, mPorPagar)
        lblPorPagar.Text = Format(Math.Round(mPorPagar, 2, MidpointRounding.AwayFromZero), "c")

        imgTotalPagado.Visible = (mPorPagar = 0.0)
    End Sub

    ''' <summary>
    ''' Queries the pinpad for this sale's last transaction. The first integration only shows a
    ''' message. The second saves the response and displays it. On OK the cashier is told to enter
    ''' the payment by hand as a bank terminal payment with the printed voucher.
    ''' </summary>
    Friend Sub CheckLastTransaction()
        Select Case My.Settings.Integracion
            Case Utilities.TipoIntegracion.Bancomer
                MessageBox.Show("Función no implementada para este tipo de integración")
            Case Utilities.TipoIntegracion.FirstData
                Try
                    ' Called before every request object is created, here and in both workers.
                    FirstDataIntegration.RunComponent()

                    Dim FConsultar As New FirstDataIntegration(CInt(Me.PrimaryKey))
                    Cursor.Current = Cursors.WaitCursor

                    FConsultar.sendRequest()
                    FConsultar.SaveRequest()

                    Dim txnForm As New frmFirstDataTxn
                    With txnForm
                        .FirstDataObject = FConsultar
                        .LoadData()
                    End With
                    Cursor.Current = Cursors.Default
                    Select Case txnForm.ShowDialog
                        Case DialogResult.OK
                            MessageBox.Show("Inserta el cobro como terminal bancaria con el voucher impreso")
                        Case DialogResult.Cancel
                            Exit Sub
                    End Select

                    txnForm = Nothing
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    ControlApp.ControlApplication.BallonMsg(ex.Message, "First Data", ToolTipIcon.Warning)
                End Try
        End Select
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        OnAddFormaCobroCommand()
    End Sub

    ''' <summary>
    ''' Each month option is enabled only while financing is checked and its flag is set in the
    ''' ConfAppNet catalog row "1". Three months is preselected only when it is available. If it
    ''' isn't, nothing is preselected.
    ''' </summary>
    Private Sub chkFinanciamiento_CheckedChanged(sender As Object, e As EventArgs) Handles chkFinanciamiento.CheckedChanged
        ' Configurar elementos de los meses
        opt3Meses.Enabled = chkFinanciamiento.Checked AndAlso CBool(ControlApp.ControlApplication.Catalogos.GetItem(CatalogoEnum.ConfAppNet, "1")("Meses3"))
        opt6Meses.Enabled = chkFinanciamiento.Checked AndAlso CBool(ControlApp.ControlApplication.Catalogos.GetItem(CatalogoEnum.ConfAppNet, "1")("Meses6"))
        opt12Meses.Enabled = chkFinanciamiento.Checked AndAlso CBool(ControlApp.ControlApplication.Catalogos.GetItem(CatalogoEnum.ConfAppNet, "1")("Meses12"))
        opt3Meses.Checked = chkFinanciamiento.Checked AndAlso opt3Meses.Enabled
    End Sub

    ''' <summary>
    ''' Enter moves to the three-month option when it is enabled. Otherwise it adds the payment at
    ''' once.
    ''' </summary>
    Private Sub chkFinanciamiento_KeyDown(sender As Object, e As KeyEventArgs) Handles chkFinanciamiento.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Dim cierre As Boolean = True
                Select Case cierre
                    Case opt3Meses.Enabled
                        opt3Meses.Focus()
                    Case Else
                        OnAddFormaCobroCommand()
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' All five delete buttons share this handler, and each button's Tag gives its slot number.
    ''' Card slots are first cancelled on the pinpad. If that fails, the slot is kept and nothing is
    ''' saved. Otherwise the slot's three columns are cleared, and the record is recalculated,
    ''' saved, reloaded and rebound.
    ''' </summary>
    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete1.Click, cmdDelete2.Click, cmdDelete3.Click, cmdDelete4.Click, cmdDelete5.Click
        Select Case MessageBox.Show(ControlApp.ControlApplication.AppResources.GetString("DeleteConfirmation"), ControlApp.ControlApplication.AppResources.GetString("DeleteCaption"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            Case DialogResult.Yes
                Dim vPosicion As String = CStr(CType(sender, Janus.Windows.EditControls.UIButton).Tag)

                Dim Row As DataRow
                ' Falls back to the currently selected method's Tipo when the slot's method isn't
                ' found in the catalog.
                Dim TipoSlot As TipoFormaPago = mTipoForma
                If vPosicion <> String.Empty Then
                    ' The slot number comes from the button's Tag ("1" to "5"). The method's Tipo
                    ' decides whether a pinpad cancellation is needed. It is held locally, so
                    ' mTipoForma, which the add command uses, is left as it was.
                    Row = ControlApp.ControlApplication.Catalogos.GetCatalog(CatalogoEnum.FormaPago).Select(FormasPago.ValueMember & " ='" & DataRowView.Row.Item("FormaCobro" & vPosicion) & "'")(0)
                    If Not Row Is Nothing Then
                        TipoSlot = CInt(Row("Tipo"))
                    End If
                    Select Case TipoSlot
                        Case TipoFormaPago.TarjetaDeCredito
                            Select Case My.Settings.Integracion
                                Case Utilities.TipoIntegracion.Bancomer, Utilities.TipoIntegracion.FirstData
                                    ProgressDialog = New frmProcessing
                                    ProgressDialog.Caption = "Procesando cancelación de pago en PinPad..."
                                    ' Reset before the cancellation worker runs so only its own
                                    ' result decides whether the slot is cleared.
                                    blnCancel = False
                                    ' The slot number is passed as the worker argument so the
                                    ' worker can read that slot's Referencia and Importe.
                                    BackgroundWorker2.RunWorkerAsync(vPosicion)
                                    ProgressDialog.ShowDialog()

                                    If blnCancel Then Exit Sub
                            End Select
                    End Select

                    ' DBNull marks the slot as empty, which is what the slot search in
                    ' OnAddFormaCobroCommand looks for.
                    DataRowView.Row.Item("FormaCobro" + vPosicion) = DBNull.Value
                    DataRowView.Row.Item("Importe" + vPosicion) = DBNull.Value
                    DataRowView.Row.Item("Referencia" + vPosicion) = DBNull.Value
                End If
                CalculateTotals()
                Me.cmbFormaPago.Value = ControlApp.ControlApplication.AppResources.GetString("PaymentDefault")
                numImporte.Focus()
                CurrencyManager.EndCurrentEdit()
                ICobro.SaveRecord(PrimaryKey, DataSet)
                SetDataSource(PrimaryKey)
                CurrencyManager.Position = 0
                SetBinding()
            Case DialogResult.No
        End Select
    End Sub

    ''' <summary>
    ''' Cancels the applied coupon whose key is shown in lblCuponAplicado. The coupon inputs are
    ''' re-enabled only if the cancellation reports success, and the record is then reloaded either
    ''' way.
    ''' </summary>
    Private Sub cmdDeleteCupon_Click(sender As Object, e As EventArgs) Handles cmdDeleteCupon.Click
        Select Case MessageBox.Show(ControlApp.ControlApplication.AppResources.GetString("DeleteConfirmation"), ControlApp.ControlApplication.AppResources.GetString("DeleteCaption"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            Case DialogResult.Yes
                Cursor.Current = Cursors.WaitCursor
                ' The button is bound to Aplicado, so when it can be clicked the label holds the
                ' bound clv_cupon value.
                clv_cupon = CLng(lblCuponAplicado.Text)
                mAplicado = DirectCast(ICupon, IPromociones).CancelarCupon(clv_cupon, PrimaryKey, lblAplicacion.Text)
                If mAplicado Then
                    txtCupon.Enabled = True
                    Me.cmdApply.Enabled = True
                    lblAplicacion.ForeColor = Color.Navy
                Else
                    lblAplicacion.ForeColor = Color.Red
                End If

                Cursor.Current = Cursors.Default
                SetDataSource(PrimaryKey)
                SetBinding()

            Case Else
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Enter moves to the first enabled input among the reference box and the financing box, and
    ''' adds the payment when neither is enabled.
    ''' </summary>
    Private Sub cmbFormaPago_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbFormaPago.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Dim cierre As Boolean = True
                Select Case cierre
                    Case txtReferencia.Enabled
                        txtReferencia.Focus()
                        Exit Sub
                    Case chkFinanciamiento.Enabled
                        chkFinanciamiento.Focus()
                        Exit Sub
                End Select
                OnAddFormaCobroCommand()
        End Select
    End Sub

    Private Sub cmbFormaPago_ValueChanged(sender As Object, e As EventArgs) Handles cmbFormaPago.ValueChanged
        ' Free text not in the list leaves mTipoForma and the control states as they were.
        If Me.cmbFormaPago.NotInList Then Exit Sub
        Dim Row As DataRow = ControlApp.ControlApplication.Catalogos.GetCatalog(CatalogoEnum.FormaPago).Select(FormasPago.ValueMember & " ='" & Me.cmbFormaPago.Value & "'")(0)
        If Not Row Is Nothing Then
            ' If no catalog row matches, mTipoForma keeps the previous method's type.
            mTipoForma = CInt(Row("Tipo"))
        End If

        ' Reglas para la aparicion de la referencia
        txtReferencia.Enabled = (mTipoForma = TipoFormaPago.ChequePersonal Or mTipoForma = TipoFormaPago.Transferencia)

        ' Reglas para las promociones de meses sin intereses
        chkFinanciamiento.Checked = False
        ' Financing starts unchecked and disabled for every method. It is enabled only for credit
        ' cards when the Financiamiento flag is set in configuration.
        chkFinanciamiento.Enabled = False
        Select Case mTipoForma
            Case TipoFormaPago.TarjetaDeCredito
                chkFinanciamiento.Enabled = CBool(ControlApp.ControlApplication.Catalogos.GetItem(CatalogoEnum.ConfAppNet, "1")("Financiamiento"))
        End Select
    End Sub

    ''' <summary>
    ''' Enter on the amount moves to the method combo, which continues the Enter chain toward adding
    ''' the payment.
    ''' </summary>
    Private Sub numImporte_KeyDown(sender As Object, e As KeyEventArgs) Handles numImporte.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                cmbFormaPago.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter moves to the financing box when it is enabled. Otherwise it adds the payment.
    ''' </summary>
    Private Sub txtReferencia_KeyDown(sender As Object, e As KeyEventArgs) Handles txtReferencia.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Dim cierre As Boolean = True
                Select Case cierre
                    Case chkFinanciamiento.Enabled
                        chkFinanciamiento.Focus()
                    Case Else
                        OnAddFormaCobroCommand()
                End Select

        End Select
    End Sub

    Private Sub txtCupon_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCupon.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ApplyCupon()
        End Select
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        ApplyCupon()
    End Sub

    ''' <summary>
    ''' The label's Tag gives the slot number. For a card slot the cashier can reprint the receipt,
    ''' using the slot's Referencia as the transaction key. The local mTipoForma shadows the field,
    ''' so the add command's state is unchanged.
    ''' </summary>
    Private Sub lblFormaCobro_DoubleClick(sender As Object, e As EventArgs) Handles lblFormaCobro1.DoubleClick, lblFormaCobro2.DoubleClick, lblFormaCobro3.DoubleClick, lblFormaCobro4.DoubleClick, lblFormaCobro5.DoubleClick
        Dim FormaPago As String = SqlValidators.doZeroStringIfDBNull(DataRowView("FormaCobro" & CType(sender, Label).Tag))
        Dim Referencia As String = SqlValidators.doZeroStringIfDBNull(DataRowView("Referencia" & CType(sender, Label).Tag))

        If Not FormaPago.Trim = String.Empty Then
            Try
                Dim Row As DataRow = ControlApp.ControlApplication.Catalogos.GetCatalog(CatalogoEnum.FormaPago).Select(FormasPago.ValueMember & " ='" & FormaPago & "'")(0)
                Dim mTipoForma As TipoFormaPago = CInt(Row.Item("tipo"))
                Select Case mTipoForma
                    Case TipoFormaPago.TarjetaDeCredito
                        Dim res As DialogResult = MessageBox.Show("¿Desea imprimir un duplicado del pagaré correspondiente?", "Pinpad", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                        If res = Windows.Forms.DialogResult.Yes Then
                            Select Case My.Settings.Integracion
                                Case Utilities.TipoIntegracion.Bancomer
                                    BancomerIntegration.PrintReceipt(CLng(Referencia))
                                Case Utilities.TipoIntegracion.FirstData
                                    FirstDataIntegration.PrintReceipt(CLng(Referencia), My.Settings.FirstCopiesVoucher)
                            End Select
                        End If
                End Select
            Catch ex As Exception
                ' Also covers a Referencia that can't be converted to a number and a method
                ' missing from the catalog.
                ControlApp.ControlApplication.BallonMsg("Ocurrió un error al tratar de generar el duplicado del pagaré", "", ToolTipIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs the card sale for Importe on the configured integration. Only the first integration is
    ''' given TipoPromocion. On success the transaction key goes into Referencia, which
    ''' OnAddFormaCobroCommand writes into the slot. On any failure blnCancel is set so the slot is
    ''' not written.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Select Case My.Settings.Integracion
            Case Utilities.TipoIntegracion.Bancomer
                Dim Bancomer As New BancomerIntegration(TipoTransaccion.Venta, -1, CInt(Me.PrimaryKey), Me.Importe, Me.TipoPromocion)

                Try
                    If Bancomer.SendRequest() Then
                        Bancomer.SaveRequest()
                        Me.Referencia = CStr(Bancomer.clv_bancomer)
                    Else
                        ControlApp.ControlApplication.BallonMsg(Bancomer.Message, "Bancomer Dalnovel", ToolTipIcon.Warning)
                        ' The request is saved on both outcomes.
                        Bancomer.SaveRequest()
                        Me.blnCancel = True
                        Exit Sub
                    End If

                    ' The receipt is printed only when CodigoResponse is "00" or "05".
                    If Bancomer.CodigoResponse = "00" OrElse Bancomer.CodigoResponse = "05" Then
                        BancomerIntegration.PrintReceipt(Bancomer.clv_bancomer)
                    End If

                Catch ex As Exception
                    ControlApp.ControlApplication.BallonMsg(ex.Message, "", ToolTipIcon.Warning)
                    Me.blnCancel = True
                    Exit Sub
                End Try

            Case Utilities.TipoIntegracion.FirstData
                ' First Data 
                Try
                    FirstDataIntegration.RunComponent()
                    ' This integration's sale takes only the sale key and the amount, with no
                    ' month promotion.
                    Dim FPost As New FirstDataIntegration(TipoOperacionPinPad.Venta, CInt(Me.PrimaryKey), Me.Importe)

                    If FPost.sendRequest() Then
                        FPost.SaveRequest()
                        Me.Referencia = CStr(FPost.clv_firstdata)
                        ' Vamos a imprimir la cantidad configurada en la opciones de la aplicación
                        FirstDataIntegration.PrintReceipt(FPost.clv_firstdata, My.Settings.FirstCopiesVoucher)
                    Else
                        ControlApp.ControlApplication.BallonMsg(FPost.Message, "First Data", ToolTipIcon.Warning)
                        FPost.SaveRequest()
                        ' On failure one copy is printed. On success the configured number of
                        ' copies is printed.
                        FirstDataIntegration.PrintReceipt(FPost.clv_firstdata, 1)
                        Me.blnCancel = True
                        Exit Sub
                    End If
                Catch ex As Exception
                    ControlApp.ControlApplication.BallonMsg(ex.Message, "First Data", ToolTipIcon.Warning)
                    Me.blnCancel = True
                    Exit Sub
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' e.Error is set only when an exception escaped DoWork. Closing the dialog here always
    ''' releases the ShowDialog call waiting in OnAddFormaCobroCommand.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            ControlApp.ControlApplication.BallonMsg(e.Error.Message, "", ToolTipIcon.Warning)
            Me.blnCancel = True
        End If
        ProgressDialog.Close()
    End Sub

    ''' <summary>
    ''' Cancels the card payment in the slot whose number arrives in e.Argument. The first
    ''' integration cancels by the slot's stored transaction key. The second issues a Devolucion for
    ''' the slot's amount. blnCancel tells cmdDelete_Click whether to keep the slot.
    ''' </summary>
    Private Sub BackgroundWorker2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        Select Case My.Settings.Integracion
            Case Utilities.TipoIntegracion.Bancomer
                ' CLng expects the slot's Referencia to be the numeric key stored by the sale
                ' worker.
                Dim Bancomer As New BancomerIntegration(TipoTransaccion.CancelacionVenta, CLng(DataRowView.Row("Referencia" + e.Argument.ToString)), CInt(Me.PrimaryKey), CDbl(DataRowView.Row("Importe" + e.Argument.ToString)), TipoMesesSinIntereses.SinPromocion)

                Try
                    If Bancomer.SendRequest() Then
                        Bancomer.SaveRequest()
                        Me.Referencia = CStr(Bancomer.clv_bancomer)
                    Else
                        ControlApp.ControlApplication.BallonMsg(Bancomer.Message, "Bancomer Dalnovel", ToolTipIcon.Warning)
                        Me.blnCancel = True
                        Exit Sub
                    End If

                    If Bancomer.CodigoResponse = "00" OrElse Bancomer.CodigoResponse = "05" Then
                        BancomerIntegration.PrintReceipt(Bancomer.clv_bancomer)
                    End If
                Catch ex As Exception
                    ControlApp.ControlApplication.BallonMsg(ex.Message, "", ToolTipIcon.Warning)
                    Me.blnCancel = True
                    Exit Sub
                End Try

            Case Utilities.TipoIntegracion.FirstData
                Try
                    FirstDataIntegration.RunComponent()
                    ' The devolution is built from the sale key and the slot amount, and does not
                    ' use the slot's Referencia.
                    Dim FirstCancel As New FirstDataIntegration(TipoOperacionPinPad.Devolucion, CInt(Me.PrimaryKey), CDbl(DataRowView.Row("Importe" + e.Argument.ToString)))
                    If FirstCancel.sendRequest() Then
                        FirstCancel.SaveRequest()
                        Me.Referencia = CStr(FirstCancel.clv_firstdata)
                        FirstDataIntegration.PrintReceipt(FirstCancel.clv_firstdata, My.Settings.FirstCopiesVoucher)
                    Else
                        ControlApp.ControlApplication.BallonMsg(FirstCancel.Message, "First Data", ToolTipIcon.Warning)
                        FirstCancel.SaveRequest()
                        FirstDataIntegration.PrintReceipt(FirstCancel.clv_firstdata, 1)
                        Me.blnCancel = True
                        Exit Sub
                    End If
                Catch ex As Exception
                    ControlApp.ControlApplication.BallonMsg(ex.Message, "First Data", ToolTipIcon.Warning)
                    Me.blnCancel = True
                    Exit Sub
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Mirrors BackgroundWorker1_RunWorkerCompleted. Closing the dialog lets cmdDelete_Click
    ''' continue and check blnCancel.
    ''' </summary>
    Private Sub BackgroundWorker2_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            ControlApp.ControlApplication.BallonMsg(e.Error.Message, "", ToolTipIcon.Warning)
            Me.blnCancel = True
        End If
        ProgressDialog.Close()
    End Sub
End Class
