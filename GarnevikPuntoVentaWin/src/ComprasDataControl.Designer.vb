<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class ComprasDataControl
    Inherits Garnevik.PuntoVenta.Win.DataControl

    'Descartar invalidaciones de formularios heredados
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ComprasDataControl))
        Dim GridEX_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim SuperTipSettings1 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Me.UiGroupBox2 = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblPeso = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblCantidadConLetra = New System.Windows.Forms.Label()
        Me.numTotal = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.numImpuestos = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.numSubtotal = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.numDescuento = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.numImporte = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.pnlCompra = New System.Windows.Forms.Panel()
        Me.GridEX = New Janus.Windows.GridEX.GridEX()
        Me.FilterEditor1 = New Janus.Windows.FilterEditor.FilterEditor()
        Me.txtArticulo = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.grpVenta = New Janus.Windows.EditControls.UIGroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtReferencia = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblCondicion = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblAlmacen = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblProveedor = New System.Windows.Forms.Label()
        Me.lblFecha = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox2.SuspendLayout()
        Me.pnlCompra.SuspendLayout()
        CType(Me.GridEX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpVenta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpVenta.SuspendLayout()
        Me.SuspendLayout()
        '
        'ErrorProvider1
        '
        resources.ApplyResources(Me.ErrorProvider1, "ErrorProvider1")
        '
        'UiGroupBox2
        '
        resources.ApplyResources(Me.UiGroupBox2, "UiGroupBox2")
        Me.UiGroupBox2.Controls.Add(Me.lblPeso)
        Me.UiGroupBox2.Controls.Add(Me.Label11)
        Me.UiGroupBox2.Controls.Add(Me.lblCantidadConLetra)
        Me.UiGroupBox2.Controls.Add(Me.numTotal)
        Me.UiGroupBox2.Controls.Add(Me.Label13)
        Me.UiGroupBox2.Controls.Add(Me.numImpuestos)
        Me.UiGroupBox2.Controls.Add(Me.numSubtotal)
        Me.UiGroupBox2.Controls.Add(Me.numDescuento)
        Me.UiGroupBox2.Controls.Add(Me.numImporte)
        Me.UiGroupBox2.Controls.Add(Me.Label12)
        Me.UiGroupBox2.Controls.Add(Me.Label15)
        Me.UiGroupBox2.Controls.Add(Me.Label14)
        Me.UiGroupBox2.Controls.Add(Me.Label16)
        Me.ErrorProvider1.SetError(Me.UiGroupBox2, resources.GetString("UiGroupBox2.Error"))
        Me.UiGroupBox2.FrameStyle = Janus.Windows.EditControls.FrameStyle.Etched
        Me.ErrorProvider1.SetIconAlignment(Me.UiGroupBox2, CType(resources.GetObject("UiGroupBox2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.UiGroupBox2, CType(resources.GetObject("UiGroupBox2.IconPadding"), Integer))
        Me.UiGroupBox2.Name = "UiGroupBox2"
        Me.UiGroupBox2.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.UiGroupBox2.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'lblPeso
        '
        resources.ApplyResources(Me.lblPeso, "lblPeso")
        Me.ErrorProvider1.SetError(Me.lblPeso, resources.GetString("lblPeso.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.lblPeso, CType(resources.GetObject("lblPeso.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblPeso, CType(resources.GetObject("lblPeso.IconPadding"), Integer))
        Me.lblPeso.Name = "lblPeso"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.ErrorProvider1.SetError(Me.Label11, resources.GetString("Label11.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label11, CType(resources.GetObject("Label11.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label11, CType(resources.GetObject("Label11.IconPadding"), Integer))
        Me.Label11.Name = "Label11"
        '
        'lblCantidadConLetra
        '
        resources.ApplyResources(Me.lblCantidadConLetra, "lblCantidadConLetra")
        Me.ErrorProvider1.SetError(Me.lblCantidadConLetra, resources.GetString("lblCantidadConLetra.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.lblCantidadConLetra, CType(resources.GetObject("lblCantidadConLetra.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblCantidadConLetra, CType(resources.GetObject("lblCantidadConLetra.IconPadding"), Integer))
        Me.lblCantidadConLetra.Name = "lblCantidadConLetra"
        '
        'numTotal
        '
        resources.ApplyResources(Me.numTotal, "numTotal")
        Me.ErrorProvider1.SetError(Me.numTotal, resources.GetString("numTotal.Error"))
        Me.numTotal.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.CurrencyAlways
        Me.ErrorProvider1.SetIconAlignment(Me.numTotal, CType(resources.GetObject("numTotal.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.numTotal, CType(resources.GetObject("numTotal.IconPadding"), Integer))
        Me.numTotal.Name = "numTotal"
        Me.numTotal.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.numTotal.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.numTotal.ReadOnly = True
        Me.numTotal.TabStop = False
        Me.numTotal.Tag = ""
        Me.numTotal.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numTotal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.ErrorProvider1.SetError(Me.Label13, resources.GetString("Label13.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label13, CType(resources.GetObject("Label13.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label13, CType(resources.GetObject("Label13.IconPadding"), Integer))
        Me.Label13.Name = "Label13"
        '
        'numImpuestos
        '
        resources.ApplyResources(Me.numImpuestos, "numImpuestos")
        Me.ErrorProvider1.SetError(Me.numImpuestos, resources.GetString("numImpuestos.Error"))
        Me.numImpuestos.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.CurrencyAlways
        Me.ErrorProvider1.SetIconAlignment(Me.numImpuestos, CType(resources.GetObject("numImpuestos.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.numImpuestos, CType(resources.GetObject("numImpuestos.IconPadding"), Integer))
        Me.numImpuestos.Name = "numImpuestos"
        Me.numImpuestos.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.numImpuestos.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.numImpuestos.ReadOnly = True
        Me.numImpuestos.TabStop = False
        Me.numImpuestos.Tag = ""
        Me.numImpuestos.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numImpuestos.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'numSubtotal
        '
        resources.ApplyResources(Me.numSubtotal, "numSubtotal")
        Me.ErrorProvider1.SetError(Me.numSubtotal, resources.GetString("numSubtotal.Error"))
        Me.numSubtotal.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.CurrencyAlways
        Me.ErrorProvider1.SetIconAlignment(Me.numSubtotal, CType(resources.GetObject("numSubtotal.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.numSubtotal, CType(resources.GetObject("numSubtotal.IconPadding"), Integer))
        Me.numSubtotal.Name = "numSubtotal"
        Me.numSubtotal.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.numSubtotal.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.numSubtotal.ReadOnly = True
        Me.numSubtotal.TabStop = False
        Me.numSubtotal.Tag = ""
        Me.numSubtotal.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numSubtotal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'numDescuento
        '
        resources.ApplyResources(Me.numDescuento, "numDescuento")
        Me.ErrorProvider1.SetError(Me.numDescuento, resources.GetString("numDescuento.Error"))
        Me.numDescuento.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.CurrencyAlways
        Me.ErrorProvider1.SetIconAlignment(Me.numDescuento, CType(resources.GetObject("numDescuento.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.numDescuento, CType(resources.GetObject("numDescuento.IconPadding"), Integer))
        Me.numDescuento.Name = "numDescuento"
        Me.numDescuento.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.numDescuento.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.numDescuento.ReadOnly = True
        Me.numDescuento.TabStop = False
        Me.numDescuento.Tag = ""
        Me.numDescuento.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numDescuento.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'numImporte
        '
        resources.ApplyResources(Me.numImporte, "numImporte")
        Me.ErrorProvider1.SetError(Me.numImporte, resources.GetString("numImporte.Error"))
        Me.numImporte.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.CurrencyAlways
        Me.ErrorProvider1.SetIconAlignment(Me.numImporte, CType(resources.GetObject("numImporte.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.numImporte, CType(resources.GetObject("numImporte.IconPadding"), Integer))
        Me.numImporte.Name = "numImporte"
        Me.numImporte.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.numImporte.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.numImporte.ReadOnly = True
        Me.numImporte.TabStop = False
        Me.numImporte.Tag = ""
        Me.numImporte.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numImporte.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.ErrorProvider1.SetError(Me.Label12, resources.GetString("Label12.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label12, CType(resources.GetObject("Label12.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label12, CType(resources.GetObject("Label12.IconPadding"), Integer))
        Me.Label12.Name = "Label12"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.ErrorProvider1.SetError(Me.Label15, resources.GetString("Label15.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label15, CType(resources.GetObject("Label15.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label15, CType(resources.GetObject("Label15.IconPadding"), Integer))
        Me.Label15.Name = "Label15"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.ErrorProvider1.SetError(Me.Label14, resources.GetString("Label14.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label14, CType(resources.GetObject("Label14.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label14, CType(resources.GetObject("Label14.IconPadding"), Integer))
        Me.Label14.Name = "Label14"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.ErrorProvider1.SetError(Me.Label16, resources.GetString("Label16.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label16, CType(resources.GetObject("Label16.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label16, CType(resources.GetObject("Label16.IconPadding"), Integer))
        Me.Label16.Name = "Label16"
        '
        'pnlCompra
        '
        resources.ApplyResources(Me.pnlCompra, "pnlCompra")
        Me.pnlCompra.Controls.Add(Me.GridEX)
        Me.pnlCompra.Controls.Add(Me.FilterEditor1)
        Me.ErrorProvider1.SetError(Me.pnlCompra, resources.GetString("pnlCompra.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.pnlCompra, CType(resources.GetObject("pnlCompra.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.pnlCompra, CType(resources.GetObject("pnlCompra.IconPadding"), Integer))
        Me.pnlCompra.Name = "pnlCompra"
        '
        'GridEX
        '
        resources.ApplyResources(Me.GridEX, "GridEX")
        Me.GridEX.AllowColumnDrag = False
        Me.GridEX.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridEX.AlternatingColors = True
        Me.GridEX.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        resources.ApplyResources(GridEX_DesignTimeLayout, "GridEX_DesignTimeLayout")
        Me.GridEX.DesignTimeLayout = GridEX_DesignTimeLayout
        Me.GridEX.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.ErrorProvider1.SetError(Me.GridEX, resources.GetString("GridEX.Error"))
        Me.GridEX.GroupByBoxVisible = False
        Me.GridEX.HeaderFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[True]
        Me.GridEX.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.ErrorProvider1.SetIconAlignment(Me.GridEX, CType(resources.GetObject("GridEX.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.GridEX, CType(resources.GetObject("GridEX.IconPadding"), Integer))
        Me.GridEX.Name = "GridEX"
        Me.GridEX.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.GridEX.RecordNavigator = True
        Me.GridEX.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridEX.ScrollBarWidth = 17
        Me.GridEX.TotalRow = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridEX.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed
        Me.GridEX.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'FilterEditor1
        '
        resources.ApplyResources(Me.FilterEditor1, "FilterEditor1")
        Me.FilterEditor1.AutoApply = True
        Me.FilterEditor1.AutomaticHeightResize = True
        Me.FilterEditor1.BackColor = System.Drawing.Color.Transparent
        Me.ErrorProvider1.SetError(Me.FilterEditor1, resources.GetString("FilterEditor1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.FilterEditor1, CType(resources.GetObject("FilterEditor1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.FilterEditor1, CType(resources.GetObject("FilterEditor1.IconPadding"), Integer))
        Me.FilterEditor1.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.UseFormatStyle
        Me.FilterEditor1.MinSize = New System.Drawing.Size(16, 44)
        Me.FilterEditor1.Name = "FilterEditor1"
        Me.FilterEditor1.Office2007ColorScheme = Janus.Windows.Common.Office2007ColorScheme.Black
        Me.FilterEditor1.ScrollMode = Janus.Windows.UI.Dock.ScrollMode.Both
        Me.FilterEditor1.ScrollStep = 15
        Me.FilterEditor1.SourceControl = Me.GridEX
        Me.FilterEditor1.VisualStyle = Janus.Windows.Common.VisualStyle.Office2007
        '
        'txtArticulo
        '
        resources.ApplyResources(Me.txtArticulo, "txtArticulo")
        Me.ErrorProvider1.SetError(Me.txtArticulo, resources.GetString("txtArticulo.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtArticulo, CType(resources.GetObject("txtArticulo.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtArticulo, CType(resources.GetObject("txtArticulo.IconPadding"), Integer))
        Me.txtArticulo.Name = "txtArticulo"
        Me.txtArticulo.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        resources.ApplyResources(SuperTipSettings1, "SuperTipSettings1")
        SuperTipSettings1.ImageListProvider = Nothing
        Me.JanusSuperTip1.SetSuperTip(Me.txtArticulo, SuperTipSettings1)
        Me.txtArticulo.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.ErrorProvider1.SetError(Me.Label17, resources.GetString("Label17.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label17, CType(resources.GetObject("Label17.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label17, CType(resources.GetObject("Label17.IconPadding"), Integer))
        Me.Label17.Name = "Label17"
        '
        'grpVenta
        '
        resources.ApplyResources(Me.grpVenta, "grpVenta")
        Me.grpVenta.Controls.Add(Me.Label1)
        Me.grpVenta.Controls.Add(Me.txtReferencia)
        Me.grpVenta.Controls.Add(Me.Label6)
        Me.grpVenta.Controls.Add(Me.Label7)
        Me.grpVenta.Controls.Add(Me.lblCondicion)
        Me.grpVenta.Controls.Add(Me.Label5)
        Me.grpVenta.Controls.Add(Me.lblAlmacen)
        Me.grpVenta.Controls.Add(Me.Label4)
        Me.grpVenta.Controls.Add(Me.lblProveedor)
        Me.grpVenta.Controls.Add(Me.lblFecha)
        Me.grpVenta.Controls.Add(Me.Label19)
        Me.grpVenta.Controls.Add(Me.Label10)
        Me.ErrorProvider1.SetError(Me.grpVenta, resources.GetString("grpVenta.Error"))
        Me.grpVenta.FrameStyle = Janus.Windows.EditControls.FrameStyle.Etched
        Me.ErrorProvider1.SetIconAlignment(Me.grpVenta, CType(resources.GetObject("grpVenta.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.grpVenta, CType(resources.GetObject("grpVenta.IconPadding"), Integer))
        Me.grpVenta.Name = "grpVenta"
        Me.grpVenta.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.grpVenta.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.ErrorProvider1.SetError(Me.Label1, resources.GetString("Label1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label1, CType(resources.GetObject("Label1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label1, CType(resources.GetObject("Label1.IconPadding"), Integer))
        Me.Label1.Name = "Label1"
        '
        'txtReferencia
        '
        resources.ApplyResources(Me.txtReferencia, "txtReferencia")
        Me.ErrorProvider1.SetError(Me.txtReferencia, resources.GetString("txtReferencia.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtReferencia, CType(resources.GetObject("txtReferencia.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtReferencia, CType(resources.GetObject("txtReferencia.IconPadding"), Integer))
        Me.txtReferencia.Name = "txtReferencia"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.ErrorProvider1.SetError(Me.Label6, resources.GetString("Label6.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label6, CType(resources.GetObject("Label6.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label6, CType(resources.GetObject("Label6.IconPadding"), Integer))
        Me.Label6.Name = "Label6"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.ErrorProvider1.SetError(Me.Label7, resources.GetString("Label7.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label7, CType(resources.GetObject("Label7.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label7, CType(resources.GetObject("Label7.IconPadding"), Integer))
        Me.Label7.Name = "Label7"
        '
        'lblCondicion
        '
        resources.ApplyResources(Me.lblCondicion, "lblCondicion")
        Me.ErrorProvider1.SetError(Me.lblCondicion, resources.GetString("lblCondicion.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.lblCondicion, CType(resources.GetObject("lblCondicion.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblCondicion, CType(resources.GetObject("lblCondicion.IconPadding"), Integer))
        Me.lblCondicion.Name = "lblCondicion"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.ErrorProvider1.SetError(Me.Label5, resources.GetString("Label5.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label5, CType(resources.GetObject("Label5.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label5, CType(resources.GetObject("Label5.IconPadding"), Integer))
        Me.Label5.Name = "Label5"
        '
        'lblAlmacen
        '
        resources.ApplyResources(Me.lblAlmacen, "lblAlmacen")
        Me.ErrorProvider1.SetError(Me.lblAlmacen, resources.GetString("lblAlmacen.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.lblAlmacen, CType(resources.GetObject("lblAlmacen.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblAlmacen, CType(resources.GetObject("lblAlmacen.IconPadding"), Integer))
        Me.lblAlmacen.Name = "lblAlmacen"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.ErrorProvider1.SetError(Me.Label4, resources.GetString("Label4.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label4, CType(resources.GetObject("Label4.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label4, CType(resources.GetObject("Label4.IconPadding"), Integer))
        Me.Label4.Name = "Label4"
        '
        'lblProveedor
        '
        resources.ApplyResources(Me.lblProveedor, "lblProveedor")
        Me.ErrorProvider1.SetError(Me.lblProveedor, resources.GetString("lblProveedor.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.lblProveedor, CType(resources.GetObject("lblProveedor.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblProveedor, CType(resources.GetObject("lblProveedor.IconPadding"), Integer))
        Me.lblProveedor.Name = "lblProveedor"
        '
        'lblFecha
        '
        resources.ApplyResources(Me.lblFecha, "lblFecha")
        Me.ErrorProvider1.SetError(Me.lblFecha, resources.GetString("lblFecha.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.lblFecha, CType(resources.GetObject("lblFecha.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblFecha, CType(resources.GetObject("lblFecha.IconPadding"), Integer))
        Me.lblFecha.Name = "lblFecha"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.ErrorProvider1.SetError(Me.Label19, resources.GetString("Label19.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label19, CType(resources.GetObject("Label19.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label19, CType(resources.GetObject("Label19.IconPadding"), Integer))
        Me.Label19.Name = "Label19"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.ErrorProvider1.SetError(Me.Label10, resources.GetString("Label10.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label10, CType(resources.GetObject("Label10.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label10, CType(resources.GetObject("Label10.IconPadding"), Integer))
        Me.Label10.Name = "Label10"
        '
        'ComprasDataControl
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.grpVenta)
        Me.Controls.Add(Me.pnlCompra)
        Me.Controls.Add(Me.txtArticulo)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.UiGroupBox2)
        Me.ErrorProvider1.SetError(Me, resources.GetString("$this.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me, CType(resources.GetObject("$this.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me, CType(resources.GetObject("$this.IconPadding"), Integer))
        Me.Name = "ComprasDataControl"
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox2.ResumeLayout(False)
        Me.UiGroupBox2.PerformLayout()
        Me.pnlCompra.ResumeLayout(False)
        CType(Me.GridEX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpVenta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpVenta.ResumeLayout(False)
        Me.grpVenta.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UiGroupBox2 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents lblPeso As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblCantidadConLetra As System.Windows.Forms.Label
    Friend WithEvents numTotal As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents numImpuestos As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents numSubtotal As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents numDescuento As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents numImporte As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents pnlCompra As System.Windows.Forms.Panel
    Protected WithEvents GridEX As Janus.Windows.GridEX.GridEX
    Protected WithEvents FilterEditor1 As Janus.Windows.FilterEditor.FilterEditor
    Friend WithEvents txtArticulo As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents grpVenta As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtReferencia As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblCondicion As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblAlmacen As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblProveedor As System.Windows.Forms.Label
    Friend WithEvents lblFecha As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
