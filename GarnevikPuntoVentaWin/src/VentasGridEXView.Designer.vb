<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class VentasGridEXView
    Inherits Garnevik.PuntoVenta.Win.GridEXView

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VentasGridEXView))
        Dim GridEX_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.VentasFilterControl1 = New Garnevik.PuntoVenta.Win.VentasFilterControl()
        Me.rbngVentas = New Janus.Windows.Ribbon.RibbonGroup()
        Me.cmdGenerarFactura = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdProcesarPendientes = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdSearchProducto = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdVentaKardex = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rtabMovimientos = New Janus.Windows.Ribbon.RibbonTab()
        Me.rbngMovimientos = New Janus.Windows.Ribbon.RibbonGroup()
        Me.cmdMovSeparator0 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.cmdNota = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdMovSeparator1 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.cmdFactura = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdMovSeparator2 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.cmdFacturaElectronica = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdMovSeparator3 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.cmdCotizacion = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdMovSeparator4 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.cmdPedido = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdMovSeparator5 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.cmdDevolucion = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdMovSeparator6 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.cmdDevolucionElectronica = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdServicio = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdMovSeparator8 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.cmdMovSeparator9 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.cmdSearchPrices = New Janus.Windows.Ribbon.ButtonCommand()
        Me.SeparatorCommand4 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.rbngLealtad = New Janus.Windows.Ribbon.RibbonGroup()
        Me.cmdLealtadSeparator0 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.rcmdAltaLealtad = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdLealtadSeparator1 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.rcmdRenewLealtad = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdLealtadSeparator2 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.rcmdSaldoLealtad = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdLealtadSeparator3 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.rcmdKardexLealtad = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdLealtadSeparator4 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.rbngBancomer = New Janus.Windows.Ribbon.RibbonGroup()
        Me.cmdLoadKeys = New Janus.Windows.Ribbon.ButtonCommand()
        Me.cmdMovContextMenu = New Janus.Windows.UI.CommandBars.UIContextMenu()
        Me.cmdCopy1 = New Janus.Windows.UI.CommandBars.UICommand("cmdCopy")
        Me.cmdCopy = New Janus.Windows.UI.CommandBars.UICommand("cmdCopy")
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ribbon1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridEX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uipFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uipFilter.SuspendLayout()
        Me.uipFilterContainer.SuspendLayout()
        CType(Me.cmdMovContextMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'printDocument
        '
        Me.printDocument.DocumentName = "Ventas"
        '
        'TopRebar1
        '
        resources.ApplyResources(Me.TopRebar1, "TopRebar1")
        '
        'commandManager
        '
        Me.commandManager.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdCopy})
        Me.commandManager.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.cmdMovContextMenu})
        CType(Me.commandManager.EditContextMenu, Janus.Windows.UI.CommandBars.UIContextMenu).Key = resources.GetString("commandManager.EditContextMenu.Key")
        Me.commandManager.EditContextMenu.SetUseJanusEditMenu(Me.GridEX, True)
        '
        'cmdGroupByBox
        '
        resources.ApplyResources(Me.cmdGroupByBox, "cmdGroupByBox")
        '
        'cmdFieldChooser
        '
        resources.ApplyResources(Me.cmdFieldChooser, "cmdFieldChooser")
        '
        'ribbon1
        '
        Me.ribbon1.ControlBoxMenu.SuperTipSettings.ImageListProvider = Me.ribbon1.ControlBoxMenu
        resources.ApplyResources(Me.ribbon1, "ribbon1")
        Me.ribbon1.SuperTipComponent.AutoPopDelay = 2000
        Me.ribbon1.SuperTipComponent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ribbon1.Tabs.AddRange(New Janus.Windows.Ribbon.RibbonTab() {Me.rtabMovimientos})
        '
        'rtabHome
        '
        Me.rtabHome.Groups.AddRange(New Janus.Windows.Ribbon.RibbonGroup() {Me.rbngVentas, Me.rbngBancomer})
        Me.rbngViewSettings.DialogButtonSuperTipSettings.ImageListProvider = Me.rbngViewSettings
        Me.rbngViewSettings.SuperTipSettings.ImageListProvider = Me.rbngViewSettings
        Me.rcmdGroupByBox.SuperTipSettings.ImageListProvider = Me.rcmdGroupByBox
        Me.rcmdFieldChooser.SuperTipSettings.ImageListProvider = Me.rcmdFieldChooser
        Me.rcmdFilterEditor.SuperTipSettings.ImageListProvider = Me.rcmdFilterEditor
        CType(Me.ddCurrentView, Janus.Windows.Ribbon.ButtonCommand).SuperTipSettings.ImageListProvider = Me.ddCurrentView
        CType(Me.rcmdShowFields, Janus.Windows.Ribbon.ButtonCommand).SuperTipSettings.ImageListProvider = Me.rcmdShowFields
        CType(Me.rcmdSort, Janus.Windows.Ribbon.ButtonCommand).SuperTipSettings.ImageListProvider = Me.rcmdSort
        CType(Me.rcmdGroupBy, Janus.Windows.Ribbon.ButtonCommand).SuperTipSettings.ImageListProvider = Me.rcmdGroupBy
        CType(Me.rcmdFormatView, Janus.Windows.Ribbon.ButtonCommand).SuperTipSettings.ImageListProvider = Me.rcmdFormatView
        CType(Me.rcmdFormatConditions, Janus.Windows.Ribbon.ButtonCommand).SuperTipSettings.ImageListProvider = Me.rcmdFormatConditions
        Me.rcmdViewSummary.SuperTipSettings.ImageListProvider = Me.rcmdViewSummary
        '
        'GridEX_DesignTimeLayout
        '
        resources.ApplyResources(GridEX_DesignTimeLayout, "GridEX_DesignTimeLayout")
        Me.GridEX.DesignTimeLayout = GridEX_DesignTimeLayout
        resources.ApplyResources(Me.GridEX, "GridEX")
        Me.GridEX.HeaderFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[True]
        Me.GridEX.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        '
        'FilterEditor1
        '
        Me.FilterEditor1.MinSize = New System.Drawing.Size(16, 44)
        resources.ApplyResources(Me.FilterEditor1, "FilterEditor1")
        '
        'rbngReportes
        '
        Me.rbngReportes.DialogButtonSuperTipSettings.ImageListProvider = Me.rbngReportes
        Me.rbngReportes.SuperTipSettings.ImageListProvider = Me.rbngReportes
        '
        'uipMain
        '
        Me.uipMain.Id = New System.Guid("3e71f98a-db02-4395-bbe1-84d3b9151441")
        Me.uipMain.StaticGroup = True
        '
        'uipFilter
        '
        Me.uipFilter.Id = New System.Guid("b6ff36fb-7717-4af9-a2e2-68d5d9aaded5")
        Me.uipMain.Panels.Add(Me.uipFilter)
        '
        'uipContent
        '
        Me.uipContent.Id = New System.Guid("63ce0a18-2a84-4dd8-8d09-436f86e84c70")
        Me.uipMain.Panels.Add(Me.uipContent)
        Me.panelManager.Panels.Add(Me.uipMain)
        Me.panelManager.BeginPanelInfo()
        Me.panelManager.AddDockPanelInfo(New System.Guid("3e71f98a-db02-4395-bbe1-84d3b9151441"), Janus.Windows.UI.Dock.PanelGroupStyle.Tab, Janus.Windows.UI.Dock.PanelDockStyle.Fill, True, New System.Drawing.Size(974, 441), True)
        Me.panelManager.AddDockPanelInfo(New System.Guid("b6ff36fb-7717-4af9-a2e2-68d5d9aaded5"), New System.Guid("3e71f98a-db02-4395-bbe1-84d3b9151441"), 140, True)
        Me.panelManager.AddDockPanelInfo(New System.Guid("63ce0a18-2a84-4dd8-8d09-436f86e84c70"), New System.Guid("3e71f98a-db02-4395-bbe1-84d3b9151441"), 297, True)
        Me.panelManager.AddFloatingPanelInfo(New System.Guid("3e71f98a-db02-4395-bbe1-84d3b9151441"), Janus.Windows.UI.Dock.PanelGroupStyle.Tab, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.panelManager.AddFloatingPanelInfo(New System.Guid("b6ff36fb-7717-4af9-a2e2-68d5d9aaded5"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.panelManager.AddFloatingPanelInfo(New System.Guid("63ce0a18-2a84-4dd8-8d09-436f86e84c70"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.panelManager.EndPanelInfo()
        '
        'uipFilter
        '
        resources.ApplyResources(Me.uipFilter, "uipFilter")
        '
        'uipFilterContainer
        '
        Me.uipFilterContainer.Controls.Add(Me.VentasFilterControl1)
        resources.ApplyResources(Me.uipFilterContainer, "uipFilterContainer")
        '
        'uisLegend
        '
        resources.ApplyResources(Me.uisLegend, "uisLegend")
        Me.uisLegend.SuperTipComponent.AutoPopDelay = 2000
        Me.uisLegend.SuperTipComponent.ImageList = Nothing
        '
        'VentasFilterControl1
        '
        resources.ApplyResources(Me.VentasFilterControl1, "VentasFilterControl1")
        Me.VentasFilterControl1.ContentControl = Nothing
        Me.VentasFilterControl1.Name = "VentasFilterControl1"
        Me.VentasFilterControl1.ShowAll = False
        '
        'rbngVentas
        '
        Me.rbngVentas.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.cmdGenerarFactura, Me.cmdProcesarPendientes, Me.cmdSearchProducto, Me.cmdVentaKardex})
        Me.rbngVentas.DialogButtonSuperTipSettings.ImageListProvider = Me.rbngVentas
        resources.ApplyResources(Me.rbngVentas, "rbngVentas")
        Me.rbngVentas.Key = "rbngVentas"
        Me.rbngVentas.Name = "rbngVentas"
        Me.rbngVentas.SuperTipSettings.ImageListProvider = Me.rbngVentas
        '
        'cmdGenerarFactura
        '
        Me.cmdGenerarFactura.Key = "GenerarFactura"
        resources.ApplyResources(Me.cmdGenerarFactura, "cmdGenerarFactura")
        Me.cmdGenerarFactura.Name = "cmdGenerarFactura"
        Me.cmdGenerarFactura.SuperTipSettings.HeaderText = resources.GetString("cmdGenerarFactura.SuperTipSettings.HeaderText")
        Me.cmdGenerarFactura.SuperTipSettings.ImageListProvider = Me.cmdGenerarFactura
        Me.cmdGenerarFactura.SuperTipSettings.Text = resources.GetString("cmdGenerarFactura.SuperTipSettings.Text")
        '
        'cmdProcesarPendientes
        '
        Me.cmdProcesarPendientes.Key = "ProcesarPendientes"
        resources.ApplyResources(Me.cmdProcesarPendientes, "cmdProcesarPendientes")
        Me.cmdProcesarPendientes.Name = "cmdProcesarPendientes"
        Me.cmdProcesarPendientes.SuperTipSettings.HeaderText = resources.GetString("cmdProcesarPendientes.SuperTipSettings.HeaderText")
        Me.cmdProcesarPendientes.SuperTipSettings.ImageListProvider = Me.cmdProcesarPendientes
        Me.cmdProcesarPendientes.SuperTipSettings.Text = resources.GetString("cmdProcesarPendientes.SuperTipSettings.Text")
        '
        'cmdSearchProducto
        '
        resources.ApplyResources(Me.cmdSearchProducto, "cmdSearchProducto")
        Me.cmdSearchProducto.Key = "cmdSearchProducto"
        Me.cmdSearchProducto.Name = "cmdSearchProducto"
        Me.cmdSearchProducto.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.Small
        Me.cmdSearchProducto.SuperTipSettings.ImageListProvider = Me.cmdSearchProducto
        '
        'cmdVentaKardex
        '
        resources.ApplyResources(Me.cmdVentaKardex, "cmdVentaKardex")
        Me.cmdVentaKardex.Key = "cmdVentaKardex"
        Me.cmdVentaKardex.Name = "cmdVentaKardex"
        Me.cmdVentaKardex.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.Small
        Me.cmdVentaKardex.SuperTipSettings.FooterText = resources.GetString("cmdVentaKardex.SuperTipSettings.FooterText")
        Me.cmdVentaKardex.SuperTipSettings.HeaderText = resources.GetString("cmdVentaKardex.SuperTipSettings.HeaderText")
        Me.cmdVentaKardex.SuperTipSettings.ImageListProvider = Me.cmdVentaKardex
        Me.cmdVentaKardex.SuperTipSettings.Text = resources.GetString("cmdVentaKardex.SuperTipSettings.Text")
        '
        'rtabMovimientos
        '
        Me.rtabMovimientos.Groups.AddRange(New Janus.Windows.Ribbon.RibbonGroup() {Me.rbngMovimientos, Me.rbngLealtad})
        Me.rtabMovimientos.Key = "rtabMovimientos"
        Me.rtabMovimientos.KeyTip = "N"
        resources.ApplyResources(Me.rtabMovimientos, "rtabMovimientos")
        Me.rtabMovimientos.Name = "rtabMovimientos"
        '
        'rbngMovimientos
        '
        Me.rbngMovimientos.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.cmdMovSeparator0, Me.cmdNota, Me.cmdMovSeparator1, Me.cmdFactura, Me.cmdMovSeparator2, Me.cmdFacturaElectronica, Me.cmdMovSeparator3, Me.cmdCotizacion, Me.cmdMovSeparator4, Me.cmdPedido, Me.cmdMovSeparator5, Me.cmdDevolucion, Me.cmdMovSeparator6, Me.cmdDevolucionElectronica, Me.cmdServicio, Me.cmdMovSeparator8, Me.cmdMovSeparator9, Me.cmdSearchPrices, Me.SeparatorCommand4})
        Me.rbngMovimientos.DialogButtonSuperTipSettings.ImageListProvider = Me.rbngMovimientos
        resources.ApplyResources(Me.rbngMovimientos, "rbngMovimientos")
        Me.rbngMovimientos.ItemsSpace = 10
        Me.rbngMovimientos.Key = "rbngMovimientos"
        Me.rbngMovimientos.Name = "rbngMovimientos"
        Me.rbngMovimientos.SuperTipSettings.ImageListProvider = Me.rbngMovimientos
        '
        'cmdMovSeparator0
        '
        Me.cmdMovSeparator0.Key = "cmdMovSeparator0"
        Me.cmdMovSeparator0.Name = "cmdMovSeparator0"
        '
        'cmdNota
        '
        resources.ApplyResources(Me.cmdNota, "cmdNota")
        Me.cmdNota.Key = "cmdNota"
        Me.cmdNota.Name = "cmdNota"
        Me.cmdNota.SuperTipSettings.ImageListProvider = Me.cmdNota
        Me.cmdNota.Visible = False
        '
        'cmdMovSeparator1
        '
        Me.cmdMovSeparator1.Key = "cmdMovSeparator1"
        Me.cmdMovSeparator1.Name = "cmdMovSeparator1"
        Me.cmdMovSeparator1.Visible = False
        '
        'cmdFactura
        '
        resources.ApplyResources(Me.cmdFactura, "cmdFactura")
        Me.cmdFactura.Key = "cmdFactura"
        Me.cmdFactura.Name = "cmdFactura"
        Me.cmdFactura.SuperTipSettings.ImageListProvider = Me.cmdFactura
        Me.cmdFactura.Visible = False
        '
        'cmdMovSeparator2
        '
        Me.cmdMovSeparator2.Key = "cmdMovSeparator2"
        Me.cmdMovSeparator2.Name = "cmdMovSeparator2"
        Me.cmdMovSeparator2.Visible = False
        '
        'cmdFacturaElectronica
        '
        resources.ApplyResources(Me.cmdFacturaElectronica, "cmdFacturaElectronica")
        Me.cmdFacturaElectronica.Key = "cmdFacturaElectronica"
        Me.cmdFacturaElectronica.Name = "cmdFacturaElectronica"
        Me.cmdFacturaElectronica.SuperTipSettings.ImageListProvider = Me.cmdFacturaElectronica
        Me.cmdFacturaElectronica.Visible = False
        '
        'cmdMovSeparator3
        '
        Me.cmdMovSeparator3.Key = "cmdMovSeparator3"
        Me.cmdMovSeparator3.Name = "cmdMovSeparator3"
        Me.cmdMovSeparator3.Visible = False
        '
        'cmdCotizacion
        '
        resources.ApplyResources(Me.cmdCotizacion, "cmdCotizacion")
        Me.cmdCotizacion.Key = "cmdCotizacion"
        Me.cmdCotizacion.Name = "cmdCotizacion"
        Me.cmdCotizacion.SuperTipSettings.ImageListProvider = Me.cmdCotizacion
        Me.cmdCotizacion.Visible = False
        '
        'cmdMovSeparator4
        '
        Me.cmdMovSeparator4.Key = "cmdMovSeparator4"
        Me.cmdMovSeparator4.Name = "cmdMovSeparator4"
        Me.cmdMovSeparator4.Visible = False
        '
        'cmdPedido
        '
        resources.ApplyResources(Me.cmdPedido, "cmdPedido")
        Me.cmdPedido.Key = "cmdPedido"
        Me.cmdPedido.Name = "cmdPedido"
        Me.cmdPedido.SuperTipSettings.ImageListProvider = Me.cmdPedido
        Me.cmdPedido.Visible = False
        '
        'cmdMovSeparator5
        '
        Me.cmdMovSeparator5.Key = "cmdMovSeparator5"
        Me.cmdMovSeparator5.Name = "cmdMovSeparator5"
        Me.cmdMovSeparator5.Visible = False
        '
        'cmdDevolucion
        '
        resources.ApplyResources(Me.cmdDevolucion, "cmdDevolucion")
        Me.cmdDevolucion.Key = "cmdDevolucion"
        Me.cmdDevolucion.Name = "cmdDevolucion"
        Me.cmdDevolucion.SuperTipSettings.ImageListProvider = Me.cmdDevolucion
        Me.cmdDevolucion.Visible = False
        '
        'cmdMovSeparator6
        '
        Me.cmdMovSeparator6.Key = "cmdMovSeparator6"
        Me.cmdMovSeparator6.Name = "cmdMovSeparator6"
        Me.cmdMovSeparator6.Visible = False
        '
        'cmdDevolucionElectronica
        '
        resources.ApplyResources(Me.cmdDevolucionElectronica, "cmdDevolucionElectronica")
        Me.cmdDevolucionElectronica.Key = "cmdDevolucionElectronica"
        Me.cmdDevolucionElectronica.Name = "cmdDevolucionElectronica"
        Me.cmdDevolucionElectronica.SuperTipSettings.ImageListProvider = Me.cmdDevolucionElectronica
        Me.cmdDevolucionElectronica.Visible = False
        '
        'cmdServicio
        '
        resources.ApplyResources(Me.cmdServicio, "cmdServicio")
        Me.cmdServicio.Key = "cmdServicio"
        Me.cmdServicio.Name = "cmdServicio"
        Me.cmdServicio.SuperTipSettings.ImageListProvider = Me.cmdServicio
        Me.cmdServicio.Visible = False
        '
        'cmdMovSeparator8
        '
        Me.cmdMovSeparator8.Key = "cmdMovSeparator8"
        Me.cmdMovSeparator8.Name = "cmdMovSeparator8"
        Me.cmdMovSeparator8.Visible = False
        '
        'cmdMovSeparator9
        '
        Me.cmdMovSeparator9.Key = "cmdMovSeparator9"
        Me.cmdMovSeparator9.Name = "cmdMovSeparator9"
        Me.cmdMovSeparator9.Visible = False
        '
        'cmdSearchPrices
        '
        Me.cmdSearchPrices.Key = "cmdSearchPrices"
        resources.ApplyResources(Me.cmdSearchPrices, "cmdSearchPrices")
        Me.cmdSearchPrices.Name = "cmdSearchPrices"
        Me.cmdSearchPrices.SuperTipSettings.ImageListProvider = Me.cmdSearchPrices
        '
        'SeparatorCommand4
        '
        Me.SeparatorCommand4.Key = "cmdMovSeparator7"
        Me.SeparatorCommand4.Name = "SeparatorCommand1"
        '
        'rbngLealtad
        '
        Me.rbngLealtad.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.cmdLealtadSeparator0, Me.rcmdAltaLealtad, Me.cmdLealtadSeparator1, Me.rcmdRenewLealtad, Me.cmdLealtadSeparator2, Me.rcmdSaldoLealtad, Me.cmdLealtadSeparator3, Me.rcmdKardexLealtad, Me.cmdLealtadSeparator4})
        Me.rbngLealtad.DialogButtonSuperTipSettings.ImageListProvider = Me.rbngLealtad
        resources.ApplyResources(Me.rbngLealtad, "rbngLealtad")
        Me.rbngLealtad.Key = "rbngLealtad"
        Me.rbngLealtad.Name = "rbngLealtad"
        Me.rbngLealtad.SuperTipSettings.ImageListProvider = Me.rbngLealtad
        '
        'cmdLealtadSeparator0
        '
        Me.cmdLealtadSeparator0.Key = "cmdLealtadSeparator0"
        Me.cmdLealtadSeparator0.Name = "cmdLealtadSeparator0"
        '
        'rcmdAltaLealtad
        '
        resources.ApplyResources(Me.rcmdAltaLealtad, "rcmdAltaLealtad")
        Me.rcmdAltaLealtad.Key = "rcmdAltaLealtad"
        Me.rcmdAltaLealtad.Name = "rcmdAltaLealtad"
        Me.rcmdAltaLealtad.SuperTipSettings.ImageListProvider = Me.rcmdAltaLealtad
        '
        'cmdLealtadSeparator1
        '
        Me.cmdLealtadSeparator1.Key = "cmdLealtadSeparator1"
        Me.cmdLealtadSeparator1.Name = "cmdLealtadSeparator1"
        '
        'rcmdRenewLealtad
        '
        resources.ApplyResources(Me.rcmdRenewLealtad, "rcmdRenewLealtad")
        Me.rcmdRenewLealtad.Key = "rcmdRenewLealtad"
        Me.rcmdRenewLealtad.Name = "rcmdRenewLealtad"
        Me.rcmdRenewLealtad.SuperTipSettings.ImageListProvider = Me.rcmdRenewLealtad
        '
        'cmdLealtadSeparator2
        '
        Me.cmdLealtadSeparator2.Key = "cmdLealtadSeparator2"
        Me.cmdLealtadSeparator2.Name = "cmdLealtadSeparator2"
        '
        'rcmdSaldoLealtad
        '
        resources.ApplyResources(Me.rcmdSaldoLealtad, "rcmdSaldoLealtad")
        Me.rcmdSaldoLealtad.Key = "rcmdSaldoLealtad"
        Me.rcmdSaldoLealtad.Name = "rcmdSaldoLealtad"
        Me.rcmdSaldoLealtad.SuperTipSettings.ImageListProvider = Me.rcmdSaldoLealtad
        '
        'cmdLealtadSeparator3
        '
        Me.cmdLealtadSeparator3.Key = "cmdLealtadSeparator3"
        Me.cmdLealtadSeparator3.Name = "cmdLealtadSeparator3"
        '
        'rcmdKardexLealtad
        '
        resources.ApplyResources(Me.rcmdKardexLealtad, "rcmdKardexLealtad")
        Me.rcmdKardexLealtad.Key = "rcmdKardexLealtad"
        Me.rcmdKardexLealtad.Name = "rcmdKardexLealtad"
        Me.rcmdKardexLealtad.SuperTipSettings.ImageListProvider = Me.rcmdKardexLealtad
        '
        'cmdLealtadSeparator4
        '
        Me.cmdLealtadSeparator4.Key = "cmdLealtadSeparator4"
        Me.cmdLealtadSeparator4.Name = "cmdLealtadSeparator4"
        '
        'rbngBancomer
        '
        Me.rbngBancomer.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.cmdLoadKeys})
        Me.rbngBancomer.DialogButtonSuperTipSettings.ImageListProvider = Me.rbngBancomer
        resources.ApplyResources(Me.rbngBancomer, "rbngBancomer")
        Me.rbngBancomer.Key = "rbngBancomer"
        Me.rbngBancomer.Name = "rbngBancomer"
        Me.rbngBancomer.SuperTipSettings.ImageListProvider = Me.rbngBancomer
        '
        'cmdLoadKeys
        '
        Me.cmdLoadKeys.Key = "cmdLoadKeys"
        resources.ApplyResources(Me.cmdLoadKeys, "cmdLoadKeys")
        Me.cmdLoadKeys.Name = "cmdLoadKeys"
        Me.cmdLoadKeys.SuperTipSettings.ImageListProvider = Me.cmdLoadKeys
        '
        'cmdMovContextMenu
        '
        Me.cmdMovContextMenu.CommandManager = Me.commandManager
        Me.cmdMovContextMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdCopy1})
        resources.ApplyResources(Me.cmdMovContextMenu, "cmdMovContextMenu")
        Me.cmdMovContextMenu.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmdMovContextMenu.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmdCopy1
        '
        resources.ApplyResources(Me.cmdCopy1, "cmdCopy1")
        Me.cmdCopy1.Name = "cmdCopy1"
        '
        'cmdCopy
        '
        resources.ApplyResources(Me.cmdCopy, "cmdCopy")
        Me.cmdCopy.Name = "cmdCopy"
        '
        'VentasGridEXView
        '
        Me.Name = "VentasGridEXView"
        resources.ApplyResources(Me, "$this")
        Me.Controls.SetChildIndex(Me.ribbon1, 0)
        Me.Controls.SetChildIndex(Me.uisLegend, 0)
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ribbon1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridEX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uipFilter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uipFilter.ResumeLayout(False)
        Me.uipFilterContainer.ResumeLayout(False)
        CType(Me.cmdMovContextMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents VentasFilterControl1 As VentasFilterControl
    Friend WithEvents rbngVentas As Janus.Windows.Ribbon.RibbonGroup
    Friend WithEvents cmdGenerarFactura As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdProcesarPendientes As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdSearchProducto As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdVentaKardex As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents rtabMovimientos As Janus.Windows.Ribbon.RibbonTab
    Friend WithEvents rbngMovimientos As Janus.Windows.Ribbon.RibbonGroup
    Friend WithEvents rbngLealtad As Janus.Windows.Ribbon.RibbonGroup
    Friend WithEvents cmdLealtadSeparator0 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents rcmdAltaLealtad As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdLealtadSeparator1 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents rcmdRenewLealtad As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdLealtadSeparator2 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents rcmdSaldoLealtad As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdLealtadSeparator3 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents rcmdKardexLealtad As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdLealtadSeparator4 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents rbngBancomer As Janus.Windows.Ribbon.RibbonGroup
    Friend WithEvents cmdLoadKeys As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdMovSeparator0 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents cmdNota As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdMovSeparator1 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents cmdFactura As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdMovSeparator2 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents cmdFacturaElectronica As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdMovSeparator3 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents cmdCotizacion As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdMovSeparator4 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents cmdPedido As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdMovSeparator5 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents cmdDevolucion As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdMovSeparator6 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents cmdDevolucionElectronica As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdMovSeparator8 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents cmdServicio As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents cmdMovSeparator9 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents cmdSearchPrices As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents SeparatorCommand4 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents cmdCopy As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdMovContextMenu As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents cmdCopy1 As Janus.Windows.UI.CommandBars.UICommand
End Class
