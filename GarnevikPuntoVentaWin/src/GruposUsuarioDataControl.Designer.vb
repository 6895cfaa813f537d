<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GruposUsuarioDataControl
    Inherits Win.DataControl

    'Descartar reemplazos de Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GruposUsuarioDataControl))
        Dim grdPermisosXGrupoUsuario_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim grdReportesXGrupoUsuario_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.uigGrupoUsuario = New Janus.Windows.EditControls.UIGroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtGrupoUsuario = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.uitabPermisos = New Janus.Windows.UI.Tab.UITab()
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage()
        Me.grdPermisosXGrupoUsuario = New Janus.Windows.GridEX.GridEX()
        Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage()
        Me.grdReportesXGrupoUsuario = New Janus.Windows.GridEX.GridEX()
        Me.UiTabPage3 = New Janus.Windows.UI.Tab.UITabPage()
        Me.chkPriceSelector = New Janus.Windows.EditControls.UICheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkAutorizaFletes = New Janus.Windows.EditControls.UICheckBox()
        Me.chkAplicaNotas = New Janus.Windows.EditControls.UICheckBox()
        Me.chkAplicaFacturas = New Janus.Windows.EditControls.UICheckBox()
        Me.chkAplicaPedidos = New Janus.Windows.EditControls.UICheckBox()
        Me.chkAplicaCotizaciones = New Janus.Windows.EditControls.UICheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkAplicaDevoluciones = New Janus.Windows.EditControls.UICheckBox()
        Me.chkGenerarPedidos = New Janus.Windows.EditControls.UICheckBox()
        Me.chkImprimeFacturas = New Janus.Windows.EditControls.UICheckBox()
        Me.numMontoDescuentoLinea = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.chkModificaDescuentoLinea = New Janus.Windows.EditControls.UICheckBox()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uigGrupoUsuario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uigGrupoUsuario.SuspendLayout()
        CType(Me.uitabPermisos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uitabPermisos.SuspendLayout()
        Me.UiTabPage1.SuspendLayout()
        CType(Me.grdPermisosXGrupoUsuario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage2.SuspendLayout()
        CType(Me.grdReportesXGrupoUsuario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ErrorProvider1
        '
        resources.ApplyResources(Me.ErrorProvider1, "ErrorProvider1")
        '
        'uigGrupoUsuario
        '
        resources.ApplyResources(Me.uigGrupoUsuario, "uigGrupoUsuario")
        Me.uigGrupoUsuario.Controls.Add(Me.Label1)
        Me.uigGrupoUsuario.Controls.Add(Me.txtGrupoUsuario)
        Me.ErrorProvider1.SetError(Me.uigGrupoUsuario, resources.GetString("uigGrupoUsuario.Error"))
        Me.uigGrupoUsuario.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        Me.ErrorProvider1.SetIconAlignment(Me.uigGrupoUsuario, CType(resources.GetObject("uigGrupoUsuario.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.uigGrupoUsuario, CType(resources.GetObject("uigGrupoUsuario.IconPadding"), Integer))
        Me.uigGrupoUsuario.ImageKey = My.Resources.ApplicationMessages.ConfirmDelete
        Me.uigGrupoUsuario.Name = "uigGrupoUsuario"
        Me.uigGrupoUsuario.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.uigGrupoUsuario.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.ErrorProvider1.SetError(Me.Label1, resources.GetString("Label1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label1, CType(resources.GetObject("Label1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label1, CType(resources.GetObject("Label1.IconPadding"), Integer))
        Me.Label1.Name = "Label1"
        '
        'txtGrupoUsuario
        '
        resources.ApplyResources(Me.txtGrupoUsuario, "txtGrupoUsuario")
        Me.txtGrupoUsuario.ButtonText = My.Resources.ApplicationMessages.ConfirmDelete
        Me.ErrorProvider1.SetError(Me.txtGrupoUsuario, resources.GetString("txtGrupoUsuario.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtGrupoUsuario, CType(resources.GetObject("txtGrupoUsuario.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtGrupoUsuario, CType(resources.GetObject("txtGrupoUsuario.IconPadding"), Integer))
        Me.txtGrupoUsuario.Name = "txtGrupoUsuario"
        Me.txtGrupoUsuario.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.txtGrupoUsuario.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'uitabPermisos
        '
        resources.ApplyResources(Me.uitabPermisos, "uitabPermisos")
        Me.ErrorProvider1.SetError(Me.uitabPermisos, resources.GetString("uitabPermisos.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.uitabPermisos, CType(resources.GetObject("uitabPermisos.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.uitabPermisos, CType(resources.GetObject("uitabPermisos.IconPadding"), Integer))
        Me.uitabPermisos.Name = "uitabPermisos"
        Me.uitabPermisos.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.uitabPermisos.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage1, Me.UiTabPage2, Me.UiTabPage3})
        Me.uitabPermisos.VisualStyle = Janus.Windows.UI.Tab.TabVisualStyle.Office2007
        '
        'UiTabPage1
        '
        resources.ApplyResources(Me.UiTabPage1, "UiTabPage1")
        Me.UiTabPage1.Controls.Add(Me.grdPermisosXGrupoUsuario)
        Me.ErrorProvider1.SetError(Me.UiTabPage1, My.Resources.ApplicationMessages.ConfirmDelete)
        Me.ErrorProvider1.SetIconAlignment(Me.UiTabPage1, CType(resources.GetObject("UiTabPage1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.UiTabPage1, CType(resources.GetObject("UiTabPage1.IconPadding"), Integer))
        Me.UiTabPage1.ImageKey = My.Resources.ApplicationMessages.ConfirmDelete
        Me.UiTabPage1.Key = "PermisosXGrupoUsuario"
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.TabStop = True
        '
        'grdPermisosXGrupoUsuario
        '
        resources.ApplyResources(Me.grdPermisosXGrupoUsuario, "grdPermisosXGrupoUsuario")
        Me.grdPermisosXGrupoUsuario.AutoEdit = True
        resources.ApplyResources(grdPermisosXGrupoUsuario_DesignTimeLayout, "grdPermisosXGrupoUsuario_DesignTimeLayout")
        Me.grdPermisosXGrupoUsuario.DesignTimeLayout = grdPermisosXGrupoUsuario_DesignTimeLayout
        Me.ErrorProvider1.SetError(Me.grdPermisosXGrupoUsuario, resources.GetString("grdPermisosXGrupoUsuario.Error"))
        Me.grdPermisosXGrupoUsuario.GroupByBoxVisible = False
        Me.grdPermisosXGrupoUsuario.GroupRowFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[True]
        Me.grdPermisosXGrupoUsuario.GroupRowVisualStyle = Janus.Windows.GridEX.GroupRowVisualStyle.UseFormatStyle
        Me.grdPermisosXGrupoUsuario.HeaderFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[True]
        Me.grdPermisosXGrupoUsuario.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.ErrorProvider1.SetIconAlignment(Me.grdPermisosXGrupoUsuario, CType(resources.GetObject("grdPermisosXGrupoUsuario.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.grdPermisosXGrupoUsuario, CType(resources.GetObject("grdPermisosXGrupoUsuario.IconPadding"), Integer))
        Me.grdPermisosXGrupoUsuario.Name = "grdPermisosXGrupoUsuario"
        Me.grdPermisosXGrupoUsuario.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.grdPermisosXGrupoUsuario.RecordNavigator = True
        Me.grdPermisosXGrupoUsuario.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdPermisosXGrupoUsuario.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ColumnNavigation
        Me.grdPermisosXGrupoUsuario.TableHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdPermisosXGrupoUsuario.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'UiTabPage2
        '
        resources.ApplyResources(Me.UiTabPage2, "UiTabPage2")
        Me.UiTabPage2.Controls.Add(Me.grdReportesXGrupoUsuario)
        Me.ErrorProvider1.SetError(Me.UiTabPage2, My.Resources.ApplicationMessages.ConfirmDelete)
        Me.ErrorProvider1.SetIconAlignment(Me.UiTabPage2, CType(resources.GetObject("UiTabPage2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.UiTabPage2, CType(resources.GetObject("UiTabPage2.IconPadding"), Integer))
        Me.UiTabPage2.ImageKey = My.Resources.ApplicationMessages.ConfirmDelete
        Me.UiTabPage2.Key = "PermisosXReporte"
        Me.UiTabPage2.Name = "UiTabPage2"
        Me.UiTabPage2.TabStop = True
        '
        'grdReportesXGrupoUsuario
        '
        resources.ApplyResources(Me.grdReportesXGrupoUsuario, "grdReportesXGrupoUsuario")
        Me.grdReportesXGrupoUsuario.AutoEdit = True
        Me.grdReportesXGrupoUsuario.CardCaptionPrefix = My.Resources.ApplicationMessages.ConfirmDelete
        resources.ApplyResources(grdReportesXGrupoUsuario_DesignTimeLayout, "grdReportesXGrupoUsuario_DesignTimeLayout")
        Me.grdReportesXGrupoUsuario.DesignTimeLayout = grdReportesXGrupoUsuario_DesignTimeLayout
        Me.ErrorProvider1.SetError(Me.grdReportesXGrupoUsuario, My.Resources.ApplicationMessages.ConfirmDelete)
        Me.grdReportesXGrupoUsuario.GroupByBoxVisible = False
        Me.grdReportesXGrupoUsuario.GroupRowFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[True]
        Me.grdReportesXGrupoUsuario.GroupRowVisualStyle = Janus.Windows.GridEX.GroupRowVisualStyle.UseFormatStyle
        Me.grdReportesXGrupoUsuario.HeaderFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[True]
        Me.grdReportesXGrupoUsuario.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.ErrorProvider1.SetIconAlignment(Me.grdReportesXGrupoUsuario, CType(resources.GetObject("grdReportesXGrupoUsuario.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.grdReportesXGrupoUsuario, CType(resources.GetObject("grdReportesXGrupoUsuario.IconPadding"), Integer))
        Me.grdReportesXGrupoUsuario.Name = "grdReportesXGrupoUsuario"
        Me.grdReportesXGrupoUsuario.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.grdReportesXGrupoUsuario.RecordNavigator = True
        Me.grdReportesXGrupoUsuario.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdReportesXGrupoUsuario.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ColumnNavigation
        Me.grdReportesXGrupoUsuario.TableHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdReportesXGrupoUsuario.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'UiTabPage3
        '
        resources.ApplyResources(Me.UiTabPage3, "UiTabPage3")
        Me.UiTabPage3.Controls.Add(Me.chkPriceSelector)
        Me.UiTabPage3.Controls.Add(Me.Label2)
        Me.UiTabPage3.Controls.Add(Me.chkAutorizaFletes)
        Me.UiTabPage3.Controls.Add(Me.chkAplicaNotas)
        Me.UiTabPage3.Controls.Add(Me.chkAplicaFacturas)
        Me.UiTabPage3.Controls.Add(Me.chkAplicaPedidos)
        Me.UiTabPage3.Controls.Add(Me.chkAplicaCotizaciones)
        Me.UiTabPage3.Controls.Add(Me.Label6)
        Me.UiTabPage3.Controls.Add(Me.chkAplicaDevoluciones)
        Me.UiTabPage3.Controls.Add(Me.chkGenerarPedidos)
        Me.UiTabPage3.Controls.Add(Me.chkImprimeFacturas)
        Me.UiTabPage3.Controls.Add(Me.numMontoDescuentoLinea)
        Me.UiTabPage3.Controls.Add(Me.chkModificaDescuentoLinea)
        Me.ErrorProvider1.SetError(Me.UiTabPage3, My.Resources.ApplicationMessages.ConfirmDelete)
        Me.ErrorProvider1.SetIconAlignment(Me.UiTabPage3, CType(resources.GetObject("UiTabPage3.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.UiTabPage3, CType(resources.GetObject("UiTabPage3.IconPadding"), Integer))
        Me.UiTabPage3.ImageKey = My.Resources.ApplicationMessages.ConfirmDelete
        Me.UiTabPage3.Key = "PermisosEspeciales"
        Me.UiTabPage3.Name = "UiTabPage3"
        Me.UiTabPage3.TabStop = True
        '
        'chkPriceSelector
        '
        resources.ApplyResources(Me.chkPriceSelector, "chkPriceSelector")
        Me.chkPriceSelector.BackColor = System.Drawing.Color.Transparent
        Me.ErrorProvider1.SetError(Me.chkPriceSelector, resources.GetString("chkPriceSelector.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.chkPriceSelector, CType(resources.GetObject("chkPriceSelector.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.chkPriceSelector, CType(resources.GetObject("chkPriceSelector.IconPadding"), Integer))
        Me.chkPriceSelector.Name = "chkPriceSelector"
        Me.chkPriceSelector.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkPriceSelector.ToolTipText = Me.chkPriceSelector.Text
        Me.chkPriceSelector.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.ErrorProvider1.SetError(Me.Label2, resources.GetString("Label2.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label2, CType(resources.GetObject("Label2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label2, CType(resources.GetObject("Label2.IconPadding"), Integer))
        Me.Label2.Name = "Label2"
        '
        'chkAutorizaFletes
        '
        resources.ApplyResources(Me.chkAutorizaFletes, "chkAutorizaFletes")
        Me.chkAutorizaFletes.BackColor = System.Drawing.Color.Transparent
        Me.ErrorProvider1.SetError(Me.chkAutorizaFletes, resources.GetString("chkAutorizaFletes.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.chkAutorizaFletes, CType(resources.GetObject("chkAutorizaFletes.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.chkAutorizaFletes, CType(resources.GetObject("chkAutorizaFletes.IconPadding"), Integer))
        Me.chkAutorizaFletes.Name = "chkAutorizaFletes"
        Me.chkAutorizaFletes.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkAutorizaFletes.ToolTipText = My.Resources.ApplicationMessages.ConfirmDelete
        Me.chkAutorizaFletes.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkAplicaNotas
        '
        resources.ApplyResources(Me.chkAplicaNotas, "chkAplicaNotas")
        Me.chkAplicaNotas.BackColor = System.Drawing.Color.Transparent
        Me.ErrorProvider1.SetError(Me.chkAplicaNotas, resources.GetString("chkAplicaNotas.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.chkAplicaNotas, CType(resources.GetObject("chkAplicaNotas.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.chkAplicaNotas, CType(resources.GetObject("chkAplicaNotas.IconPadding"), Integer))
        Me.chkAplicaNotas.Name = "chkAplicaNotas"
        Me.chkAplicaNotas.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkAplicaNotas.ToolTipText = My.Resources.ApplicationMessages.ConfirmDelete
        Me.chkAplicaNotas.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkAplicaFacturas
        '
        resources.ApplyResources(Me.chkAplicaFacturas, "chkAplicaFacturas")
        Me.chkAplicaFacturas.BackColor = System.Drawing.Color.Transparent
        Me.ErrorProvider1.SetError(Me.chkAplicaFacturas, resources.GetString("chkAplicaFacturas.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.chkAplicaFacturas, CType(resources.GetObject("chkAplicaFacturas.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.chkAplicaFacturas, CType(resources.GetObject("chkAplicaFacturas.IconPadding"), Integer))
        Me.chkAplicaFacturas.Name = "chkAplicaFacturas"
        Me.chkAplicaFacturas.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkAplicaFacturas.ToolTipText = My.Resources.ApplicationMessages.ConfirmDelete
        Me.chkAplicaFacturas.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkAplicaPedidos
        '
        resources.ApplyResources(Me.chkAplicaPedidos, "chkAplicaPedidos")
        Me.chkAplicaPedidos.BackColor = System.Drawing.Color.Transparent
        Me.ErrorProvider1.SetError(Me.chkAplicaPedidos, resources.GetString("chkAplicaPedidos.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.chkAplicaPedidos, CType(resources.GetObject("chkAplicaPedidos.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.chkAplicaPedidos, CType(resources.GetObject("chkAplicaPedidos.IconPadding"), Integer))
        Me.chkAplicaPedidos.Name = "chkAplicaPedidos"
        Me.chkAplicaPedidos.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkAplicaPedidos.ToolTipText = My.Resources.ApplicationMessages.ConfirmDelete
        Me.chkAplicaPedidos.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkAplicaCotizaciones
        '
        resources.ApplyResources(Me.chkAplicaCotizaciones, "chkAplicaCotizaciones")
        Me.chkAplicaCotizaciones.BackColor = System.Drawing.Color.Transparent
        Me.ErrorProvider1.SetError(Me.chkAplicaCotizaciones, resources.GetString("chkAplicaCotizaciones.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.chkAplicaCotizaciones, CType(resources.GetObject("chkAplicaCotizaciones.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.chkAplicaCotizaciones, CType(resources.GetObject("chkAplicaCotizaciones.IconPadding"), Integer))
        Me.chkAplicaCotizaciones.Name = "chkAplicaCotizaciones"
        Me.chkAplicaCotizaciones.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkAplicaCotizaciones.ToolTipText = My.Resources.ApplicationMessages.ConfirmDelete
        Me.chkAplicaCotizaciones.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.ErrorProvider1.SetError(Me.Label6, resources.GetString("Label6.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label6, CType(resources.GetObject("Label6.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label6, CType(resources.GetObject("Label6.IconPadding"), Integer))
        Me.Label6.Name = "Label6"
        '
        'chkAplicaDevoluciones
        '
        resources.ApplyResources(Me.chkAplicaDevoluciones, "chkAplicaDevoluciones")
        Me.chkAplicaDevoluciones.BackColor = System.Drawing.Color.Transparent
        Me.ErrorProvider1.SetError(Me.chkAplicaDevoluciones, resources.GetString("chkAplicaDevoluciones.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.chkAplicaDevoluciones, CType(resources.GetObject("chkAplicaDevoluciones.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.chkAplicaDevoluciones, CType(resources.GetObject("chkAplicaDevoluciones.IconPadding"), Integer))
        Me.chkAplicaDevoluciones.Name = "chkAplicaDevoluciones"
        Me.chkAplicaDevoluciones.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkAplicaDevoluciones.ToolTipText = My.Resources.ApplicationMessages.ConfirmDelete
        Me.chkAplicaDevoluciones.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkGenerarPedidos
        '
        resources.ApplyResources(Me.chkGenerarPedidos, "chkGenerarPedidos")
        Me.chkGenerarPedidos.BackColor = System.Drawing.Color.Transparent
        Me.ErrorProvider1.SetError(Me.chkGenerarPedidos, resources.GetString("chkGenerarPedidos.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.chkGenerarPedidos, CType(resources.GetObject("chkGenerarPedidos.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.chkGenerarPedidos, CType(resources.GetObject("chkGenerarPedidos.IconPadding"), Integer))
        Me.chkGenerarPedidos.Name = "chkGenerarPedidos"
        Me.chkGenerarPedidos.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkGenerarPedidos.ToolTipText = My.Resources.ApplicationMessages.ConfirmDelete
        Me.chkGenerarPedidos.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkImprimeFacturas
        '
        resources.ApplyResources(Me.chkImprimeFacturas, "chkImprimeFacturas")
        Me.chkImprimeFacturas.BackColor = System.Drawing.Color.Transparent
        Me.ErrorProvider1.SetError(Me.chkImprimeFacturas, resources.GetString("chkImprimeFacturas.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.chkImprimeFacturas, CType(resources.GetObject("chkImprimeFacturas.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.chkImprimeFacturas, CType(resources.GetObject("chkImprimeFacturas.IconPadding"), Integer))
        Me.chkImprimeFacturas.Name = "chkImprimeFacturas"
        Me.chkImprimeFacturas.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkImprimeFacturas.ToolTipText = My.Resources.ApplicationMessages.ConfirmDelete
        Me.chkImprimeFacturas.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'numMontoDescuentoLinea
        '
        resources.ApplyResources(Me.numMontoDescuentoLinea, "numMontoDescuentoLinea")
        Me.numMontoDescuentoLinea.ButtonText = My.Resources.ApplicationMessages.ConfirmDelete
        Me.ErrorProvider1.SetError(Me.numMontoDescuentoLinea, resources.GetString("numMontoDescuentoLinea.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.numMontoDescuentoLinea, CType(resources.GetObject("numMontoDescuentoLinea.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.numMontoDescuentoLinea, CType(resources.GetObject("numMontoDescuentoLinea.IconPadding"), Integer))
        Me.numMontoDescuentoLinea.ImageKey = "(none)"
        Me.numMontoDescuentoLinea.Name = "numMontoDescuentoLinea"
        Me.numMontoDescuentoLinea.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.numMontoDescuentoLinea.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numMontoDescuentoLinea.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'chkModificaDescuentoLinea
        '
        resources.ApplyResources(Me.chkModificaDescuentoLinea, "chkModificaDescuentoLinea")
        Me.chkModificaDescuentoLinea.BackColor = System.Drawing.Color.Transparent
        Me.ErrorProvider1.SetError(Me.chkModificaDescuentoLinea, resources.GetString("chkModificaDescuentoLinea.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.chkModificaDescuentoLinea, CType(resources.GetObject("chkModificaDescuentoLinea.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.chkModificaDescuentoLinea, CType(resources.GetObject("chkModificaDescuentoLinea.IconPadding"), Integer))
        Me.chkModificaDescuentoLinea.Name = "chkModificaDescuentoLinea"
        Me.chkModificaDescuentoLinea.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkModificaDescuentoLinea.ToolTipText = My.Resources.ApplicationMessages.ConfirmDelete
        Me.chkModificaDescuentoLinea.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'GruposUsuarioDataControl
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.uitabPermisos)
        Me.Controls.Add(Me.uigGrupoUsuario)
        Me.ErrorProvider1.SetError(Me, resources.GetString("$this.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me, CType(resources.GetObject("$this.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me, CType(resources.GetObject("$this.IconPadding"), Integer))
        Me.Name = "GruposUsuarioDataControl"
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uigGrupoUsuario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uigGrupoUsuario.ResumeLayout(False)
        Me.uigGrupoUsuario.PerformLayout()
        CType(Me.uitabPermisos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uitabPermisos.ResumeLayout(False)
        Me.UiTabPage1.ResumeLayout(False)
        CType(Me.grdPermisosXGrupoUsuario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage2.ResumeLayout(False)
        CType(Me.grdReportesXGrupoUsuario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage3.ResumeLayout(False)
        Me.UiTabPage3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents uigGrupoUsuario As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtGrupoUsuario As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents uitabPermisos As Janus.Windows.UI.Tab.UITab
    Friend WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents grdPermisosXGrupoUsuario As Janus.Windows.GridEX.GridEX
    Friend WithEvents UiTabPage2 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents grdReportesXGrupoUsuario As Janus.Windows.GridEX.GridEX
    Friend WithEvents UiTabPage3 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents chkGenerarPedidos As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkImprimeFacturas As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents numMontoDescuentoLinea As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents chkModificaDescuentoLinea As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkAplicaNotas As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkAplicaFacturas As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkAplicaPedidos As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkAplicaCotizaciones As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkAplicaDevoluciones As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkAutorizaFletes As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkPriceSelector As Janus.Windows.EditControls.UICheckBox

End Class
