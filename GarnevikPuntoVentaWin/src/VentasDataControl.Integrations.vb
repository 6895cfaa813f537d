' Reverses card charges through a payment terminal, emails a sale's documents and enrolls
' customers in the loyalty program for the sales screen. The background worker gets a CobroInfo as
' its argument. It sends a cancellation or refund for PrimaryKey to whichever card integration the
' settings select. On any failure it sets blnCancel, and the completion handler then closes
' ProgressDialog. OnEmailCommand loads the sale report, exports its PDF and XML, and lets the user
' confirm recipients in a dialog. It then sends the message over SMTP with credentials from the
' settings. Afiliacion opens the loyalty form in enrollment mode and reloads the customer on OK.
Imports System.Drawing.Printing
Imports EglobalBBVA
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Common.Configuration
Imports Garnevik.PuntoVenta.Library.Common.Localization
Imports Garnevik.PuntoVenta.Library.Common.Logistics
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Win.Logistics.ReportesVenta
Imports System.Net.Mail
Imports System.IO
Imports ControlApp

Partial Public NotInheritable Class VentasDataControl
    Inherits Garnevik.PuntoVenta.Win.DataControl

#Region "  Variable Declaration  "

#End Region

    ''' <summary>
    ''' Runs off the UI thread. If e.Argument is not a CobroInfo, CType throws, and the catch sets
    ''' blnCancel.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        ' Only Bancomer and FirstData are handled. Any other integration value does nothing and
        ' leaves blnCancel unchanged.
        Select Case My.Settings.Integracion
            Case TipoIntegracion.Bancomer
                Try
                    Dim bncm As New BancomerIntegration(TipoTransaccion.CancelacionVenta, CType(e.Argument, CobroInfo).Referencia, PrimaryKey, CType(e.Argument, CobroInfo).Importe, TipoMesesSinIntereses.SinPromocion)
                    ' A failed send shows the terminal's message and sets blnCancel so the caller
                    ' can stop the cancellation. A successful send is saved before the response
                    ' code is examined.
                    If bncm.SendRequest() Then bncm.SaveRequest() Else ControlApplication.BallonMsg(bncm.Message, "Bancomer Applinet", ToolTipIcon.Warning) : blnCancel = True : Return

                    ' A receipt prints only for codes "00" or "05". Any other code after a
                    ' successful send prints nothing and does not set blnCancel.
                    If bncm.CodigoResponse = "00" OrElse bncm.CodigoResponse = "05" Then BancomerIntegration.PrintReceipt(bncm.clv_bancomer)
                Catch Exception As Exception
                    ControlApplication.BallonMsg(Exception.Message, "", ToolTipIcon.Warning) : blnCancel = True : Return

                End Try

            Case TipoIntegracion.FirstData
                '   firstdata

                Try
                    ' The component is started before every request is built.
                    FirstDataIntegration.RunComponent()

                    Dim fd = New FirstDataIntegration(TipoOperacionPinPad.Devolucion, PrimaryKey, CType(e.Argument, CobroInfo).Importe)
                    ' Both outcomes save the request and print a receipt. Success prints the
                    ' configured number of copies, while failure prints exactly one and then sets
                    ' blnCancel.
                    If fd.sendRequest() Then
                        fd.SaveRequest()
                        Call FirstDataIntegration.PrintReceipt(fd.clv_firstdata, My.Settings.FirstCopiesVoucher)
                    Else

                        ControlApplication.BallonMsg(fd.Message, "First Data", ToolTipIcon.Warning)
                        fd.SaveRequest()
                        Call FirstDataIntegration.PrintReceipt(fd.clv_firstdata, 1)
                        blnCancel = True
                        Return

                    End If

                Catch Exception As Exception
                    ControlApplication.BallonMsg(Exception.Message, "First Data", ToolTipIcon.Warning)
                    blnCancel = True
                    Return
                End Try

        End Select

    End Sub

    ''' <summary>
    ''' Raised after DoWork finishes, including its early returns, so the progress dialog closes on
    ''' every outcome. blnCancel alone tells whether the operation failed.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        ProgressDialog.Close()

    End Sub

    ''' <summary>
    ''' The MailAddress constructor throws FormatException for malformed text, which maps to False.
    ''' Null or empty input raises argument exceptions instead, which are not caught here.
    ''' </summary>
    Private Function IsValidEmailFormat(ByVal address As String) As Boolean
        Try
            Dim m = New System.Net.Mail.MailAddress(address)
            Return True
        Catch ex As FormatException
            Return False
        End Try
    End Function

    Friend Sub OnEmailCommand()

        Dim M As MailMessage = Nothing
        Dim E As frmFacturaEmail = Nothing

        Try

            Cursor.Current = Cursors.WaitCursor

            ' Creates the temp folder under the application base directory when it is missing,
            ' before any export runs.
            If Not Directory.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "temp")) Then Directory.CreateDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "temp"))

            ' Stops when the customer email is blank or rejected by Clientes.IsValidEmail. If
            ' _Email is Nothing, Trim throws, and the outer handler reports it.
            If String.IsNullOrEmpty(_Email.Trim) OrElse Not Clientes.IsValidEmail(_Email.Trim) Then

                ControlApplication.BallonMsg(ControlApplication.AppResources.GetString("RequieredCustomerEmail"), "", ToolTipIcon.Warning)

                Return

            End If

            Dim ds As DataSet = CType(IVenta, IMovimiento).GetReporte(CInt(PrimaryKey))

            ' Reads the first row of the Ventas table, so an empty result throws and is reported
            ' by the catch. A document with status "SINAFECTAR" is not emailed.
            If Not ds.Tables(Ventas.TableName).Rows(0)("Estatus") = "SINAFECTAR" Then

                Dim pdfPath As String = ExportPDF(ds)
                ' When ExportXML returns an empty string, no XML attachment is added below.
                Dim xmlPath As String = ExportXML(ds)

                M = New MailMessage
                E = New frmFacturaEmail

                With M
                    .IsBodyHtml = True
                    .From = New MailAddress("facturas@empresa.example")
                    ' The subject is Mov and MovID joined by one space, e.g. "Factura" and "A100"
                    ' give "Factura A100".
                    .Subject = ds.Tables(Ventas.TableName).Rows(0)("Mov") & Space(1) & ds.Tables(Ventas.TableName).Rows(0)("MovID")
                    .Body = GetBody(ds)

                    With E
                        ' The dialog is prefilled with the customer email and the configured CC
                        ' address, and the user may edit both.
                        .txtParaEmail.Text = _Email
                        .txtCCEmail.Text = My.Settings.SMTPCC

                        Select Case .ShowDialog

                            Case Windows.Forms.DialogResult.OK And Not String.IsNullOrEmpty(.txtParaEmail.Text)

                                If IsValidEmailFormat(.txtParaEmail.Text) Then
                                    M.To.Add(.txtParaEmail.Text)
                                Else
                                    MessageBox.Show(ControlApplication.AppResources.GetString("InvalidEmail"), String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    ' Exit Sub inside Try still runs Finally, so the cursor is
                                    ' reset and the message and form are disposed.
                                    Exit Sub
                                End If


                                If Not String.IsNullOrEmpty(.txtCCEmail.Text) Then
                                    If IsValidEmailFormat(.txtCCEmail.Text) Then
                                        M.CC.Add(.txtCCEmail.Text)
                                    Else
                                        MessageBox.Show(ControlApplication.AppResources.GetString("InvalidEmail"), String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                        Exit Sub
                                    End If
                                End If

                                ' The user's text is appended after the HTML body built by
                                ' GetBody.
                                If Not String.IsNullOrEmpty(.txtMensaje.Text) Then M.Body += .txtMensaje.Text

                            Case Else

                                Exit Sub

                        End Select
                    End With

                    ' Attachments are added only after the dialog is accepted, so a cancelled
                    ' dialog never opens the exported files.
                    .Attachments.Clear()
                    .Attachments.Add(New Net.Mail.Attachment(pdfPath))
                    If Not xmlPath = String.Empty Then .Attachments.Add(New Net.Mail.Attachment(xmlPath))

                End With

                Dim NetworkCredential As New System.Net.NetworkCredential(My.Settings.SMTPAccount, My.Settings.SMTPPassword)

                ' The port setting is converted with CInt, and SSL is enabled for every send.
                Using smtp As New SmtpClient(My.Settings.SMTPServer, CInt(My.Settings.SMTPPort))
                    With smtp
                        .Credentials = NetworkCredential
                        .EnableSsl = True
                        .Send(M)
                        ControlApplication.BallonMsg(ControlApplication.AppResources.GetString("EmailSuccess") & Space(1) & E.txtParaEmail.Text, "", ToolTipIcon.Info)
                    End With
                End Using

                ' Disposing the message also disposes its attachments, which releases the exported
                ' files right after sending.
                M.Dispose()

            Else

                ControlApplication.BallonMsg(ControlApplication.AppResources.GetString("CannotPrintAffect"), "", ToolTipIcon.Warning)
                Exit Sub

            End If

        Catch ex As Exception : ControlApplication.BallonMsg(ControlApplication.AppResources.GetString("ErrorEmail") & vbCrLf & ex.Message, "", ToolTipIcon.Error)
        Finally : Cursor.Current = Cursors.Default
            If M IsNot Nothing Then M.Dispose()
            If E IsNot Nothing Then E.Dispose()

        End Try
    End Sub

    Friend Sub Afiliacion()

        Try

            Dim _frm As New frmLealtad
            With _frm
                .LealtadMode = LealtadFormMode.Alta
                Dim _Cliente As String

                ' Enrollment continues only when AsignaCliente accepts the current customer label.
                ' The customer code is read from the form before it is shown, and after OK
                ' SetCustomerData reloads that customer.
                If .AsignaCliente(lblCliente.Text) Then
                    _Cliente = .txtCliente.Text
                    If .ShowDialog() = DialogResult.OK Then SetCustomerData(_Cliente, False)
                End If

            End With
        Catch Exception As Exception

            ' Any error during enrollment is shown as the raw exception message.
            MessageBox.Show(Exception.Message)

        End Try

    End Sub

End Class
