''' <summary>
''' Sets up the customer data control when editing starts and handles extra loyalty commands.
''' StartEdition binds the control to the PrimaryKey record, shows the VIP and email fields by the
''' customer's status, then binds and focuses it. OnOtherCommandClick runs each command against a
''' loyalty program object built for the same key.
''' </summary>
Public NotInheritable Class ClientesDataForm
    Inherits DataForm

    Protected Overrides Sub StartEdition()
        DataControl = ClientesDataControl1
        With ClientesDataControl1
            .SetDataSource(PrimaryKey)
            Select Case EditMode
                Case DataFormEditMode.AddNew
                    Text = ControlApp.ControlApplication.AppResources.GetString("NewCustomers")
                    ' In add mode both VIP-related fields stay hidden.
                    tbClienteVIP.Visible = False
                    tbEmail.Visible = False
                Case DataFormEditMode.Edit
                    .CurrencyManager.Position = 0
                    tbClienteVIP.Visible = ClientesDataControl1.EsVIP
                    ' Email field shows only for a VIP customer whose VIP is not active.
                    tbEmail.Visible = ClientesDataControl1.EsVIP AndAlso ClientesDataControl1.VIPActivo = False
                    Text = ControlApp.ControlApplication.AppResources.GetString("EditCustomers")
            End Select
            .EditMode = EditMode
            .SetBinding()
            .Select()
        End With
    End Sub

    Protected Overrides Sub OnOtherCommandClick(ByVal key As String)
        ' A new loyalty object is built on each click from the customer key, the configured branch
        ' and the service URL.
        Dim p As New ProgramaLealtad(PrimaryKey, My.Settings.Sucursal, My.Settings.LoyaltyWebServiceURL)
        Select Case key
            Case cmdSendMail.Key
                p.SendMail(ClientesDataControl1.Tarjeta)
                ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("EmailActivationSuccess"), "", ToolTipIcon.Info)
            Case cmdKardex.Key
                p.KardexLealtad()
            Case cmdSaldo.Key
                ' Fills the resource template's placeholders; <Puntos> and <Saldo> both come from
                ' Saldo, formatted as a number and as currency.
                ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("VIPBalance").Replace("<Cliente>", PrimaryKey).Replace("<Puntos>", Format(p.Saldo, "N2")).Replace("<Saldo>", Format(p.Saldo, "c")).Replace("<Enter>", vbCrLf).Replace("<Sucursal>", p.SucursalAfiliacion), "", ToolTipIcon.Info)
        End Select
    End Sub

    Private Sub ClientesDataControl1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClientesDataControl1.Load

    End Sub
End Class
