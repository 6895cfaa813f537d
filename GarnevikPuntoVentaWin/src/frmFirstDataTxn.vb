''' <summary>
''' Shows the outcome of a card transaction held in FirstDataObject and lets the user print its
''' voucher or close with OK or Cancel. LoadData reads FirstDataObject without a null check, so the
''' property must be set before LoadData is called. The Accept button appears only for approved
''' transactions, so only an approved one can close the form with OK.
''' </summary>
Public Class frmFirstDataTxn
    Public Property FirstDataObject As FirstDataIntegration

    Public Sub LoadData()
        With Me.FirstDataObject
            Dim mont As Double = 0
            ' Monto_Total is read as hundredths, so "12550" becomes 125.5 and is shown as currency
            ' in the current culture; text that does not parse shows as zero.
            If Not Double.TryParse(.Monto_Total.Value, mont) Then mont = 0
            mont = mont / 100

            Me.lblOperacion.Text = .Operacion.Value
            ' A first character of "4" in Info_Transaccion means approved. An empty value counts
            ' as declined.
            Me.lblResultado.Text = String.Format("{0} {1} - {2}", .Resultado.Value, .Err_Host.Value, IIf(.Info_Transaccion.Value.StartsWith("4", StringComparison.Ordinal), "APROBADA", "DECLINADA"))
            Me.lblBanco.Text = .Banco.Value
            Me.lblAfiliacion.Text = .Afiliacion.Value
            Me.lblTerminalID.Text = .Terminal_id.Value
            Me.lblFechaHora.Text = .Fecha_Hora.Value
            Me.lblPan.Text = .Pan.Value
            Me.lblTarjetahabiente.Text = .Tarjetahabiente.Value
            Me.lblNumAutorizacion.Text = .Num_autorizacion.Value
            Me.lblReferencia.Text = .Num_Referencia.Value
            Me.lblMonto.Text = mont.ToString("c")

            Me.lblEMVAID.Text = .EMV_AID.Value
            Me.lblEMVAppLabel.Text = .EMV_APP_LABEL.Value
            Me.lblEMVARQC.Text = .EMV_ARQC.Value
            Me.lblEMVTC.Text = .EMV_TC.Value
            Me.lblEMVTSI.Text = .EMV_TSI.Value

            Me.lblInfoAdquiriente.Text = .Info_Adquiriente.Value
            Me.lblAppName.Text = .App_Name.Value
            Me.lblPinpadSN.Text = .Pinpad_SN.Value
            Me.lblProsaBDU.Text = .Prosa_BDU.Value
            Me.lblMerchID.Text = .Merch_ID.Value
            ' Uses the same approval test as the result label, so a declined transaction can only
            ' be cancelled.
            Me.cmdAceptar.Visible = .Info_Transaccion.Value.StartsWith("4", StringComparison.Ordinal)
        End With
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        ' Prints by the transaction's clv_firstdata key, using the voucher copy count from
        ' application settings.
        Call FirstDataIntegration.PrintReceipt(Me.FirstDataObject.clv_firstdata, My.Settings.FirstCopiesVoucher)
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' The caller reads this result to tell a cancelled transaction from an accepted one.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
