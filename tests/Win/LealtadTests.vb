Imports Garnevik.PuntoVenta.Library.Common.Logistics
Imports Garnevik.PuntoVenta.Win
Imports Settings = Garnevik.PuntoVenta.Win.My.MySettings

Namespace Win
    ''' <summary>The loyalty web service through ProgramaLealtad and the policies.loyalty proxy, against the SOAP
    ''' server stand-in that scripts/test.sh starts.</summary>
    Public Class LealtadTests

        ' ProgramaLealtad: a card's balance and affiliation branch come from the service; an unknown card leaves it
        ' offline, with the service's refusal shown to the user.
        <Fact>
        Public Sub BalanceOfACardAndAnUnknownCard()
            Ui.Run(Sub()
                       Dim main As frmMain = Ui.Start()
                       Try
                           Dim url As String = Settings.Default.WebServiceURL.Replace("pos.asmx", "loyalty.asmx")
                           Dim vip As New ProgramaLealtad("1001", 1, url)
                           Assert.True(vip.Online)
                           Assert.Equal(CDbl(Clientes.GetSaldo("1001", 1).Tables("Clientes").Rows(0)("SaldoPuntos")), vip.Saldo)
                           Assert.NotEqual("", vip.SucursalAfiliacion)

                           Dim nadie As New ProgramaLealtad("2087", 1, url)
                           Assert.False(nadie.Online)
                           Assert.Contains("El cliente no pertenece al programa de lealtad", Ui.Balloon())
                       Finally
                           main.Close()
                       End Try
                   End Sub)
        End Sub
    End Class
End Namespace
