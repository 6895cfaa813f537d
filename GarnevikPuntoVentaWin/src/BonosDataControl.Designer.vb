<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BonosDataControl
    Inherits Win.DataControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BonosDataControl))
        Dim SuperTipSettings1 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings2 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings3 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings4 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings5 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings6 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings7 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings8 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings9 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings10 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim grdRankings_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim SuperTipSettings11 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Me.tpnlDashboard = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlFaltantes = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblDiferenciasXAgente = New System.Windows.Forms.Label()
        Me.lblFaltantesXAgente = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lblDiferencias = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblFaltantes = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.pnlBonoPiezas1 = New System.Windows.Forms.Panel()
        Me.lblDiferenciaPiezasHoy = New System.Windows.Forms.Label()
        Me.lblPiezasHoy = New System.Windows.Forms.Label()
        Me.lblMetaDiariaPiezas = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblBonoXPiezas = New System.Windows.Forms.Label()
        Me.lblDiferenciaPiezas = New System.Windows.Forms.Label()
        Me.lblMetaMensualPiezas = New System.Windows.Forms.Label()
        Me.lblPiezas = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblMetaMesPiezas = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.pnlBonoImporte = New System.Windows.Forms.Panel()
        Me.lblDiferenciaImporteHoy = New System.Windows.Forms.Label()
        Me.lblImporteHoy = New System.Windows.Forms.Label()
        Me.lblMetaDiariaImporte = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblBonoXImporte = New System.Windows.Forms.Label()
        Me.lblDiferenciaImporte = New System.Windows.Forms.Label()
        Me.lblMetaMensualImporte = New System.Windows.Forms.Label()
        Me.lblImporte = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblMetaMesImporte = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.lblHistorico = New System.Windows.Forms.Label()
        Me.lblHistoricoMes = New System.Windows.Forms.Label()
        Me.lblActivar = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblBonosActivos = New System.Windows.Forms.Label()
        Me.lblBase = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblImporteTotal = New System.Windows.Forms.Label()
        Me.lblTotalMes = New System.Windows.Forms.Label()
        Me.lblAgentes = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblDiasTrabajo = New System.Windows.Forms.Label()
        Me.lblFecha = New System.Windows.Forms.Label()
        Me.lblSucursal = New System.Windows.Forms.Label()
        Me.pnlBonoIndividual = New System.Windows.Forms.Panel()
        Me.grdRankings = New Janus.Windows.GridEX.GridEX()
        Me.lblBonoXCrecimientoXAgente = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblBonoXCrecimiento = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblCrecimiento = New System.Windows.Forms.Label()
        Me.lblRanking = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.pnlDashboard = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lnkPoliticas = New System.Windows.Forms.LinkLabel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblInvCiclicos = New System.Windows.Forms.Label()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpnlDashboard.SuspendLayout()
        Me.pnlFaltantes.SuspendLayout()
        Me.pnlBonoPiezas1.SuspendLayout()
        Me.pnlBonoImporte.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        Me.pnlBonoIndividual.SuspendLayout()
        CType(Me.grdRankings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDashboard.SuspendLayout()
        Me.SuspendLayout()
        '
        'tpnlDashboard
        '
        Me.tpnlDashboard.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.tpnlDashboard, "tpnlDashboard")
        Me.tpnlDashboard.Controls.Add(Me.pnlFaltantes, 0, 2)
        Me.tpnlDashboard.Controls.Add(Me.pnlBonoPiezas1, 1, 1)
        Me.tpnlDashboard.Controls.Add(Me.pnlBonoImporte, 0, 1)
        Me.tpnlDashboard.Controls.Add(Me.pnlHeader, 0, 0)
        Me.tpnlDashboard.Controls.Add(Me.pnlBonoIndividual, 2, 1)
        Me.tpnlDashboard.Controls.Add(Me.pnlDashboard, 2, 2)
        Me.tpnlDashboard.Name = "tpnlDashboard"
        '
        'pnlFaltantes
        '
        Me.pnlFaltantes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpnlDashboard.SetColumnSpan(Me.pnlFaltantes, 2)
        Me.pnlFaltantes.Controls.Add(Me.Label28)
        Me.pnlFaltantes.Controls.Add(Me.lblDiferenciasXAgente)
        Me.pnlFaltantes.Controls.Add(Me.lblFaltantesXAgente)
        Me.pnlFaltantes.Controls.Add(Me.Label26)
        Me.pnlFaltantes.Controls.Add(Me.lblDiferencias)
        Me.pnlFaltantes.Controls.Add(Me.Label27)
        Me.pnlFaltantes.Controls.Add(Me.lblFaltantes)
        Me.pnlFaltantes.Controls.Add(Me.Label29)
        resources.ApplyResources(Me.pnlFaltantes, "pnlFaltantes")
        Me.pnlFaltantes.Name = "pnlFaltantes"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'lblDiferenciasXAgente
        '
        resources.ApplyResources(Me.lblDiferenciasXAgente, "lblDiferenciasXAgente")
        Me.lblDiferenciasXAgente.ForeColor = System.Drawing.Color.Red
        Me.lblDiferenciasXAgente.Name = "lblDiferenciasXAgente"
        '
        'lblFaltantesXAgente
        '
        resources.ApplyResources(Me.lblFaltantesXAgente, "lblFaltantesXAgente")
        Me.lblFaltantesXAgente.ForeColor = System.Drawing.Color.Red
        Me.lblFaltantesXAgente.Name = "lblFaltantesXAgente"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'lblDiferencias
        '
        resources.ApplyResources(Me.lblDiferencias, "lblDiferencias")
        Me.lblDiferencias.ForeColor = System.Drawing.Color.Red
        Me.lblDiferencias.Name = "lblDiferencias"
        SuperTipSettings1.ImageListProvider = Nothing
        Me.JanusSuperTip1.SetSuperTip(Me.lblDiferencias, SuperTipSettings1)
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'lblFaltantes
        '
        resources.ApplyResources(Me.lblFaltantes, "lblFaltantes")
        Me.lblFaltantes.ForeColor = System.Drawing.Color.Red
        Me.lblFaltantes.Name = "lblFaltantes"
        SuperTipSettings2.ImageListProvider = Nothing
        Me.JanusSuperTip1.SetSuperTip(Me.lblFaltantes, SuperTipSettings2)
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'pnlBonoPiezas1
        '
        Me.pnlBonoPiezas1.BackColor = System.Drawing.Color.Transparent
        Me.pnlBonoPiezas1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBonoPiezas1.Controls.Add(Me.lblDiferenciaPiezasHoy)
        Me.pnlBonoPiezas1.Controls.Add(Me.lblPiezasHoy)
        Me.pnlBonoPiezas1.Controls.Add(Me.lblMetaDiariaPiezas)
        Me.pnlBonoPiezas1.Controls.Add(Me.Label21)
        Me.pnlBonoPiezas1.Controls.Add(Me.Label22)
        Me.pnlBonoPiezas1.Controls.Add(Me.Label23)
        Me.pnlBonoPiezas1.Controls.Add(Me.lblBonoXPiezas)
        Me.pnlBonoPiezas1.Controls.Add(Me.lblDiferenciaPiezas)
        Me.pnlBonoPiezas1.Controls.Add(Me.lblMetaMensualPiezas)
        Me.pnlBonoPiezas1.Controls.Add(Me.lblPiezas)
        Me.pnlBonoPiezas1.Controls.Add(Me.Label7)
        Me.pnlBonoPiezas1.Controls.Add(Me.Label6)
        Me.pnlBonoPiezas1.Controls.Add(Me.lblMetaMesPiezas)
        Me.pnlBonoPiezas1.Controls.Add(Me.Label11)
        Me.pnlBonoPiezas1.Controls.Add(Me.Label16)
        resources.ApplyResources(Me.pnlBonoPiezas1, "pnlBonoPiezas1")
        Me.pnlBonoPiezas1.Name = "pnlBonoPiezas1"
        '
        'lblDiferenciaPiezasHoy
        '
        resources.ApplyResources(Me.lblDiferenciaPiezasHoy, "lblDiferenciaPiezasHoy")
        Me.lblDiferenciaPiezasHoy.Name = "lblDiferenciaPiezasHoy"
        SuperTipSettings3.ImageListProvider = Nothing
        Me.JanusSuperTip1.SetSuperTip(Me.lblDiferenciaPiezasHoy, SuperTipSettings3)
        '
        'lblPiezasHoy
        '
        resources.ApplyResources(Me.lblPiezasHoy, "lblPiezasHoy")
        Me.lblPiezasHoy.Name = "lblPiezasHoy"
        SuperTipSettings4.ImageListProvider = Nothing
        Me.JanusSuperTip1.SetSuperTip(Me.lblPiezasHoy, SuperTipSettings4)
        '
        'lblMetaDiariaPiezas
        '
        resources.ApplyResources(Me.lblMetaDiariaPiezas, "lblMetaDiariaPiezas")
        Me.lblMetaDiariaPiezas.Name = "lblMetaDiariaPiezas"
        SuperTipSettings5.ImageListProvider = Nothing
        Me.JanusSuperTip1.SetSuperTip(Me.lblMetaDiariaPiezas, SuperTipSettings5)
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'lblBonoXPiezas
        '
        resources.ApplyResources(Me.lblBonoXPiezas, "lblBonoXPiezas")
        Me.lblBonoXPiezas.Name = "lblBonoXPiezas"
        '
        'lblDiferenciaPiezas
        '
        resources.ApplyResources(Me.lblDiferenciaPiezas, "lblDiferenciaPiezas")
        Me.lblDiferenciaPiezas.Name = "lblDiferenciaPiezas"
        '
        'lblMetaMensualPiezas
        '
        resources.ApplyResources(Me.lblMetaMensualPiezas, "lblMetaMensualPiezas")
        Me.lblMetaMensualPiezas.Name = "lblMetaMensualPiezas"
        '
        'lblPiezas
        '
        resources.ApplyResources(Me.lblPiezas, "lblPiezas")
        Me.lblPiezas.Name = "lblPiezas"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'lblMetaMesPiezas
        '
        resources.ApplyResources(Me.lblMetaMesPiezas, "lblMetaMesPiezas")
        Me.lblMetaMesPiezas.Name = "lblMetaMesPiezas"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'pnlBonoImporte
        '
        Me.pnlBonoImporte.BackColor = System.Drawing.Color.Transparent
        Me.pnlBonoImporte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBonoImporte.Controls.Add(Me.lblDiferenciaImporteHoy)
        Me.pnlBonoImporte.Controls.Add(Me.lblImporteHoy)
        Me.pnlBonoImporte.Controls.Add(Me.lblMetaDiariaImporte)
        Me.pnlBonoImporte.Controls.Add(Me.Label8)
        Me.pnlBonoImporte.Controls.Add(Me.Label9)
        Me.pnlBonoImporte.Controls.Add(Me.Label10)
        Me.pnlBonoImporte.Controls.Add(Me.lblBonoXImporte)
        Me.pnlBonoImporte.Controls.Add(Me.lblDiferenciaImporte)
        Me.pnlBonoImporte.Controls.Add(Me.lblMetaMensualImporte)
        Me.pnlBonoImporte.Controls.Add(Me.lblImporte)
        Me.pnlBonoImporte.Controls.Add(Me.Label12)
        Me.pnlBonoImporte.Controls.Add(Me.Label13)
        Me.pnlBonoImporte.Controls.Add(Me.lblMetaMesImporte)
        Me.pnlBonoImporte.Controls.Add(Me.Label1)
        Me.pnlBonoImporte.Controls.Add(Me.Label4)
        resources.ApplyResources(Me.pnlBonoImporte, "pnlBonoImporte")
        Me.pnlBonoImporte.Name = "pnlBonoImporte"
        '
        'lblDiferenciaImporteHoy
        '
        resources.ApplyResources(Me.lblDiferenciaImporteHoy, "lblDiferenciaImporteHoy")
        Me.lblDiferenciaImporteHoy.Name = "lblDiferenciaImporteHoy"
        SuperTipSettings6.ImageListProvider = Nothing
        Me.JanusSuperTip1.SetSuperTip(Me.lblDiferenciaImporteHoy, SuperTipSettings6)
        '
        'lblImporteHoy
        '
        resources.ApplyResources(Me.lblImporteHoy, "lblImporteHoy")
        Me.lblImporteHoy.Name = "lblImporteHoy"
        SuperTipSettings7.ImageListProvider = Nothing
        Me.JanusSuperTip1.SetSuperTip(Me.lblImporteHoy, SuperTipSettings7)
        '
        'lblMetaDiariaImporte
        '
        resources.ApplyResources(Me.lblMetaDiariaImporte, "lblMetaDiariaImporte")
        Me.lblMetaDiariaImporte.Name = "lblMetaDiariaImporte"
        SuperTipSettings8.ImageListProvider = Nothing
        Me.JanusSuperTip1.SetSuperTip(Me.lblMetaDiariaImporte, SuperTipSettings8)
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'lblBonoXImporte
        '
        resources.ApplyResources(Me.lblBonoXImporte, "lblBonoXImporte")
        Me.lblBonoXImporte.Name = "lblBonoXImporte"
        '
        'lblDiferenciaImporte
        '
        resources.ApplyResources(Me.lblDiferenciaImporte, "lblDiferenciaImporte")
        Me.lblDiferenciaImporte.Name = "lblDiferenciaImporte"
        '
        'lblMetaMensualImporte
        '
        resources.ApplyResources(Me.lblMetaMensualImporte, "lblMetaMensualImporte")
        Me.lblMetaMensualImporte.Name = "lblMetaMensualImporte"
        SuperTipSettings9.ImageListProvider = Nothing
        Me.JanusSuperTip1.SetSuperTip(Me.lblMetaMensualImporte, SuperTipSettings9)
        '
        'lblImporte
        '
        resources.ApplyResources(Me.lblImporte, "lblImporte")
        Me.lblImporte.Name = "lblImporte"
        SuperTipSettings10.ImageListProvider = Nothing
        Me.JanusSuperTip1.SetSuperTip(Me.lblImporte, SuperTipSettings10)
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'lblMetaMesImporte
        '
        resources.ApplyResources(Me.lblMetaMesImporte, "lblMetaMesImporte")
        Me.lblMetaMesImporte.Name = "lblMetaMesImporte"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tpnlDashboard.SetColumnSpan(Me.pnlHeader, 3)
        Me.pnlHeader.Controls.Add(Me.lblInvCiclicos)
        Me.pnlHeader.Controls.Add(Me.Label14)
        Me.pnlHeader.Controls.Add(Me.lblHistorico)
        Me.pnlHeader.Controls.Add(Me.lblHistoricoMes)
        Me.pnlHeader.Controls.Add(Me.lblActivar)
        Me.pnlHeader.Controls.Add(Me.Label3)
        Me.pnlHeader.Controls.Add(Me.lblBonosActivos)
        Me.pnlHeader.Controls.Add(Me.lblBase)
        Me.pnlHeader.Controls.Add(Me.Label2)
        Me.pnlHeader.Controls.Add(Me.lblImporteTotal)
        Me.pnlHeader.Controls.Add(Me.lblTotalMes)
        Me.pnlHeader.Controls.Add(Me.lblAgentes)
        Me.pnlHeader.Controls.Add(Me.Label25)
        Me.pnlHeader.Controls.Add(Me.Label19)
        Me.pnlHeader.Controls.Add(Me.lblDiasTrabajo)
        Me.pnlHeader.Controls.Add(Me.lblFecha)
        Me.pnlHeader.Controls.Add(Me.lblSucursal)
        resources.ApplyResources(Me.pnlHeader, "pnlHeader")
        Me.pnlHeader.Name = "pnlHeader"
        '
        'lblHistorico
        '
        Me.lblHistorico.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblHistorico, "lblHistorico")
        Me.lblHistorico.ForeColor = System.Drawing.Color.White
        Me.lblHistorico.Name = "lblHistorico"
        '
        'lblHistoricoMes
        '
        Me.lblHistoricoMes.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblHistoricoMes, "lblHistoricoMes")
        Me.lblHistoricoMes.ForeColor = System.Drawing.Color.White
        Me.lblHistoricoMes.Name = "lblHistoricoMes"
        '
        'lblActivar
        '
        Me.lblActivar.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblActivar, "lblActivar")
        Me.lblActivar.ForeColor = System.Drawing.Color.White
        Me.lblActivar.Name = "lblActivar"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        '
        'lblBonosActivos
        '
        Me.lblBonosActivos.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblBonosActivos, "lblBonosActivos")
        Me.lblBonosActivos.ForeColor = System.Drawing.Color.White
        Me.lblBonosActivos.Name = "lblBonosActivos"
        '
        'lblBase
        '
        Me.lblBase.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblBase, "lblBase")
        Me.lblBase.ForeColor = System.Drawing.Color.White
        Me.lblBase.Name = "lblBase"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        '
        'lblImporteTotal
        '
        Me.lblImporteTotal.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblImporteTotal, "lblImporteTotal")
        Me.lblImporteTotal.ForeColor = System.Drawing.Color.White
        Me.lblImporteTotal.Name = "lblImporteTotal"
        '
        'lblTotalMes
        '
        Me.lblTotalMes.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblTotalMes, "lblTotalMes")
        Me.lblTotalMes.ForeColor = System.Drawing.Color.White
        Me.lblTotalMes.Name = "lblTotalMes"
        '
        'lblAgentes
        '
        resources.ApplyResources(Me.lblAgentes, "lblAgentes")
        Me.lblAgentes.BackColor = System.Drawing.Color.Transparent
        Me.lblAgentes.ForeColor = System.Drawing.Color.White
        Me.lblAgentes.Name = "lblAgentes"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Name = "Label25"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Name = "Label19"
        '
        'lblDiasTrabajo
        '
        resources.ApplyResources(Me.lblDiasTrabajo, "lblDiasTrabajo")
        Me.lblDiasTrabajo.ForeColor = System.Drawing.Color.White
        Me.lblDiasTrabajo.Name = "lblDiasTrabajo"
        '
        'lblFecha
        '
        resources.ApplyResources(Me.lblFecha, "lblFecha")
        Me.lblFecha.BackColor = System.Drawing.Color.Transparent
        Me.lblFecha.ForeColor = System.Drawing.Color.White
        Me.lblFecha.Name = "lblFecha"
        '
        'lblSucursal
        '
        Me.lblSucursal.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblSucursal, "lblSucursal")
        Me.lblSucursal.ForeColor = System.Drawing.Color.White
        Me.lblSucursal.Name = "lblSucursal"
        '
        'pnlBonoIndividual
        '
        Me.pnlBonoIndividual.BackColor = System.Drawing.Color.Transparent
        Me.pnlBonoIndividual.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBonoIndividual.Controls.Add(Me.grdRankings)
        Me.pnlBonoIndividual.Controls.Add(Me.lblBonoXCrecimientoXAgente)
        Me.pnlBonoIndividual.Controls.Add(Me.Label15)
        Me.pnlBonoIndividual.Controls.Add(Me.lblBonoXCrecimiento)
        Me.pnlBonoIndividual.Controls.Add(Me.Label17)
        Me.pnlBonoIndividual.Controls.Add(Me.lblCrecimiento)
        Me.pnlBonoIndividual.Controls.Add(Me.lblRanking)
        Me.pnlBonoIndividual.Controls.Add(Me.Label18)
        Me.pnlBonoIndividual.Controls.Add(Me.Label20)
        Me.pnlBonoIndividual.Controls.Add(Me.Label24)
        resources.ApplyResources(Me.pnlBonoIndividual, "pnlBonoIndividual")
        Me.pnlBonoIndividual.Name = "pnlBonoIndividual"
        '
        'grdRankings
        '
        Me.grdRankings.AllowColumnDrag = False
        Me.grdRankings.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdRankings.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.grdRankings, "grdRankings")
        resources.ApplyResources(grdRankings_DesignTimeLayout, "grdRankings_DesignTimeLayout")
        Me.grdRankings.DesignTimeLayout = grdRankings_DesignTimeLayout
        Me.grdRankings.GroupByBoxVisible = False
        Me.grdRankings.HeaderFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[True]
        Me.grdRankings.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.grdRankings.Name = "grdRankings"
        Me.grdRankings.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Managed
        Me.grdRankings.RowFormatStyle.BackColor = System.Drawing.Color.Transparent
        Me.grdRankings.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'lblBonoXCrecimientoXAgente
        '
        resources.ApplyResources(Me.lblBonoXCrecimientoXAgente, "lblBonoXCrecimientoXAgente")
        Me.lblBonoXCrecimientoXAgente.Name = "lblBonoXCrecimientoXAgente"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'lblBonoXCrecimiento
        '
        resources.ApplyResources(Me.lblBonoXCrecimiento, "lblBonoXCrecimiento")
        Me.lblBonoXCrecimiento.Name = "lblBonoXCrecimiento"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'lblCrecimiento
        '
        resources.ApplyResources(Me.lblCrecimiento, "lblCrecimiento")
        Me.lblCrecimiento.Name = "lblCrecimiento"
        '
        'lblRanking
        '
        resources.ApplyResources(Me.lblRanking, "lblRanking")
        Me.lblRanking.Name = "lblRanking"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'pnlDashboard
        '
        Me.pnlDashboard.Controls.Add(Me.Label5)
        Me.pnlDashboard.Controls.Add(Me.lnkPoliticas)
        resources.ApplyResources(Me.pnlDashboard, "pnlDashboard")
        Me.pnlDashboard.Name = "pnlDashboard"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'lnkPoliticas
        '
        resources.ApplyResources(Me.lnkPoliticas, "lnkPoliticas")
        Me.lnkPoliticas.BackColor = System.Drawing.Color.Transparent
        Me.lnkPoliticas.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkPoliticas.LinkColor = System.Drawing.Color.Blue
        Me.lnkPoliticas.Name = "lnkPoliticas"
        SuperTipSettings11.ImageListProvider = Nothing
        Me.JanusSuperTip1.SetSuperTip(Me.lnkPoliticas, SuperTipSettings11)
        Me.lnkPoliticas.TabStop = True
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Name = "Label14"
        '
        'lblInvCiclicos
        '
        resources.ApplyResources(Me.lblInvCiclicos, "lblInvCiclicos")
        Me.lblInvCiclicos.ForeColor = System.Drawing.Color.White
        Me.lblInvCiclicos.Name = "lblInvCiclicos"
        '
        'BonosDataControl
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.tpnlDashboard)
        Me.Name = "BonosDataControl"
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpnlDashboard.ResumeLayout(False)
        Me.pnlFaltantes.ResumeLayout(False)
        Me.pnlBonoPiezas1.ResumeLayout(False)
        Me.pnlBonoImporte.ResumeLayout(False)
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHeader.PerformLayout()
        Me.pnlBonoIndividual.ResumeLayout(False)
        CType(Me.grdRankings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDashboard.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tpnlDashboard As TableLayoutPanel
    Friend WithEvents pnlHeader As Panel
    Friend WithEvents lblAgentes As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents lnkPoliticas As LinkLabel
    Friend WithEvents Label19 As Label
    Friend WithEvents lblDiasTrabajo As Label
    Friend WithEvents lblFecha As Label
    Friend WithEvents lblSucursal As Label
    Friend WithEvents lblBase As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblImporteTotal As Label
    Friend WithEvents lblTotalMes As Label
    Friend WithEvents lblBonosActivos As Label
    Friend WithEvents lblActivar As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents pnlBonoImporte As Panel
    Friend WithEvents lblBonoXImporte As Label
    Friend WithEvents lblDiferenciaImporte As Label
    Friend WithEvents lblMetaMensualImporte As Label
    Friend WithEvents lblImporte As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents lblMetaMesImporte As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents lblDiferenciaImporteHoy As Label
    Friend WithEvents lblImporteHoy As Label
    Friend WithEvents lblMetaDiariaImporte As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents pnlBonoPiezas1 As Panel
    Friend WithEvents lblBonoXPiezas As Label
    Friend WithEvents lblDiferenciaPiezas As Label
    Friend WithEvents lblMetaMensualPiezas As Label
    Friend WithEvents lblPiezas As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents lblMetaMesPiezas As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents lblDiferenciaPiezasHoy As Label
    Friend WithEvents lblPiezasHoy As Label
    Friend WithEvents lblMetaDiariaPiezas As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents pnlBonoIndividual As Panel
    Friend WithEvents lblBonoXCrecimiento As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents lblCrecimiento As Label
    Friend WithEvents lblRanking As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents pnlFaltantes As Panel
    Friend WithEvents Label28 As Label
    Friend WithEvents lblDiferenciasXAgente As Label
    Friend WithEvents lblFaltantesXAgente As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents lblDiferencias As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents lblFaltantes As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents lblHistorico As Label
    Friend WithEvents lblHistoricoMes As Label
    Friend WithEvents pnlDashboard As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents lblBonoXCrecimientoXAgente As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents grdRankings As Janus.Windows.GridEX.GridEX
    Friend WithEvents lblInvCiclicos As Label
    Friend WithEvents Label14 As Label
End Class
