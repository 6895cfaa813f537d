<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UsuariosDataControl
    Inherits Garnevik.PuntoVenta.Win.DataControl

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UsuariosDataControl))
        Dim cmbAgente_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbGruposUsuario_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdPermisosXUsuario_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdReportesXUsuario_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.UiGroupBox2 = New Janus.Windows.EditControls.UIGroupBox
        Me.picFoto = New System.Windows.Forms.PictureBox
        Me.uigUsuario = New Janus.Windows.EditControls.UIGroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbAgente = New Janus.Windows.GridEX.EditControls.MultiColumnCombo
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkRequiereCambiar = New Janus.Windows.EditControls.UICheckBox
        Me.chkCambiaPassword = New Janus.Windows.EditControls.UICheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtNombre = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLogin = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkHabilitado = New Janus.Windows.EditControls.UICheckBox
        Me.txtPassword = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cmbGruposUsuario = New Janus.Windows.GridEX.EditControls.MultiColumnCombo
        Me.UiTab1 = New Janus.Windows.UI.Tab.UITab
        Me.uitPermisos = New Janus.Windows.UI.Tab.UITabPage
        Me.grdPermisosXUsuario = New Janus.Windows.GridEX.GridEX
        Me.uitReportes = New Janus.Windows.UI.Tab.UITabPage
        Me.grdReportesXUsuario = New Janus.Windows.GridEX.GridEX
        Me.uitUsuarios = New Janus.Windows.UI.Tab.UITabPage
        Me.chkPriceSelector = New Janus.Windows.EditControls.UICheckBox
        Me.chkAutorizaFletes = New Janus.Windows.EditControls.UICheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.chkAplicaNotas = New Janus.Windows.EditControls.UICheckBox
        Me.chkAplicaFacturas = New Janus.Windows.EditControls.UICheckBox
        Me.chkAplicaPedidos = New Janus.Windows.EditControls.UICheckBox
        Me.chkAplicaCotizaciones = New Janus.Windows.EditControls.UICheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkAplicaDevoluciones = New Janus.Windows.EditControls.UICheckBox
        Me.chkGenerarPedidos = New Janus.Windows.EditControls.UICheckBox
        Me.chkImprimeFacturas = New Janus.Windows.EditControls.UICheckBox
        Me.numMontoDescuentoLinea = New Janus.Windows.GridEX.EditControls.NumericEditBox
        Me.chkModificaDescuentoLinea = New Janus.Windows.EditControls.UICheckBox
        Me.commandManager = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.UiContextMenu1 = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.cmdLoad1 = New Janus.Windows.UI.CommandBars.UICommand("cmdLoad")
        Me.cmdDelete1 = New Janus.Windows.UI.CommandBars.UICommand("cmdDelete")
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.cmdLoad = New Janus.Windows.UI.CommandBars.UICommand("cmdLoad")
        Me.cmdDelete = New Janus.Windows.UI.CommandBars.UICommand("cmdDelete")
        Me.imgToolbar = New System.Windows.Forms.ImageList(Me.components)
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.OpenFotoFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.cmdLoad2 = New Janus.Windows.UI.CommandBars.UICommand("cmdLoad")
        Me.cmdDelete2 = New Janus.Windows.UI.CommandBars.UICommand("cmdDelete")
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox2.SuspendLayout()
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uigUsuario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uigUsuario.SuspendLayout()
        CType(Me.cmbAgente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGruposUsuario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTab1.SuspendLayout()
        Me.uitPermisos.SuspendLayout()
        CType(Me.grdPermisosXUsuario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uitReportes.SuspendLayout()
        CType(Me.grdReportesXUsuario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uitUsuarios.SuspendLayout()
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiContextMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ErrorProvider1
        '
        resources.ApplyResources(Me.ErrorProvider1, "ErrorProvider1")
        '
        'UiGroupBox2
        '
        resources.ApplyResources(Me.UiGroupBox2, "UiGroupBox2")
        Me.UiGroupBox2.Controls.Add(Me.picFoto)
        Me.ErrorProvider1.SetError(Me.UiGroupBox2, resources.GetString("UiGroupBox2.Error"))
        Me.UiGroupBox2.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        Me.ErrorProvider1.SetIconAlignment(Me.UiGroupBox2, CType(resources.GetObject("UiGroupBox2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.UiGroupBox2, CType(resources.GetObject("UiGroupBox2.IconPadding"), Integer))
        Me.UiGroupBox2.Name = "UiGroupBox2"
        Me.UiGroupBox2.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
        Me.UiGroupBox2.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'picFoto
        '
        resources.ApplyResources(Me.picFoto, "picFoto")
        Me.picFoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.commandManager.SetContextMenu(Me.picFoto, Me.UiContextMenu1)
        Me.ErrorProvider1.SetError(Me.picFoto, resources.GetString("picFoto.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.picFoto, CType(resources.GetObject("picFoto.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.picFoto, CType(resources.GetObject("picFoto.IconPadding"), Integer))
        Me.picFoto.Name = "picFoto"
        Me.picFoto.TabStop = False
        '
        'uigUsuario
        '
        resources.ApplyResources(Me.uigUsuario, "uigUsuario")
        Me.uigUsuario.Controls.Add(Me.Label5)
        Me.uigUsuario.Controls.Add(Me.cmbAgente)
        Me.uigUsuario.Controls.Add(Me.Label1)
        Me.uigUsuario.Controls.Add(Me.Label2)
        Me.uigUsuario.Controls.Add(Me.Label3)
        Me.uigUsuario.Controls.Add(Me.chkRequiereCambiar)
        Me.uigUsuario.Controls.Add(Me.chkCambiaPassword)
        Me.uigUsuario.Controls.Add(Me.Label4)
        Me.uigUsuario.Controls.Add(Me.txtNombre)
        Me.uigUsuario.Controls.Add(Me.txtLogin)
        Me.uigUsuario.Controls.Add(Me.chkHabilitado)
        Me.uigUsuario.Controls.Add(Me.txtPassword)
        Me.uigUsuario.Controls.Add(Me.cmbGruposUsuario)
        Me.ErrorProvider1.SetError(Me.uigUsuario, resources.GetString("uigUsuario.Error"))
        Me.uigUsuario.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        Me.ErrorProvider1.SetIconAlignment(Me.uigUsuario, CType(resources.GetObject("uigUsuario.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.uigUsuario, CType(resources.GetObject("uigUsuario.IconPadding"), Integer))
        Me.uigUsuario.Name = "uigUsuario"
        Me.uigUsuario.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
        Me.uigUsuario.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.ErrorProvider1.SetError(Me.Label5, resources.GetString("Label5.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label5, CType(resources.GetObject("Label5.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label5, CType(resources.GetObject("Label5.IconPadding"), Integer))
        Me.Label5.Name = "Label5"
        '
        'cmbAgente
        '
        resources.ApplyResources(Me.cmbAgente, "cmbAgente")
        Me.cmbAgente.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        resources.ApplyResources(cmbAgente_DesignTimeLayout, "cmbAgente_DesignTimeLayout")
        Me.cmbAgente.DesignTimeLayout = cmbAgente_DesignTimeLayout
        Me.ErrorProvider1.SetError(Me.cmbAgente, resources.GetString("cmbAgente.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.cmbAgente, CType(resources.GetObject("cmbAgente.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cmbAgente, CType(resources.GetObject("cmbAgente.IconPadding"), Integer))
        Me.cmbAgente.Name = "cmbAgente"
        Me.cmbAgente.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.cmbAgente.SelectedIndex = -1
        Me.cmbAgente.SelectedItem = Nothing
        Me.cmbAgente.Tag = "Agente"
        Me.cmbAgente.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.ErrorProvider1.SetError(Me.Label1, resources.GetString("Label1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label1, CType(resources.GetObject("Label1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label1, CType(resources.GetObject("Label1.IconPadding"), Integer))
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.ErrorProvider1.SetError(Me.Label2, resources.GetString("Label2.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label2, CType(resources.GetObject("Label2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label2, CType(resources.GetObject("Label2.IconPadding"), Integer))
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.ErrorProvider1.SetError(Me.Label3, resources.GetString("Label3.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label3, CType(resources.GetObject("Label3.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label3, CType(resources.GetObject("Label3.IconPadding"), Integer))
        Me.Label3.Name = "Label3"
        '
        'chkRequiereCambiar
        '
        resources.ApplyResources(Me.chkRequiereCambiar, "chkRequiereCambiar")
        Me.ErrorProvider1.SetError(Me.chkRequiereCambiar, resources.GetString("chkRequiereCambiar.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.chkRequiereCambiar, CType(resources.GetObject("chkRequiereCambiar.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.chkRequiereCambiar, CType(resources.GetObject("chkRequiereCambiar.IconPadding"), Integer))
        Me.chkRequiereCambiar.Name = "chkRequiereCambiar"
        Me.chkRequiereCambiar.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
        Me.chkRequiereCambiar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkCambiaPassword
        '
        resources.ApplyResources(Me.chkCambiaPassword, "chkCambiaPassword")
        Me.ErrorProvider1.SetError(Me.chkCambiaPassword, resources.GetString("chkCambiaPassword.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.chkCambiaPassword, CType(resources.GetObject("chkCambiaPassword.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.chkCambiaPassword, CType(resources.GetObject("chkCambiaPassword.IconPadding"), Integer))
        Me.chkCambiaPassword.Name = "chkCambiaPassword"
        Me.chkCambiaPassword.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
        Me.chkCambiaPassword.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.ErrorProvider1.SetError(Me.Label4, resources.GetString("Label4.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label4, CType(resources.GetObject("Label4.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label4, CType(resources.GetObject("Label4.IconPadding"), Integer))
        Me.Label4.Name = "Label4"
        '
        'txtNombre
        '
        resources.ApplyResources(Me.txtNombre, "txtNombre")
        Me.ErrorProvider1.SetError(Me.txtNombre, resources.GetString("txtNombre.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtNombre, CType(resources.GetObject("txtNombre.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtNombre, CType(resources.GetObject("txtNombre.IconPadding"), Integer))
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.txtNombre.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtLogin
        '
        resources.ApplyResources(Me.txtLogin, "txtLogin")
        Me.ErrorProvider1.SetError(Me.txtLogin, resources.GetString("txtLogin.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtLogin, CType(resources.GetObject("txtLogin.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtLogin, CType(resources.GetObject("txtLogin.IconPadding"), Integer))
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.txtLogin.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'chkHabilitado
        '
        resources.ApplyResources(Me.chkHabilitado, "chkHabilitado")
        Me.ErrorProvider1.SetError(Me.chkHabilitado, resources.GetString("chkHabilitado.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.chkHabilitado, CType(resources.GetObject("chkHabilitado.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.chkHabilitado, CType(resources.GetObject("chkHabilitado.IconPadding"), Integer))
        Me.chkHabilitado.Name = "chkHabilitado"
        Me.chkHabilitado.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
        Me.chkHabilitado.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'txtPassword
        '
        resources.ApplyResources(Me.txtPassword, "txtPassword")
        Me.ErrorProvider1.SetError(Me.txtPassword, resources.GetString("txtPassword.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtPassword, CType(resources.GetObject("txtPassword.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtPassword, CType(resources.GetObject("txtPassword.IconPadding"), Integer))
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cmbGruposUsuario
        '
        resources.ApplyResources(Me.cmbGruposUsuario, "cmbGruposUsuario")
        Me.cmbGruposUsuario.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        resources.ApplyResources(cmbGruposUsuario_DesignTimeLayout, "cmbGruposUsuario_DesignTimeLayout")
        Me.cmbGruposUsuario.DesignTimeLayout = cmbGruposUsuario_DesignTimeLayout
        Me.ErrorProvider1.SetError(Me.cmbGruposUsuario, resources.GetString("cmbGruposUsuario.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.cmbGruposUsuario, CType(resources.GetObject("cmbGruposUsuario.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cmbGruposUsuario, CType(resources.GetObject("cmbGruposUsuario.IconPadding"), Integer))
        Me.cmbGruposUsuario.Name = "cmbGruposUsuario"
        Me.cmbGruposUsuario.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.cmbGruposUsuario.SelectedIndex = -1
        Me.cmbGruposUsuario.SelectedItem = Nothing
        Me.cmbGruposUsuario.Tag = "clv_grupousuario"
        Me.cmbGruposUsuario.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'UiTab1
        '
        resources.ApplyResources(Me.UiTab1, "UiTab1")
        Me.ErrorProvider1.SetError(Me.UiTab1, resources.GetString("UiTab1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.UiTab1, CType(resources.GetObject("UiTab1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.UiTab1, CType(resources.GetObject("UiTab1.IconPadding"), Integer))
        Me.UiTab1.Name = "UiTab1"
        Me.UiTab1.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
        Me.UiTab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.uitPermisos, Me.uitReportes, Me.uitUsuarios})
        Me.UiTab1.VisualStyle = Janus.Windows.UI.Tab.TabVisualStyle.Office2007
        '
        'uitPermisos
        '
        resources.ApplyResources(Me.uitPermisos, "uitPermisos")
        Me.uitPermisos.Controls.Add(Me.grdPermisosXUsuario)
        Me.ErrorProvider1.SetError(Me.uitPermisos, resources.GetString("uitPermisos.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.uitPermisos, CType(resources.GetObject("uitPermisos.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.uitPermisos, CType(resources.GetObject("uitPermisos.IconPadding"), Integer))
        Me.uitPermisos.Key = "Permisos"
        Me.uitPermisos.Name = "uitPermisos"
        Me.uitPermisos.TabStop = True
        '
        'grdPermisosXUsuario
        '
        resources.ApplyResources(Me.grdPermisosXUsuario, "grdPermisosXUsuario")
        Me.grdPermisosXUsuario.AutoEdit = True
        resources.ApplyResources(grdPermisosXUsuario_DesignTimeLayout, "grdPermisosXUsuario_DesignTimeLayout")
        Me.grdPermisosXUsuario.DesignTimeLayout = grdPermisosXUsuario_DesignTimeLayout
        Me.ErrorProvider1.SetError(Me.grdPermisosXUsuario, resources.GetString("grdPermisosXUsuario.Error"))
        Me.grdPermisosXUsuario.GroupByBoxVisible = False
        Me.grdPermisosXUsuario.GroupRowFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[True]
        Me.grdPermisosXUsuario.GroupRowVisualStyle = Janus.Windows.GridEX.GroupRowVisualStyle.[Default]
        Me.grdPermisosXUsuario.HeaderFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[True]
        Me.grdPermisosXUsuario.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.ErrorProvider1.SetIconAlignment(Me.grdPermisosXUsuario, CType(resources.GetObject("grdPermisosXUsuario.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.grdPermisosXUsuario, CType(resources.GetObject("grdPermisosXUsuario.IconPadding"), Integer))
        Me.grdPermisosXUsuario.Name = "grdPermisosXUsuario"
        Me.grdPermisosXUsuario.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.grdPermisosXUsuario.RecordNavigator = True
        Me.grdPermisosXUsuario.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdPermisosXUsuario.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
        Me.grdPermisosXUsuario.TableHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdPermisosXUsuario.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'uitReportes
        '
        resources.ApplyResources(Me.uitReportes, "uitReportes")
        Me.uitReportes.Controls.Add(Me.grdReportesXUsuario)
        Me.ErrorProvider1.SetError(Me.uitReportes, resources.GetString("uitReportes.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.uitReportes, CType(resources.GetObject("uitReportes.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.uitReportes, CType(resources.GetObject("uitReportes.IconPadding"), Integer))
        Me.uitReportes.Key = "Reportes"
        Me.uitReportes.Name = "uitReportes"
        Me.uitReportes.TabStop = True
        '
        'grdReportesXUsuario
        '
        resources.ApplyResources(Me.grdReportesXUsuario, "grdReportesXUsuario")
        Me.grdReportesXUsuario.AutoEdit = True
        resources.ApplyResources(grdReportesXUsuario_DesignTimeLayout, "grdReportesXUsuario_DesignTimeLayout")
        Me.grdReportesXUsuario.DesignTimeLayout = grdReportesXUsuario_DesignTimeLayout
        Me.ErrorProvider1.SetError(Me.grdReportesXUsuario, resources.GetString("grdReportesXUsuario.Error"))
        Me.grdReportesXUsuario.GroupByBoxVisible = False
        Me.grdReportesXUsuario.GroupRowFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[True]
        Me.grdReportesXUsuario.GroupRowVisualStyle = Janus.Windows.GridEX.GroupRowVisualStyle.[Default]
        Me.grdReportesXUsuario.HeaderFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[True]
        Me.grdReportesXUsuario.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.ErrorProvider1.SetIconAlignment(Me.grdReportesXUsuario, CType(resources.GetObject("grdReportesXUsuario.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.grdReportesXUsuario, CType(resources.GetObject("grdReportesXUsuario.IconPadding"), Integer))
        Me.grdReportesXUsuario.Name = "grdReportesXUsuario"
        Me.grdReportesXUsuario.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.grdReportesXUsuario.RecordNavigator = True
        Me.grdReportesXUsuario.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdReportesXUsuario.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
        Me.grdReportesXUsuario.TableHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdReportesXUsuario.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'uitUsuarios
        '
        resources.ApplyResources(Me.uitUsuarios, "uitUsuarios")
        Me.uitUsuarios.Controls.Add(Me.chkPriceSelector)
        Me.uitUsuarios.Controls.Add(Me.chkAutorizaFletes)
        Me.uitUsuarios.Controls.Add(Me.Label7)
        Me.uitUsuarios.Controls.Add(Me.chkAplicaNotas)
        Me.uitUsuarios.Controls.Add(Me.chkAplicaFacturas)
        Me.uitUsuarios.Controls.Add(Me.chkAplicaPedidos)
        Me.uitUsuarios.Controls.Add(Me.chkAplicaCotizaciones)
        Me.uitUsuarios.Controls.Add(Me.Label6)
        Me.uitUsuarios.Controls.Add(Me.chkAplicaDevoluciones)
        Me.uitUsuarios.Controls.Add(Me.chkGenerarPedidos)
        Me.uitUsuarios.Controls.Add(Me.chkImprimeFacturas)
        Me.uitUsuarios.Controls.Add(Me.numMontoDescuentoLinea)
        Me.uitUsuarios.Controls.Add(Me.chkModificaDescuentoLinea)
        Me.ErrorProvider1.SetError(Me.uitUsuarios, resources.GetString("uitUsuarios.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.uitUsuarios, CType(resources.GetObject("uitUsuarios.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.uitUsuarios, CType(resources.GetObject("uitUsuarios.IconPadding"), Integer))
        Me.uitUsuarios.Key = "Permisos Especiales"
        Me.uitUsuarios.Name = "uitUsuarios"
        Me.uitUsuarios.TabStop = True
        '
        'chkPriceSelector
        '
        resources.ApplyResources(Me.chkPriceSelector, "chkPriceSelector")
        Me.chkPriceSelector.BackColor = System.Drawing.Color.Transparent
        Me.ErrorProvider1.SetError(Me.chkPriceSelector, resources.GetString("chkPriceSelector.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.chkPriceSelector, CType(resources.GetObject("chkPriceSelector.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.chkPriceSelector, CType(resources.GetObject("chkPriceSelector.IconPadding"), Integer))
        Me.chkPriceSelector.Name = "chkPriceSelector"
        Me.chkPriceSelector.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
        Me.chkPriceSelector.ToolTipText = Me.chkPriceSelector.Text
        Me.chkPriceSelector.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkAutorizaFletes
        '
        resources.ApplyResources(Me.chkAutorizaFletes, "chkAutorizaFletes")
        Me.chkAutorizaFletes.BackColor = System.Drawing.Color.Transparent
        Me.ErrorProvider1.SetError(Me.chkAutorizaFletes, resources.GetString("chkAutorizaFletes.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.chkAutorizaFletes, CType(resources.GetObject("chkAutorizaFletes.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.chkAutorizaFletes, CType(resources.GetObject("chkAutorizaFletes.IconPadding"), Integer))
        Me.chkAutorizaFletes.Name = "chkAutorizaFletes"
        Me.chkAutorizaFletes.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
        Me.chkAutorizaFletes.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.ErrorProvider1.SetError(Me.Label7, resources.GetString("Label7.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label7, CType(resources.GetObject("Label7.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label7, CType(resources.GetObject("Label7.IconPadding"), Integer))
        Me.Label7.Name = "Label7"
        '
        'chkAplicaNotas
        '
        resources.ApplyResources(Me.chkAplicaNotas, "chkAplicaNotas")
        Me.chkAplicaNotas.BackColor = System.Drawing.Color.Transparent
        Me.ErrorProvider1.SetError(Me.chkAplicaNotas, resources.GetString("chkAplicaNotas.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.chkAplicaNotas, CType(resources.GetObject("chkAplicaNotas.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.chkAplicaNotas, CType(resources.GetObject("chkAplicaNotas.IconPadding"), Integer))
        Me.chkAplicaNotas.Name = "chkAplicaNotas"
        Me.chkAplicaNotas.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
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
        Me.chkAplicaFacturas.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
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
        Me.chkAplicaPedidos.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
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
        Me.chkAplicaCotizaciones.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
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
        Me.chkAplicaDevoluciones.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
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
        Me.chkGenerarPedidos.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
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
        Me.chkImprimeFacturas.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
        Me.chkImprimeFacturas.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'numMontoDescuentoLinea
        '
        resources.ApplyResources(Me.numMontoDescuentoLinea, "numMontoDescuentoLinea")
        Me.ErrorProvider1.SetError(Me.numMontoDescuentoLinea, resources.GetString("numMontoDescuentoLinea.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.numMontoDescuentoLinea, CType(resources.GetObject("numMontoDescuentoLinea.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.numMontoDescuentoLinea, CType(resources.GetObject("numMontoDescuentoLinea.IconPadding"), Integer))
        Me.numMontoDescuentoLinea.Name = "numMontoDescuentoLinea"
        Me.numMontoDescuentoLinea.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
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
        Me.chkModificaDescuentoLinea.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
        Me.chkModificaDescuentoLinea.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'commandManager
        '
        resources.ApplyResources(Me.commandManager, "commandManager")
        Me.commandManager.BottomRebar = Me.BottomRebar1
        Me.commandManager.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdLoad, Me.cmdDelete})
        Me.commandManager.ContainerControl = Me
        Me.commandManager.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.UiContextMenu1})
        CType(Me.commandManager.EditContextMenu, Janus.Windows.UI.CommandBars.UIContextMenu).ImageList = CType(resources.GetObject("commandManager.EditContextMenu.ImageList"), System.Windows.Forms.ImageList)
        CType(Me.commandManager.EditContextMenu, Janus.Windows.UI.CommandBars.UIContextMenu).Key = resources.GetString("commandManager.EditContextMenu.Key")
        CType(Me.commandManager.EditContextMenu, Janus.Windows.UI.CommandBars.UIContextMenu).LargeImageList = CType(resources.GetObject("commandManager.EditContextMenu.LargeImageList"), System.Windows.Forms.ImageList)
        Me.commandManager.Id = New System.Guid("62f0de3c-6267-4ca4-a61a-634137ace184")
        Me.commandManager.ImageList = Me.imgToolbar
        Me.commandManager.LeftRebar = Me.LeftRebar1
        Me.commandManager.RightRebar = Me.RightRebar1
        Me.commandManager.TopRebar = Me.TopRebar1
        '
        'UiContextMenu1
        '
        Me.UiContextMenu1.CommandManager = Me.commandManager
        Me.UiContextMenu1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdLoad1, Me.cmdDelete1})
        resources.ApplyResources(Me.UiContextMenu1, "UiContextMenu1")
        '
        'cmdLoad1
        '
        resources.ApplyResources(Me.cmdLoad1, "cmdLoad1")
        Me.cmdLoad1.Name = "cmdLoad1"
        '
        'cmdDelete1
        '
        resources.ApplyResources(Me.cmdDelete1, "cmdDelete1")
        Me.cmdDelete1.Name = "cmdDelete1"
        '
        'BottomRebar1
        '
        resources.ApplyResources(Me.BottomRebar1, "BottomRebar1")
        Me.BottomRebar1.CommandManager = Me.commandManager
        Me.ErrorProvider1.SetError(Me.BottomRebar1, resources.GetString("BottomRebar1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.BottomRebar1, CType(resources.GetObject("BottomRebar1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.BottomRebar1, CType(resources.GetObject("BottomRebar1.IconPadding"), Integer))
        Me.BottomRebar1.Name = "BottomRebar1"
        '
        'cmdLoad
        '
        resources.ApplyResources(Me.cmdLoad, "cmdLoad")
        Me.cmdLoad.Name = "cmdLoad"
        '
        'cmdDelete
        '
        resources.ApplyResources(Me.cmdDelete, "cmdDelete")
        Me.cmdDelete.Name = "cmdDelete"
        '
        'imgToolbar
        '
        Me.imgToolbar.ImageStream = CType(resources.GetObject("imgToolbar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgToolbar.TransparentColor = System.Drawing.Color.Transparent
        Me.imgToolbar.Images.SetKeyName(0, "0048 - Cam.ico")
        Me.imgToolbar.Images.SetKeyName(1, "Delete2.ico")
        '
        'LeftRebar1
        '
        resources.ApplyResources(Me.LeftRebar1, "LeftRebar1")
        Me.LeftRebar1.CommandManager = Me.commandManager
        Me.ErrorProvider1.SetError(Me.LeftRebar1, resources.GetString("LeftRebar1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.LeftRebar1, CType(resources.GetObject("LeftRebar1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.LeftRebar1, CType(resources.GetObject("LeftRebar1.IconPadding"), Integer))
        Me.LeftRebar1.Name = "LeftRebar1"
        '
        'RightRebar1
        '
        resources.ApplyResources(Me.RightRebar1, "RightRebar1")
        Me.RightRebar1.CommandManager = Me.commandManager
        Me.ErrorProvider1.SetError(Me.RightRebar1, resources.GetString("RightRebar1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.RightRebar1, CType(resources.GetObject("RightRebar1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.RightRebar1, CType(resources.GetObject("RightRebar1.IconPadding"), Integer))
        Me.RightRebar1.Name = "RightRebar1"
        '
        'TopRebar1
        '
        resources.ApplyResources(Me.TopRebar1, "TopRebar1")
        Me.TopRebar1.CommandManager = Me.commandManager
        Me.ErrorProvider1.SetError(Me.TopRebar1, resources.GetString("TopRebar1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.TopRebar1, CType(resources.GetObject("TopRebar1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.TopRebar1, CType(resources.GetObject("TopRebar1.IconPadding"), Integer))
        Me.TopRebar1.Name = "TopRebar1"
        '
        'OpenFotoFileDialog
        '
        resources.ApplyResources(Me.OpenFotoFileDialog, "OpenFotoFileDialog")
        '
        'cmdLoad2
        '
        resources.ApplyResources(Me.cmdLoad2, "cmdLoad2")
        Me.cmdLoad2.Name = "cmdLoad2"
        '
        'cmdDelete2
        '
        resources.ApplyResources(Me.cmdDelete2, "cmdDelete2")
        Me.cmdDelete2.Name = "cmdDelete2"
        '
        'UsuariosDataControl
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.UiTab1)
        Me.Controls.Add(Me.UiGroupBox2)
        Me.Controls.Add(Me.uigUsuario)
        Me.Controls.Add(Me.TopRebar1)
        Me.ErrorProvider1.SetError(Me, resources.GetString("$this.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me, CType(resources.GetObject("$this.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me, CType(resources.GetObject("$this.IconPadding"), Integer))
        Me.Name = "UsuariosDataControl"
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox2.ResumeLayout(False)
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uigUsuario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uigUsuario.ResumeLayout(False)
        Me.uigUsuario.PerformLayout()
        CType(Me.cmbAgente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGruposUsuario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTab1.ResumeLayout(False)
        Me.uitPermisos.ResumeLayout(False)
        CType(Me.grdPermisosXUsuario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uitReportes.ResumeLayout(False)
        CType(Me.grdReportesXUsuario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uitUsuarios.ResumeLayout(False)
        Me.uitUsuarios.PerformLayout()
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiContextMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UiGroupBox2 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents picFoto As System.Windows.Forms.PictureBox
    Friend WithEvents uigUsuario As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbAgente As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkRequiereCambiar As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkCambiaPassword As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNombre As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLogin As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkHabilitado As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtPassword As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cmbGruposUsuario As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents UiTab1 As Janus.Windows.UI.Tab.UITab
    Friend WithEvents uitPermisos As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents grdPermisosXUsuario As Janus.Windows.GridEX.GridEX
    Friend WithEvents uitReportes As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents grdReportesXUsuario As Janus.Windows.GridEX.GridEX
    Friend WithEvents uitUsuarios As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents chkAplicaNotas As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkAplicaFacturas As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkAplicaPedidos As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkAplicaCotizaciones As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkAplicaDevoluciones As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkGenerarPedidos As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkImprimeFacturas As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents numMontoDescuentoLinea As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents chkModificaDescuentoLinea As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents commandManager As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents cmdLoad As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdDelete As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiContextMenu1 As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents cmdLoad1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdDelete1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents imgToolbar As System.Windows.Forms.ImageList
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents OpenFotoFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmdLoad2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdDelete2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkAutorizaFletes As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkPriceSelector As Janus.Windows.EditControls.UICheckBox

End Class
