Partial Public NotInheritable Class VentasDataControl
    Inherits DataControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim cmbUsoCFDI_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VentasDataControl))
        Dim cmbConcepto_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbComision_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim SuperTipSettings1 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim cmbAgente_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim SuperTipSettings2 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim cmbDireccionEntrega_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim SuperTipSettings3 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim SuperTipSettings4 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim GridEX_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbPaqueteria_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.grpVenta = New Janus.Windows.EditControls.UIGroupBox()
        Me.cmbUsoCFDI = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblTarjeta = New System.Windows.Forms.Label()
        Me.cmdFacturaDevolucion = New Janus.Windows.EditControls.UIButton()
        Me.txtFacturaDevolucion = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.lblFacturaDevolucion = New System.Windows.Forms.Label()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtObservaciones = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cmbConcepto = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.lblConcepto = New System.Windows.Forms.Label()
        Me.cmbComision = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbAgente = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblDescuento = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblCondicion = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblAlmacen = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbDireccionEntrega = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdModifyCliente = New Janus.Windows.EditControls.UIButton()
        Me.lblClienteDetalle = New System.Windows.Forms.Label()
        Me.lblFecha = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.UiGroupBox2 = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblPeso = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblCantidadConLetra = New System.Windows.Forms.Label()
        Me.numTotal = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.numImpuestos = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.numSubtotal = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.numDescuento = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.numImporte = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtArticulo = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.pnlVenta = New System.Windows.Forms.Panel()
        Me.GridEX = New Janus.Windows.GridEX.GridEX()
        Me.FilterEditor1 = New Janus.Windows.FilterEditor.FilterEditor()
        Me.rbnStatusVenta = New Janus.Windows.Ribbon.RibbonStatusBar()
        Me.stpPrecioVenta = New Janus.Windows.Ribbon.LabelCommand()
        Me.SeparatorCommand1 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.stpSucursal = New Janus.Windows.Ribbon.LabelCommand()
        Me.SeparatorCommand2 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.stpAutorizado = New Janus.Windows.Ribbon.LabelCommand()
        Me.SeparatorCommand3 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.stpCuentaDinero = New Janus.Windows.Ribbon.LabelCommand()
        Me.SeparatorCommand4 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.stpCuponAplicado = New Janus.Windows.Ribbon.LabelCommand()
        Me.stpID = New Janus.Windows.Ribbon.LabelCommand()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.CommandManagerVentas = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.ucmDetalleVenta = New Janus.Windows.UI.CommandBars.UIContextMenu()
        Me.cmdEliminar1 = New Janus.Windows.UI.CommandBars.UICommand("cmdEliminar")
        Me.cmdKardex1 = New Janus.Windows.UI.CommandBars.UICommand("cmdKardex")
        Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdPriceSelector1 = New Janus.Windows.UI.CommandBars.UICommand("cmdPriceSelector")
        Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdPromotions1 = New Janus.Windows.UI.CommandBars.UICommand("cmdPromotions")
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.cmdEliminar = New Janus.Windows.UI.CommandBars.UICommand("cmdEliminar")
        Me.cmdKardex = New Janus.Windows.UI.CommandBars.UICommand("cmdKardex")
        Me.cmdPromotions = New Janus.Windows.UI.CommandBars.UICommand("cmdPromotions")
        Me.cmdRenewOld1 = New Janus.Windows.UI.CommandBars.UICommand("cmdRenewOld")
        Me.cmdPriceSelector = New Janus.Windows.UI.CommandBars.UICommand("cmdPriceSelector")
        Me.cmdRenewOld = New Janus.Windows.UI.CommandBars.UICommand("cmdRenewOld")
        Me.imlContext = New System.Windows.Forms.ImageList(Me.components)
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.ventaResumen = New Janus.Windows.UI.Dock.UIPanel()
        Me.ventaResumenContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.ventaDetalle = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.detalle1 = New Janus.Windows.UI.Dock.UIPanel()
        Me.detalle1Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.detalle2 = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.detail1 = New Janus.Windows.UI.Dock.UIPanel()
        Me.detail1Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.detail2 = New Janus.Windows.UI.Dock.UIPanel()
        Me.detail2Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox()
        Me.chkGarantia = New Janus.Windows.EditControls.UICheckBox()
        Me.txtMotivoGarantia = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtAccesorios = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFalla = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cmbPaqueteria = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.txtGuia = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtfactura = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label9 = New System.Windows.Forms.Label()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpVenta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpVenta.SuspendLayout()
        CType(Me.cmbUsoCFDI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbConcepto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbComision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAgente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDireccionEntrega, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox2.SuspendLayout()
        Me.pnlVenta.SuspendLayout()
        CType(Me.GridEX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommandManagerVentas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucmDetalleVenta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ventaResumen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ventaResumen.SuspendLayout()
        Me.ventaResumenContainer.SuspendLayout()
        CType(Me.ventaDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ventaDetalle.SuspendLayout()
        CType(Me.detalle1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.detalle1.SuspendLayout()
        Me.detalle1Container.SuspendLayout()
        CType(Me.detalle2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.detalle2.SuspendLayout()
        CType(Me.detail1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.detail1.SuspendLayout()
        Me.detail1Container.SuspendLayout()
        CType(Me.detail2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.detail2.SuspendLayout()
        Me.detail2Container.SuspendLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        CType(Me.cmbPaqueteria, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpVenta
        '
        Me.grpVenta.Controls.Add(Me.cmbUsoCFDI)
        Me.grpVenta.Controls.Add(Me.Label23)
        Me.grpVenta.Controls.Add(Me.lblTarjeta)
        Me.grpVenta.Controls.Add(Me.cmdFacturaDevolucion)
        Me.grpVenta.Controls.Add(Me.txtFacturaDevolucion)
        Me.grpVenta.Controls.Add(Me.lblFacturaDevolucion)
        Me.grpVenta.Controls.Add(Me.lblCliente)
        Me.grpVenta.Controls.Add(Me.Label10)
        Me.grpVenta.Controls.Add(Me.txtObservaciones)
        Me.grpVenta.Controls.Add(Me.cmbConcepto)
        Me.grpVenta.Controls.Add(Me.lblConcepto)
        Me.grpVenta.Controls.Add(Me.cmbComision)
        Me.grpVenta.Controls.Add(Me.Label8)
        Me.grpVenta.Controls.Add(Me.cmbAgente)
        Me.grpVenta.Controls.Add(Me.Label3)
        Me.grpVenta.Controls.Add(Me.lblDescuento)
        Me.grpVenta.Controls.Add(Me.Label7)
        Me.grpVenta.Controls.Add(Me.lblCondicion)
        Me.grpVenta.Controls.Add(Me.Label5)
        Me.grpVenta.Controls.Add(Me.lblAlmacen)
        Me.grpVenta.Controls.Add(Me.Label4)
        Me.grpVenta.Controls.Add(Me.cmbDireccionEntrega)
        Me.grpVenta.Controls.Add(Me.Label2)
        Me.grpVenta.Controls.Add(Me.cmdModifyCliente)
        Me.grpVenta.Controls.Add(Me.lblClienteDetalle)
        Me.grpVenta.Controls.Add(Me.lblFecha)
        Me.grpVenta.Controls.Add(Me.Label19)
        Me.grpVenta.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
        resources.ApplyResources(Me.grpVenta, "grpVenta")
        Me.grpVenta.Name = "grpVenta"
        Me.grpVenta.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
        Me.grpVenta.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'cmbUsoCFDI
        '
        resources.ApplyResources(cmbUsoCFDI_DesignTimeLayout, "cmbUsoCFDI_DesignTimeLayout")
        Me.cmbUsoCFDI.DesignTimeLayout = cmbUsoCFDI_DesignTimeLayout
        resources.ApplyResources(Me.cmbUsoCFDI, "cmbUsoCFDI")
        Me.cmbUsoCFDI.Name = "cmbUsoCFDI"
        Me.cmbUsoCFDI.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.cmbUsoCFDI.SelectedIndex = -1
        Me.cmbUsoCFDI.SelectedItem = Nothing
        Me.cmbUsoCFDI.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'lblTarjeta
        '
        resources.ApplyResources(Me.lblTarjeta, "lblTarjeta")
        Me.lblTarjeta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTarjeta.Name = "lblTarjeta"
        '
        'cmdFacturaDevolucion
        '
        resources.ApplyResources(Me.cmdFacturaDevolucion, "cmdFacturaDevolucion")
        Me.cmdFacturaDevolucion.Name = "cmdFacturaDevolucion"
        Me.cmdFacturaDevolucion.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
        Me.cmdFacturaDevolucion.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'txtFacturaDevolucion
        '
        resources.ApplyResources(Me.txtFacturaDevolucion, "txtFacturaDevolucion")
        Me.txtFacturaDevolucion.Name = "txtFacturaDevolucion"
        Me.txtFacturaDevolucion.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.txtFacturaDevolucion.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'lblFacturaDevolucion
        '
        resources.ApplyResources(Me.lblFacturaDevolucion, "lblFacturaDevolucion")
        Me.lblFacturaDevolucion.Name = "lblFacturaDevolucion"
        '
        'lblCliente
        '
        resources.ApplyResources(Me.lblCliente, "lblCliente")
        Me.lblCliente.Name = "lblCliente"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'txtObservaciones
        '
        resources.ApplyResources(Me.txtObservaciones, "txtObservaciones")
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.txtObservaciones.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cmbConcepto
        '
        resources.ApplyResources(cmbConcepto_DesignTimeLayout, "cmbConcepto_DesignTimeLayout")
        Me.cmbConcepto.DesignTimeLayout = cmbConcepto_DesignTimeLayout
        resources.ApplyResources(Me.cmbConcepto, "cmbConcepto")
        Me.cmbConcepto.Name = "cmbConcepto"
        Me.cmbConcepto.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.cmbConcepto.SelectedIndex = -1
        Me.cmbConcepto.SelectedItem = Nothing
        Me.cmbConcepto.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'lblConcepto
        '
        resources.ApplyResources(Me.lblConcepto, "lblConcepto")
        Me.lblConcepto.Name = "lblConcepto"
        '
        'cmbComision
        '
        resources.ApplyResources(cmbComision_DesignTimeLayout, "cmbComision_DesignTimeLayout")
        Me.cmbComision.DesignTimeLayout = cmbComision_DesignTimeLayout
        resources.ApplyResources(Me.cmbComision, "cmbComision")
        Me.cmbComision.Name = "cmbComision"
        Me.cmbComision.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.cmbComision.SelectedIndex = -1
        Me.cmbComision.SelectedItem = Nothing
        resources.ApplyResources(SuperTipSettings1, "SuperTipSettings1")
        SuperTipSettings1.ImageListProvider = Nothing
        Me.JanusSuperTip1.SetSuperTip(Me.cmbComision, SuperTipSettings1)
        Me.cmbComision.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'cmbAgente
        '
        resources.ApplyResources(cmbAgente_DesignTimeLayout, "cmbAgente_DesignTimeLayout")
        Me.cmbAgente.DesignTimeLayout = cmbAgente_DesignTimeLayout
        resources.ApplyResources(Me.cmbAgente, "cmbAgente")
        Me.cmbAgente.Name = "cmbAgente"
        Me.cmbAgente.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.cmbAgente.SelectedIndex = -1
        Me.cmbAgente.SelectedItem = Nothing
        resources.ApplyResources(SuperTipSettings2, "SuperTipSettings2")
        SuperTipSettings2.ImageListProvider = Nothing
        Me.JanusSuperTip1.SetSuperTip(Me.cmbAgente, SuperTipSettings2)
        Me.cmbAgente.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'lblDescuento
        '
        resources.ApplyResources(Me.lblDescuento, "lblDescuento")
        Me.lblDescuento.Name = "lblDescuento"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'lblCondicion
        '
        resources.ApplyResources(Me.lblCondicion, "lblCondicion")
        Me.lblCondicion.Name = "lblCondicion"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'lblAlmacen
        '
        resources.ApplyResources(Me.lblAlmacen, "lblAlmacen")
        Me.lblAlmacen.Name = "lblAlmacen"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'cmbDireccionEntrega
        '
        resources.ApplyResources(cmbDireccionEntrega_DesignTimeLayout, "cmbDireccionEntrega_DesignTimeLayout")
        Me.cmbDireccionEntrega.DesignTimeLayout = cmbDireccionEntrega_DesignTimeLayout
        resources.ApplyResources(Me.cmbDireccionEntrega, "cmbDireccionEntrega")
        Me.cmbDireccionEntrega.Name = "cmbDireccionEntrega"
        Me.cmbDireccionEntrega.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.cmbDireccionEntrega.SelectedIndex = -1
        Me.cmbDireccionEntrega.SelectedItem = Nothing
        resources.ApplyResources(SuperTipSettings3, "SuperTipSettings3")
        SuperTipSettings3.ImageListProvider = Nothing
        Me.JanusSuperTip1.SetSuperTip(Me.cmbDireccionEntrega, SuperTipSettings3)
        Me.cmbDireccionEntrega.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'cmdModifyCliente
        '
        Me.cmdModifyCliente.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.Button
        resources.ApplyResources(Me.cmdModifyCliente, "cmdModifyCliente")
        Me.cmdModifyCliente.Name = "cmdModifyCliente"
        Me.cmdModifyCliente.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
        resources.ApplyResources(SuperTipSettings4, "SuperTipSettings4")
        SuperTipSettings4.ImageListProvider = Nothing
        Me.JanusSuperTip1.SetSuperTip(Me.cmdModifyCliente, SuperTipSettings4)
        Me.cmdModifyCliente.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'lblClienteDetalle
        '
        resources.ApplyResources(Me.lblClienteDetalle, "lblClienteDetalle")
        Me.lblClienteDetalle.Name = "lblClienteDetalle"
        '
        'lblFecha
        '
        resources.ApplyResources(Me.lblFecha, "lblFecha")
        Me.lblFecha.Name = "lblFecha"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'UiGroupBox2
        '
        resources.ApplyResources(Me.UiGroupBox2, "UiGroupBox2")
        Me.UiGroupBox2.Controls.Add(Me.lblPeso)
        Me.UiGroupBox2.Controls.Add(Me.Label11)
        Me.UiGroupBox2.Controls.Add(Me.lblCantidadConLetra)
        Me.UiGroupBox2.Controls.Add(Me.numTotal)
        Me.UiGroupBox2.Controls.Add(Me.numImpuestos)
        Me.UiGroupBox2.Controls.Add(Me.numSubtotal)
        Me.UiGroupBox2.Controls.Add(Me.numDescuento)
        Me.UiGroupBox2.Controls.Add(Me.numImporte)
        Me.UiGroupBox2.Controls.Add(Me.Label12)
        Me.UiGroupBox2.Controls.Add(Me.Label15)
        Me.UiGroupBox2.Controls.Add(Me.Label14)
        Me.UiGroupBox2.Controls.Add(Me.Label16)
        Me.UiGroupBox2.Controls.Add(Me.Label13)
        Me.UiGroupBox2.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
        Me.UiGroupBox2.Name = "UiGroupBox2"
        Me.UiGroupBox2.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
        Me.UiGroupBox2.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'lblPeso
        '
        resources.ApplyResources(Me.lblPeso, "lblPeso")
        Me.lblPeso.Name = "lblPeso"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'lblCantidadConLetra
        '
        resources.ApplyResources(Me.lblCantidadConLetra, "lblCantidadConLetra")
        Me.lblCantidadConLetra.Name = "lblCantidadConLetra"
        '
        'numTotal
        '
        resources.ApplyResources(Me.numTotal, "numTotal")
        Me.numTotal.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.Currency
        Me.numTotal.Name = "numTotal"
        Me.numTotal.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.numTotal.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.numTotal.ReadOnly = True
        Me.numTotal.TabStop = False
        Me.numTotal.Tag = ""
        Me.numTotal.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numTotal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'numImpuestos
        '
        resources.ApplyResources(Me.numImpuestos, "numImpuestos")
        Me.numImpuestos.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.Currency
        Me.numImpuestos.Name = "numImpuestos"
        Me.numImpuestos.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.numImpuestos.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.numImpuestos.ReadOnly = True
        Me.numImpuestos.TabStop = False
        Me.numImpuestos.Tag = ""
        Me.numImpuestos.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numImpuestos.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'numSubtotal
        '
        resources.ApplyResources(Me.numSubtotal, "numSubtotal")
        Me.numSubtotal.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.Currency
        Me.numSubtotal.Name = "numSubtotal"
        Me.numSubtotal.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.numSubtotal.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.numSubtotal.ReadOnly = True
        Me.numSubtotal.TabStop = False
        Me.numSubtotal.Tag = ""
        Me.numSubtotal.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numSubtotal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'numDescuento
        '
        resources.ApplyResources(Me.numDescuento, "numDescuento")
        Me.numDescuento.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.Currency
        Me.numDescuento.Name = "numDescuento"
        Me.numDescuento.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.numDescuento.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.numDescuento.ReadOnly = True
        Me.numDescuento.TabStop = False
        Me.numDescuento.Tag = ""
        Me.numDescuento.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numDescuento.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'numImporte
        '
        resources.ApplyResources(Me.numImporte, "numImporte")
        Me.numImporte.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.Currency
        Me.numImporte.Name = "numImporte"
        Me.numImporte.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.numImporte.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.numImporte.ReadOnly = True
        Me.numImporte.TabStop = False
        Me.numImporte.Tag = ""
        Me.numImporte.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numImporte.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'txtArticulo
        '
        resources.ApplyResources(Me.txtArticulo, "txtArticulo")
        Me.txtArticulo.Name = "txtArticulo"
        Me.txtArticulo.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.txtArticulo.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'pnlVenta
        '
        resources.ApplyResources(Me.pnlVenta, "pnlVenta")
        Me.pnlVenta.Controls.Add(Me.GridEX)
        Me.pnlVenta.Controls.Add(Me.FilterEditor1)
        Me.pnlVenta.Name = "pnlVenta"
        '
        'GridEX
        '
        Me.GridEX.AllowColumnDrag = False
        Me.GridEX.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridEX.AlternatingColors = True
        Me.GridEX.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        resources.ApplyResources(Me.GridEX, "GridEX")
        Me.CommandManagerVentas.SetContextMenu(Me.GridEX, Me.ucmDetalleVenta)
        resources.ApplyResources(GridEX_DesignTimeLayout, "GridEX_DesignTimeLayout")
        Me.GridEX.DesignTimeLayout = GridEX_DesignTimeLayout
        Me.GridEX.GroupByBoxVisible = False
        Me.GridEX.HeaderFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[True]
        Me.GridEX.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.GridEX.Name = "GridEX"
        Me.GridEX.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.GridEX.PreviewRowFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[True]
        Me.GridEX.PreviewRowFormatStyle.FontItalic = Janus.Windows.GridEX.TriState.[True]
        Me.GridEX.PreviewRowFormatStyle.ForeColor = System.Drawing.Color.Navy
        Me.GridEX.RecordNavigator = True
        Me.GridEX.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridEX.ScrollBarWidth = 17
        Me.GridEX.TotalRow = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridEX.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.TopFixed
        Me.GridEX.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'FilterEditor1
        '
        Me.FilterEditor1.AutoApply = True
        Me.FilterEditor1.AutomaticHeightResize = True
        Me.FilterEditor1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.FilterEditor1, "FilterEditor1")
        Me.FilterEditor1.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.UseFormatStyle
        Me.FilterEditor1.MinSize = New System.Drawing.Size(16, 44)
        Me.FilterEditor1.Name = "FilterEditor1"
        Me.FilterEditor1.Office2007ColorScheme = Janus.Windows.Common.Office2007ColorScheme.Blue
        Me.FilterEditor1.ScrollMode = Janus.Windows.UI.Dock.ScrollMode.Standard
        Me.FilterEditor1.ScrollStep = 15
        Me.FilterEditor1.SourceControl = Me.GridEX
        Me.FilterEditor1.VisualStyle = Janus.Windows.Common.VisualStyle.Office2007
        '
        'rbnStatusVenta
        '
        resources.ApplyResources(Me.rbnStatusVenta, "rbnStatusVenta")
        Me.rbnStatusVenta.LeftPanelCommands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.stpPrecioVenta, Me.SeparatorCommand1, Me.stpSucursal, Me.SeparatorCommand2, Me.stpAutorizado, Me.SeparatorCommand3, Me.stpCuentaDinero, Me.SeparatorCommand4, Me.stpCuponAplicado})
        Me.rbnStatusVenta.Name = "rbnStatusVenta"
        Me.rbnStatusVenta.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Blue
        Me.rbnStatusVenta.Office2007CustomColor = System.Drawing.Color.Empty
        Me.rbnStatusVenta.RightPanelCommands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.stpID})
        Me.rbnStatusVenta.SuperTipComponent.AutoPopDelay = 2000
        Me.rbnStatusVenta.SuperTipComponent.ImageList = Nothing
        Me.rbnStatusVenta.UseCompatibleTextRendering = False
        '
        'stpPrecioVenta
        '
        Me.stpPrecioVenta.ForegroundStyle.FontBold = True
        Me.stpPrecioVenta.Key = "PrecioVenta"
        Me.stpPrecioVenta.Name = "stpPrecioVenta"
        Me.stpPrecioVenta.SuperTipSettings.ImageListProvider = Me.stpPrecioVenta
        resources.ApplyResources(Me.stpPrecioVenta, "stpPrecioVenta")
        '
        'SeparatorCommand1
        '
        Me.SeparatorCommand1.Key = "SeparatorCommand1"
        Me.SeparatorCommand1.Name = "SeparatorCommand1"
        '
        'stpSucursal
        '
        Me.stpSucursal.ForegroundStyle.FontBold = True
        Me.stpSucursal.Key = "Sucursal"
        Me.stpSucursal.Name = "stpSucursal"
        Me.stpSucursal.SuperTipSettings.ImageListProvider = Me.stpSucursal
        resources.ApplyResources(Me.stpSucursal, "stpSucursal")
        '
        'SeparatorCommand2
        '
        Me.SeparatorCommand2.Key = "SeparatorCommand2"
        Me.SeparatorCommand2.Name = "SeparatorCommand2"
        '
        'stpAutorizado
        '
        Me.stpAutorizado.Key = "Autorizado"
        Me.stpAutorizado.Name = "stpAutorizado"
        Me.stpAutorizado.SuperTipSettings.ImageListProvider = Me.stpAutorizado
        resources.ApplyResources(Me.stpAutorizado, "stpAutorizado")
        '
        'SeparatorCommand3
        '
        Me.SeparatorCommand3.Key = "SeparatorCommand3"
        Me.SeparatorCommand3.Name = "SeparatorCommand3"
        '
        'stpCuentaDinero
        '
        Me.stpCuentaDinero.Key = "CuentaDinero"
        Me.stpCuentaDinero.Name = "stpCuentaDinero"
        Me.stpCuentaDinero.SuperTipSettings.ImageListProvider = Me.stpCuentaDinero
        resources.ApplyResources(Me.stpCuentaDinero, "stpCuentaDinero")
        '
        'SeparatorCommand4
        '
        Me.SeparatorCommand4.Key = "SeparatorCommand4"
        Me.SeparatorCommand4.Name = "SeparatorCommand4"
        '
        'stpCuponAplicado
        '
        Me.stpCuponAplicado.Key = "CuponAplicado"
        Me.stpCuponAplicado.Name = "stpCuponAplicado"
        Me.stpCuponAplicado.SuperTipSettings.ImageListProvider = Me.stpCuponAplicado
        resources.ApplyResources(Me.stpCuponAplicado, "stpCuponAplicado")
        '
        'stpID
        '
        Me.stpID.Key = "ID"
        Me.stpID.Name = "stpID"
        Me.stpID.SuperTipSettings.ImageListProvider = Me.stpID
        resources.ApplyResources(Me.stpID, "stpID")
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'CommandManagerVentas
        '
        Me.CommandManagerVentas.BottomRebar = Me.BottomRebar1
        Me.CommandManagerVentas.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdEliminar, Me.cmdKardex, Me.cmdPromotions, Me.cmdPriceSelector, Me.cmdRenewOld})
        Me.CommandManagerVentas.ContainerControl = Me
        Me.CommandManagerVentas.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.ucmDetalleVenta})
        Me.CommandManagerVentas.EditContextMenu.Key = resources.GetString("CommandManagerVentas.EditContextMenu.Key")
        Me.CommandManagerVentas.Id = New System.Guid("6cd32d9d-dfb7-494c-8923-6127254b72af")
        Me.CommandManagerVentas.ImageList = Me.imlContext
        Me.CommandManagerVentas.LeftRebar = Me.LeftRebar1
        Me.CommandManagerVentas.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
        Me.CommandManagerVentas.RightRebar = Me.RightRebar1
        Me.CommandManagerVentas.TopRebar = Me.TopRebar1
        Me.CommandManagerVentas.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'ucmDetalleVenta
        '
        Me.ucmDetalleVenta.CommandManager = Me.CommandManagerVentas
        Me.ucmDetalleVenta.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdEliminar1, Me.cmdKardex1, Me.Separator1, Me.cmdPriceSelector1, Me.Separator2, Me.cmdPromotions1})
        resources.ApplyResources(Me.ucmDetalleVenta, "ucmDetalleVenta")
        Me.ucmDetalleVenta.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
        '
        'cmdEliminar1
        '
        resources.ApplyResources(Me.cmdEliminar1, "cmdEliminar1")
        Me.cmdEliminar1.Name = "cmdEliminar1"
        '
        'cmdKardex1
        '
        resources.ApplyResources(Me.cmdKardex1, "cmdKardex1")
        Me.cmdKardex1.Name = "cmdKardex1"
        '
        'Separator1
        '
        Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        resources.ApplyResources(Me.Separator1, "Separator1")
        Me.Separator1.Name = "Separator1"
        '
        'cmdPriceSelector1
        '
        resources.ApplyResources(Me.cmdPriceSelector1, "cmdPriceSelector1")
        Me.cmdPriceSelector1.Name = "cmdPriceSelector1"
        '
        'Separator2
        '
        Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        resources.ApplyResources(Me.Separator2, "Separator2")
        Me.Separator2.Name = "Separator2"
        '
        'cmdPromotions1
        '
        resources.ApplyResources(Me.cmdPromotions1, "cmdPromotions1")
        Me.cmdPromotions1.Name = "cmdPromotions1"
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.CommandManagerVentas
        resources.ApplyResources(Me.BottomRebar1, "BottomRebar1")
        Me.BottomRebar1.Name = "BottomRebar1"
        '
        'cmdEliminar
        '
        resources.ApplyResources(Me.cmdEliminar, "cmdEliminar")
        Me.cmdEliminar.Name = "cmdEliminar"
        '
        'cmdKardex
        '
        resources.ApplyResources(Me.cmdKardex, "cmdKardex")
        Me.cmdKardex.Name = "cmdKardex"
        '
        'cmdPromotions
        '
        Me.cmdPromotions.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdRenewOld1})
        resources.ApplyResources(Me.cmdPromotions, "cmdPromotions")
        Me.cmdPromotions.Name = "cmdPromotions"
        '
        'cmdRenewOld1
        '
        resources.ApplyResources(Me.cmdRenewOld1, "cmdRenewOld1")
        Me.cmdRenewOld1.Name = "cmdRenewOld1"
        '
        'cmdPriceSelector
        '
        resources.ApplyResources(Me.cmdPriceSelector, "cmdPriceSelector")
        Me.cmdPriceSelector.Name = "cmdPriceSelector"
        '
        'cmdRenewOld
        '
        resources.ApplyResources(Me.cmdRenewOld, "cmdRenewOld")
        Me.cmdRenewOld.Name = "cmdRenewOld"
        '
        'imlContext
        '
        Me.imlContext.ImageStream = CType(resources.GetObject("imlContext.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlContext.TransparentColor = System.Drawing.Color.Transparent
        Me.imlContext.Images.SetKeyName(0, "bycat1.ico")
        Me.imlContext.Images.SetKeyName(1, "C&M 06.ico")
        Me.imlContext.Images.SetKeyName(2, "49.ico")
        Me.imlContext.Images.SetKeyName(3, "55.ico")
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.CommandManagerVentas
        resources.ApplyResources(Me.LeftRebar1, "LeftRebar1")
        Me.LeftRebar1.Name = "LeftRebar1"
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.CommandManagerVentas
        resources.ApplyResources(Me.RightRebar1, "RightRebar1")
        Me.RightRebar1.Name = "RightRebar1"
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandManager = Me.CommandManagerVentas
        resources.ApplyResources(Me.TopRebar1, "TopRebar1")
        Me.TopRebar1.Name = "TopRebar1"
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.UiPanelManager1.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
        Me.UiPanelManager1.SplitterSize = 0
        Me.UiPanelManager1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        Me.ventaResumen.Id = New System.Guid("2f4b2e09-1916-4557-b377-184939de19ae")
        Me.UiPanelManager1.Panels.Add(Me.ventaResumen)
        Me.ventaDetalle.Id = New System.Guid("64d3d4dc-69fb-46d4-8a8b-048b12c8e8d0")
        Me.ventaDetalle.StaticGroup = True
        Me.detalle1.Id = New System.Guid("0230004d-881b-44cf-bf4c-4ebd1fc883df")
        Me.ventaDetalle.Panels.Add(Me.detalle1)
        Me.detalle2.Id = New System.Guid("da471ec2-8476-49bb-9350-e344188b481b")
        Me.detalle2.StaticGroup = True
        Me.detail1.Id = New System.Guid("355610cc-5157-436e-a236-d95fc7f75ea2")
        Me.detalle2.Panels.Add(Me.detail1)
        Me.detail2.Id = New System.Guid("fbd8e149-b0e8-4e87-817d-835ab6633ea1")
        Me.detalle2.Panels.Add(Me.detail2)
        Me.ventaDetalle.Panels.Add(Me.detalle2)
        Me.UiPanelManager1.Panels.Add(Me.ventaDetalle)
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("64d3d4dc-69fb-46d4-8a8b-048b12c8e8d0"), Janus.Windows.UI.Dock.PanelGroupStyle.Tab, Janus.Windows.UI.Dock.PanelDockStyle.Fill, True, New System.Drawing.Size(1015, 491), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("0230004d-881b-44cf-bf4c-4ebd1fc883df"), New System.Guid("64d3d4dc-69fb-46d4-8a8b-048b12c8e8d0"), 335, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("da471ec2-8476-49bb-9350-e344188b481b"), New System.Guid("64d3d4dc-69fb-46d4-8a8b-048b12c8e8d0"), Janus.Windows.UI.Dock.PanelGroupStyle.Vertical, True, 680, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("355610cc-5157-436e-a236-d95fc7f75ea2"), New System.Guid("da471ec2-8476-49bb-9350-e344188b481b"), 250, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("fbd8e149-b0e8-4e87-817d-835ab6633ea1"), New System.Guid("da471ec2-8476-49bb-9350-e344188b481b"), 237, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("2f4b2e09-1916-4557-b377-184939de19ae"), Janus.Windows.UI.Dock.PanelDockStyle.Top, New System.Drawing.Size(1015, 100), True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("2f4b2e09-1916-4557-b377-184939de19ae"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("64d3d4dc-69fb-46d4-8a8b-048b12c8e8d0"), Janus.Windows.UI.Dock.PanelGroupStyle.Tab, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("0230004d-881b-44cf-bf4c-4ebd1fc883df"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("da471ec2-8476-49bb-9350-e344188b481b"), Janus.Windows.UI.Dock.PanelGroupStyle.Vertical, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("fbd8e149-b0e8-4e87-817d-835ab6633ea1"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("355610cc-5157-436e-a236-d95fc7f75ea2"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'ventaResumen
        '
        Me.ventaResumen.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ventaResumen.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ventaResumen.AllowResize = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ventaResumen.BorderPanel = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ventaResumen.CaptionDoubleClickAction = Janus.Windows.UI.Dock.CaptionDoubleClickAction.HidePanel
        Me.ventaResumen.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ventaResumen.InnerContainer = Me.ventaResumenContainer
        resources.ApplyResources(Me.ventaResumen, "ventaResumen")
        Me.ventaResumen.Name = "ventaResumen"
        '
        'ventaResumenContainer
        '
        Me.ventaResumenContainer.Controls.Add(Me.UiGroupBox2)
        resources.ApplyResources(Me.ventaResumenContainer, "ventaResumenContainer")
        Me.ventaResumenContainer.Name = "ventaResumenContainer"
        '
        'ventaDetalle
        '
        Me.ventaDetalle.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ventaDetalle.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ventaDetalle.AllowResize = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ventaDetalle.BorderPanel = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ventaDetalle.CaptionDoubleClickAction = Janus.Windows.UI.Dock.CaptionDoubleClickAction.HidePanel
        Me.ventaDetalle.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ventaDetalle.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.Tab
        resources.ApplyResources(Me.ventaDetalle, "ventaDetalle")
        Me.ventaDetalle.Name = "ventaDetalle"
        '
        'detalle1
        '
        Me.detalle1.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.detalle1.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.[False]
        Me.detalle1.AllowResize = Janus.Windows.UI.InheritableBoolean.[False]
        Me.detalle1.BorderPanel = Janus.Windows.UI.InheritableBoolean.[False]
        Me.detalle1.CaptionDoubleClickAction = Janus.Windows.UI.Dock.CaptionDoubleClickAction.HidePanel
        Me.detalle1.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.detalle1.InnerContainer = Me.detalle1Container
        resources.ApplyResources(Me.detalle1, "detalle1")
        Me.detalle1.Name = "detalle1"
        '
        'detalle1Container
        '
        Me.detalle1Container.Controls.Add(Me.grpVenta)
        resources.ApplyResources(Me.detalle1Container, "detalle1Container")
        Me.detalle1Container.Name = "detalle1Container"
        '
        'detalle2
        '
        Me.detalle2.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.detalle2.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.[False]
        Me.detalle2.AllowResize = Janus.Windows.UI.InheritableBoolean.[False]
        Me.detalle2.BorderPanel = Janus.Windows.UI.InheritableBoolean.[False]
        Me.detalle2.CaptionDoubleClickAction = Janus.Windows.UI.Dock.CaptionDoubleClickAction.HidePanel
        Me.detalle2.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.detalle2.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.Vertical
        resources.ApplyResources(Me.detalle2, "detalle2")
        Me.detalle2.Name = "detalle2"
        Me.detalle2.SelectedPanel = Me.detail1
        Me.detalle2.TabAlignment = Janus.Windows.UI.Dock.TabAlignment.Top
        '
        'detail1
        '
        Me.detail1.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.detail1.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.[False]
        Me.detail1.AllowResize = Janus.Windows.UI.InheritableBoolean.[False]
        Me.detail1.BorderPanel = Janus.Windows.UI.InheritableBoolean.[False]
        Me.detail1.CaptionDoubleClickAction = Janus.Windows.UI.Dock.CaptionDoubleClickAction.HidePanel
        Me.detail1.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.detail1.InnerContainer = Me.detail1Container
        resources.ApplyResources(Me.detail1, "detail1")
        Me.detail1.Name = "detail1"
        '
        'detail1Container
        '
        Me.detail1Container.Controls.Add(Me.pnlVenta)
        Me.detail1Container.Controls.Add(Me.Label17)
        Me.detail1Container.Controls.Add(Me.txtArticulo)
        resources.ApplyResources(Me.detail1Container, "detail1Container")
        Me.detail1Container.Name = "detail1Container"
        '
        'detail2
        '
        Me.detail2.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.detail2.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.[False]
        Me.detail2.AllowResize = Janus.Windows.UI.InheritableBoolean.[False]
        Me.detail2.BorderPanel = Janus.Windows.UI.InheritableBoolean.[False]
        Me.detail2.CaptionDoubleClickAction = Janus.Windows.UI.Dock.CaptionDoubleClickAction.HidePanel
        Me.detail2.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.detail2.InnerContainer = Me.detail2Container
        resources.ApplyResources(Me.detail2, "detail2")
        Me.detail2.Name = "detail2"
        '
        'detail2Container
        '
        Me.detail2Container.Controls.Add(Me.UiGroupBox1)
        resources.ApplyResources(Me.detail2Container, "detail2Container")
        Me.detail2Container.Name = "detail2Container"
        '
        'UiGroupBox1
        '
        resources.ApplyResources(Me.UiGroupBox1, "UiGroupBox1")
        Me.UiGroupBox1.Controls.Add(Me.chkGarantia)
        Me.UiGroupBox1.Controls.Add(Me.txtMotivoGarantia)
        Me.UiGroupBox1.Controls.Add(Me.Label22)
        Me.UiGroupBox1.Controls.Add(Me.txtAccesorios)
        Me.UiGroupBox1.Controls.Add(Me.Label6)
        Me.UiGroupBox1.Controls.Add(Me.Label1)
        Me.UiGroupBox1.Controls.Add(Me.txtFalla)
        Me.UiGroupBox1.Controls.Add(Me.cmbPaqueteria)
        Me.UiGroupBox1.Controls.Add(Me.txtGuia)
        Me.UiGroupBox1.Controls.Add(Me.Label21)
        Me.UiGroupBox1.Controls.Add(Me.Label20)
        Me.UiGroupBox1.Controls.Add(Me.txtfactura)
        Me.UiGroupBox1.Controls.Add(Me.Label9)
        Me.UiGroupBox1.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
        Me.UiGroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'chkGarantia
        '
        resources.ApplyResources(Me.chkGarantia, "chkGarantia")
        Me.chkGarantia.Name = "chkGarantia"
        Me.chkGarantia.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
        Me.chkGarantia.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'txtMotivoGarantia
        '
        resources.ApplyResources(Me.txtMotivoGarantia, "txtMotivoGarantia")
        Me.txtMotivoGarantia.MaxLength = 250
        Me.txtMotivoGarantia.Multiline = True
        Me.txtMotivoGarantia.Name = "txtMotivoGarantia"
        Me.txtMotivoGarantia.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.txtMotivoGarantia.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'txtAccesorios
        '
        resources.ApplyResources(Me.txtAccesorios, "txtAccesorios")
        Me.txtAccesorios.MaxLength = 250
        Me.txtAccesorios.Multiline = True
        Me.txtAccesorios.Name = "txtAccesorios"
        Me.txtAccesorios.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.txtAccesorios.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'txtFalla
        '
        resources.ApplyResources(Me.txtFalla, "txtFalla")
        Me.txtFalla.MaxLength = 250
        Me.txtFalla.Multiline = True
        Me.txtFalla.Name = "txtFalla"
        Me.txtFalla.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.txtFalla.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cmbPaqueteria
        '
        Me.cmbPaqueteria.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        resources.ApplyResources(cmbPaqueteria_DesignTimeLayout, "cmbPaqueteria_DesignTimeLayout")
        Me.cmbPaqueteria.DesignTimeLayout = cmbPaqueteria_DesignTimeLayout
        resources.ApplyResources(Me.cmbPaqueteria, "cmbPaqueteria")
        Me.cmbPaqueteria.Name = "cmbPaqueteria"
        Me.cmbPaqueteria.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.cmbPaqueteria.SelectedIndex = -1
        Me.cmbPaqueteria.SelectedItem = Nothing
        Me.cmbPaqueteria.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtGuia
        '
        resources.ApplyResources(Me.txtGuia, "txtGuia")
        Me.txtGuia.MaxLength = 250
        Me.txtGuia.Name = "txtGuia"
        Me.txtGuia.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.txtGuia.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'txtfactura
        '
        resources.ApplyResources(Me.txtfactura, "txtfactura")
        Me.txtfactura.MaxLength = 250
        Me.txtfactura.Name = "txtfactura"
        Me.txtfactura.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.txtfactura.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'VentasDataControl
        '
        Me.Controls.Add(Me.ventaDetalle)
        Me.Controls.Add(Me.ventaResumen)
        Me.Controls.Add(Me.rbnStatusVenta)
        Me.Controls.Add(Me.LeftRebar1)
        Me.Controls.Add(Me.RightRebar1)
        Me.Controls.Add(Me.TopRebar1)
        Me.Controls.Add(Me.BottomRebar1)
        Me.Name = "VentasDataControl"
        resources.ApplyResources(Me, "$this")
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpVenta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpVenta.ResumeLayout(False)
        Me.grpVenta.PerformLayout()
        CType(Me.cmbUsoCFDI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbConcepto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbComision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAgente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDireccionEntrega, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox2.ResumeLayout(False)
        Me.UiGroupBox2.PerformLayout()
        Me.pnlVenta.ResumeLayout(False)
        CType(Me.GridEX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommandManagerVentas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucmDetalleVenta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ventaResumen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ventaResumen.ResumeLayout(False)
        Me.ventaResumenContainer.ResumeLayout(False)
        CType(Me.ventaDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ventaDetalle.ResumeLayout(False)
        CType(Me.detalle1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.detalle1.ResumeLayout(False)
        Me.detalle1Container.ResumeLayout(False)
        CType(Me.detalle2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.detalle2.ResumeLayout(False)
        CType(Me.detail1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.detail1.ResumeLayout(False)
        Me.detail1Container.ResumeLayout(False)
        Me.detail1Container.PerformLayout()
        CType(Me.detail2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.detail2.ResumeLayout(False)
        Me.detail2Container.ResumeLayout(False)
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.UiGroupBox1.PerformLayout()
        CType(Me.cmbPaqueteria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
