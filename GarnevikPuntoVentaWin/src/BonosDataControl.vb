''' <summary>
''' Shows a sales-bonus dashboard for one branch, built from a row of the DashboardTable member of
''' the shared DataSet. SetBinding fills some labels directly from DataRowView, binds most others
''' through AddBinding with number or currency formats, and points a grid at a second table.
''' Difference, growth and bonus labels get their own Binding objects so FormatLabelColor can colour
''' them by sign. DataMember must be set before any binding is built, because every binding path is
''' formed from it.
''' </summary>
Public NotInheritable Class BonosDataControl
    Inherits DataControl

    ''' <summary>
    ''' Handles Binding.Format, so sender is the Binding and cevent.Value is still the raw number
    ''' before formatting: -12.5 gives red, 0 black, 3 navy. A value that fails CDbl, such as
    ''' DBNull, is caught and leaves the colour as it was.
    ''' </summary>
    Private Sub FormatLabelColor(ByVal sender As Object, ByVal cevent As ConvertEventArgs)
        Try
            If CDbl(cevent.Value) < 0 Then CType(sender.control, Label).ForeColor = Color.Red
            If CDbl(cevent.Value) = 0 Then CType(sender.control, Label).ForeColor = Color.Black
            If CDbl(cevent.Value) > 0 Then CType(sender.control, Label).ForeColor = Color.Navy
        Catch ex As Exception
        End Try
    End Sub

    Public Overrides Sub SetBinding()

        ' Set first: the Binding paths below are built as DataMember & ".Field".
        DataMember = PuntoVenta.Library.Common.Logistics.Ventas.DashboardTable

        Dim strMes As String
        Dim strMesanterior As String
        Dim strFormatMoneda As String

        ' The "<Mes>" placeholder is replaced in place, so a second call finds nothing to replace
        ' and the labels keep the first month. "MMM yy" uses the current culture's abbreviated
        ' month name.
        strMes = CDate(DataRowView.Item("Fecha")).ToString("MMM yy").ToUpper
        lblTotalMes.Text = lblTotalMes.Text.Replace("<Mes>", strMes)
        lblMetaMesImporte.Text = lblMetaMesImporte.Text.Replace("<Mes>", strMes)
        lblMetaMesPiezas.Text = lblMetaMesPiezas.Text.Replace("<Mes>", strMes)

        ' Same month one year earlier, for the historical comparison label.
        strMesanterior = CDate(DataRowView.Item("Fecha")).AddYears(-1).ToString("MMM yy").ToUpper
        lblHistoricoMes.Text = lblHistoricoMes.Text.Replace("<Mes>", strMesanterior)

        AddBinding(lblSucursal, "Text", "Nombre", "")
        ' Set once from the current row, not bound, so it does not follow later changes to the
        ' row.
        lblFecha.Text = CDate(DataRowView.Item("Fecha")).ToString("MMMM yyyy").ToUpper
        AddBinding(lblDiasTrabajo, "Text", "DiasRestantes", "")
        AddBinding(lblAgentes, "Text", "Agentes", "N0")

        AddBinding(lblImporteTotal, "Text", "ImporteTotal", "c")
        AddBinding(lblBase, "Text", "Base", "c")
        AddBinding(lblHistorico, "Text", "Historico", "c")

        '---- Actual
        Select Case DataRowView.Item("BonosActivos")
            Case Is = False
                lblBonosActivos.Text = ControlApp.ControlApplication.AppResources.GetString("Inactive")
                pnlHeader.BackColor = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(77, Byte), Integer))
            Case Is = True
                lblBonosActivos.Text = ControlApp.ControlApplication.AppResources.GetString("Active")
                pnlHeader.BackColor = Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(77, Byte), Integer))
        End Select

        AddBinding(lblActivar, "Text", "Activar", "c")

        ' Static text, count over minimum: 3 and 5 give "3/5". CInt rounds any fractional values.
        lblInvCiclicos.Text = CInt(DataRowView.Item("InventariosCiclicos")) & "/" & CInt(DataRowView.Item("MinimoInventarios"))

        ' Sections are positive;negative;zero with a literal "$", so -1234.5 shows "-$1,234.50"
        ' and 0 shows "$0.00" whatever the culture's currency symbol.
        strFormatMoneda = "$#,###,##0.00;-$#,###,##0.00;$0.00"

        '---- Meta diaria y diferencia
        AddBinding(lblMetaDiariaImporte, "Text", "MetaDiariaImporte", "c")
        AddBinding(lblImporteHoy, "Text", "ImporteHoy", "c")
        ' formattingEnabled True is needed for FormatString to apply and for the Format event to
        ' run FormatLabelColor.
        Dim binding As System.Windows.Forms.Binding = New Binding("Text", DataSet, DataMember & ".DiferenciaImporteHoy", True)
        AddHandler binding.Format, AddressOf FormatLabelColor
        binding.FormatString = "c"
        AddBinding(lblDiferenciaImporteHoy, binding)


        '---- Meta mensual e importe
        AddBinding(lblImporte, "Text", "Importe", "c")
        AddBinding(lblMetaMensualImporte, "Text", "MetaMensualImporte", "c")
        binding = New Binding("Text", DataSet, DataMember & ".DiferenciaImporte", True)
        AddHandler binding.Format, AddressOf FormatLabelColor
        binding.FormatString = "c"
        AddBinding(lblDiferenciaImporte, binding)


        AddBinding(lblMetaDiariaPiezas, "Text", "MetaDiariaPiezas", "N0")
        AddBinding(lblPiezasHoy, "Text", "PiezasHoy", "N0")
        binding = New Binding("Text", DataSet, DataMember & ".DiferenciaPiezasHoy", True)
        AddHandler binding.Format, AddressOf FormatLabelColor
        binding.FormatString = "N0"
        AddBinding(lblDiferenciaPiezasHoy, binding)

        AddBinding(lblPiezas, "Text", "Piezas", "N0")
        AddBinding(lblMetaMensualPiezas, "Text", "MetaMensualPiezas", "N0")
        binding = New Binding("Text", DataSet, DataMember & ".DiferenciaPiezas", True)
        AddHandler binding.Format, AddressOf FormatLabelColor
        binding.FormatString = "N0"
        AddBinding(lblDiferenciaPiezas, binding)

        AddBinding(lblRanking, "Text", "Ranking", "N0")
        binding = New Binding("Text", DataSet, DataMember & ".Crecimiento", True)
        AddHandler binding.Format, AddressOf FormatLabelColor
        ' Growth is shown to four decimals and coloured by sign like the differences.
        binding.FormatString = "N4"
        AddBinding(lblCrecimiento, binding)
        AddBinding(lblBonoXCrecimiento, "Text", "BonoXCrecimiento", "c")
        AddBinding(lblBonoXCrecimientoXAgente, "Text", "BonoXCrecimientoXAgente", "c")

        ' The grid reads a separate table, BonoXCrecimiento, from the same DataSet rather than
        ' DashboardTable.
        With grdRankings
            .DataSource = DataSet
            .DataMember = "BonoXCrecimiento"
        End With

        binding = New Binding("Text", DataSet, DataMember & ".BonoXImporte", True)
        AddHandler binding.Format, AddressOf FormatLabelColor
        binding.FormatString = "c"
        AddBinding(lblBonoXImporte, binding)

        binding = New Binding("Text", DataSet, DataMember & ".BonoXPiezas", True)
        AddHandler binding.Format, AddressOf FormatLabelColor
        binding.FormatString = "c"
        AddBinding(lblBonoXPiezas, binding)

        AddBinding(lblFaltantes, "Text", "Faltantes", strFormatMoneda)
        AddBinding(lblDiferencias, "Text", "Diferencias", strFormatMoneda)

        AddBinding(lblFaltantesXAgente, "Text", "FaltantesXAgente", strFormatMoneda)
        AddBinding(lblDiferenciasXAgente, "Text", "DiferenciasXAgente", strFormatMoneda)

    End Sub

    ''' <summary>
    ''' Opens the bonus policy page through OpenURL when the link is clicked.
    ''' </summary>
    Private Sub lnkPoliticas_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkPoliticas.LinkClicked
        OpenURL("https://sites.example/pos/manual-de-operacion/bonos")
    End Sub
End Class
