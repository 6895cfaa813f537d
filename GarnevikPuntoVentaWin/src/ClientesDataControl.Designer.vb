Imports Garnevik.Controls.DynamicControls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientesDataControl
    Inherits DataControl

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ClientesDataControl))
        Dim cmbEstados_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdDireccionesEntrega_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdAsociados_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox
        Me.lblDescuento = New System.Windows.Forms.Label
        Me.lblCondicion = New System.Windows.Forms.Label
        Me.lblCategoria = New System.Windows.Forms.Label
        Me.lblTarjeta = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblEstatus = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtCURP = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRFC = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtNombre = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCliente = New Janus.Windows.GridEX.EditControls.EditBox
        Me.grpDireccionFiscal = New Janus.Windows.EditControls.UIGroupBox
        Me.txtFax = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkPedirTono = New Janus.Windows.EditControls.UICheckBox
        Me.lblPais = New System.Windows.Forms.Label
        Me.cmbEstados = New Janus.Windows.GridEX.EditControls.MultiColumnCombo
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtDireccion = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtColonia = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCodigoPostal = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtDelegacion = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtTelefonos = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPoblacion = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCelular = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.grpContactos = New Janus.Windows.EditControls.UIGroupBox
        Me.lblEmailActivo = New System.Windows.Forms.Label
        Me.btnEmailCliente = New Janus.Windows.EditControls.UIButton
        Me.chkPermissionBase = New Janus.Windows.EditControls.UICheckBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtEmail = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtContacto = New Janus.Windows.GridEX.EditControls.EditBox
        Me.lblEmailStatus = New System.Windows.Forms.Label
        Me.grdDireccionesEntrega = New Janus.Windows.GridEX.GridEX
        Me.tabClientes = New Janus.Windows.UI.Tab.UITab
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage
        Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage
        Me.grdAsociados = New Janus.Windows.GridEX.GridEX
        Me.Label21 = New System.Windows.Forms.Label
        Me.cmdBiometrico = New Janus.Windows.EditControls.UIButton
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtAsociado = New Janus.Windows.GridEX.EditControls.EditBox
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        CType(Me.grpDireccionFiscal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDireccionFiscal.SuspendLayout()
        CType(Me.cmbEstados, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpContactos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpContactos.SuspendLayout()
        CType(Me.grdDireccionesEntrega, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabClientes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabClientes.SuspendLayout()
        Me.UiTabPage1.SuspendLayout()
        Me.UiTabPage2.SuspendLayout()
        CType(Me.grdAsociados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Controls.Add(Me.lblDescuento)
        Me.UiGroupBox1.Controls.Add(Me.lblCondicion)
        Me.UiGroupBox1.Controls.Add(Me.lblCategoria)
        Me.UiGroupBox1.Controls.Add(Me.lblTarjeta)
        Me.UiGroupBox1.Controls.Add(Me.Label17)
        Me.UiGroupBox1.Controls.Add(Me.Label18)
        Me.UiGroupBox1.Controls.Add(Me.Label19)
        Me.UiGroupBox1.Controls.Add(Me.lblEstatus)
        Me.UiGroupBox1.Controls.Add(Me.Label24)
        Me.UiGroupBox1.Controls.Add(Me.txtCURP)
        Me.UiGroupBox1.Controls.Add(Me.txtRFC)
        Me.UiGroupBox1.Controls.Add(Me.Label15)
        Me.UiGroupBox1.Controls.Add(Me.Label10)
        Me.UiGroupBox1.Controls.Add(Me.Label9)
        Me.UiGroupBox1.Controls.Add(Me.Label2)
        Me.UiGroupBox1.Controls.Add(Me.txtNombre)
        Me.UiGroupBox1.Controls.Add(Me.Label1)
        Me.UiGroupBox1.Controls.Add(Me.txtCliente)
        Me.UiGroupBox1.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        resources.ApplyResources(Me.UiGroupBox1, "UiGroupBox1")
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Silver
        Me.UiGroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'lblDescuento
        '
        resources.ApplyResources(Me.lblDescuento, "lblDescuento")
        Me.lblDescuento.Name = "lblDescuento"
        '
        'lblCondicion
        '
        resources.ApplyResources(Me.lblCondicion, "lblCondicion")
        Me.lblCondicion.Name = "lblCondicion"
        '
        'lblCategoria
        '
        resources.ApplyResources(Me.lblCategoria, "lblCategoria")
        Me.lblCategoria.Name = "lblCategoria"
        '
        'lblTarjeta
        '
        resources.ApplyResources(Me.lblTarjeta, "lblTarjeta")
        Me.lblTarjeta.Name = "lblTarjeta"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'lblEstatus
        '
        resources.ApplyResources(Me.lblEstatus, "lblEstatus")
        Me.lblEstatus.Name = "lblEstatus"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'txtCURP
        '
        resources.ApplyResources(Me.txtCURP, "txtCURP")
        Me.txtCURP.Name = "txtCURP"
        Me.txtCURP.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtCURP.Tag = "curp"
        Me.txtCURP.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtRFC
        '
        resources.ApplyResources(Me.txtRFC, "txtRFC")
        Me.txtRFC.Name = "txtRFC"
        Me.txtRFC.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtRFC.Tag = "rfc"
        Me.txtRFC.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtNombre
        '
        resources.ApplyResources(Me.txtNombre, "txtNombre")
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtNombre.Tag = "nombre"
        Me.txtNombre.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'txtCliente
        '
        Me.txtCliente.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.txtCliente, "txtCliente")
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtCliente.ReadOnly = True
        Me.txtCliente.TabStop = False
        Me.txtCliente.Tag = "cliente"
        Me.txtCliente.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'grpDireccionFiscal
        '
        Me.grpDireccionFiscal.Controls.Add(Me.txtFax)
        Me.grpDireccionFiscal.Controls.Add(Me.chkPedirTono)
        Me.grpDireccionFiscal.Controls.Add(Me.lblPais)
        Me.grpDireccionFiscal.Controls.Add(Me.cmbEstados)
        Me.grpDireccionFiscal.Controls.Add(Me.Label3)
        Me.grpDireccionFiscal.Controls.Add(Me.Label5)
        Me.grpDireccionFiscal.Controls.Add(Me.Label6)
        Me.grpDireccionFiscal.Controls.Add(Me.Label7)
        Me.grpDireccionFiscal.Controls.Add(Me.Label11)
        Me.grpDireccionFiscal.Controls.Add(Me.Label12)
        Me.grpDireccionFiscal.Controls.Add(Me.txtDireccion)
        Me.grpDireccionFiscal.Controls.Add(Me.Label20)
        Me.grpDireccionFiscal.Controls.Add(Me.txtColonia)
        Me.grpDireccionFiscal.Controls.Add(Me.txtCodigoPostal)
        Me.grpDireccionFiscal.Controls.Add(Me.txtDelegacion)
        Me.grpDireccionFiscal.Controls.Add(Me.txtTelefonos)
        Me.grpDireccionFiscal.Controls.Add(Me.txtPoblacion)
        Me.grpDireccionFiscal.Controls.Add(Me.Label8)
        Me.grpDireccionFiscal.Controls.Add(Me.Label4)
        Me.grpDireccionFiscal.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        resources.ApplyResources(Me.grpDireccionFiscal, "grpDireccionFiscal")
        Me.grpDireccionFiscal.Name = "grpDireccionFiscal"
        Me.grpDireccionFiscal.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Silver
        Me.grpDireccionFiscal.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'txtFax
        '
        resources.ApplyResources(Me.txtFax, "txtFax")
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtFax.Tag = "Fax"
        Me.txtFax.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'chkPedirTono
        '
        resources.ApplyResources(Me.chkPedirTono, "chkPedirTono")
        Me.chkPedirTono.BackColor = System.Drawing.Color.Transparent
        Me.chkPedirTono.CheckedValue = True
        Me.chkPedirTono.IndeterminatedValue = True
        Me.chkPedirTono.Name = "chkPedirTono"
        Me.chkPedirTono.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Silver
        Me.chkPedirTono.UncheckedValue = False
        Me.chkPedirTono.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'lblPais
        '
        resources.ApplyResources(Me.lblPais, "lblPais")
        Me.lblPais.Name = "lblPais"
        '
        'cmbEstados
        '
        resources.ApplyResources(cmbEstados_DesignTimeLayout, "cmbEstados_DesignTimeLayout")
        Me.cmbEstados.DesignTimeLayout = cmbEstados_DesignTimeLayout
        resources.ApplyResources(Me.cmbEstados, "cmbEstados")
        Me.cmbEstados.Name = "cmbEstados"
        Me.cmbEstados.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.cmbEstados.SelectedIndex = -1
        Me.cmbEstados.SelectedItem = Nothing
        Me.cmbEstados.Tag = "Estado"
        Me.cmbEstados.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'txtDireccion
        '
        resources.ApplyResources(Me.txtDireccion, "txtDireccion")
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtDireccion.Tag = "direccion"
        Me.txtDireccion.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'txtColonia
        '
        resources.ApplyResources(Me.txtColonia, "txtColonia")
        Me.txtColonia.Name = "txtColonia"
        Me.txtColonia.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtColonia.Tag = "Colonia"
        Me.txtColonia.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtCodigoPostal
        '
        resources.ApplyResources(Me.txtCodigoPostal, "txtCodigoPostal")
        Me.txtCodigoPostal.Name = "txtCodigoPostal"
        Me.txtCodigoPostal.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtCodigoPostal.Tag = "CodigoPostal"
        Me.txtCodigoPostal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtDelegacion
        '
        resources.ApplyResources(Me.txtDelegacion, "txtDelegacion")
        Me.txtDelegacion.Name = "txtDelegacion"
        Me.txtDelegacion.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtDelegacion.Tag = "Delegacion"
        Me.txtDelegacion.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtTelefonos
        '
        resources.ApplyResources(Me.txtTelefonos, "txtTelefonos")
        Me.txtTelefonos.Name = "txtTelefonos"
        Me.txtTelefonos.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtTelefonos.Tag = "telefonos"
        Me.txtTelefonos.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtPoblacion
        '
        resources.ApplyResources(Me.txtPoblacion, "txtPoblacion")
        Me.txtPoblacion.Name = "txtPoblacion"
        Me.txtPoblacion.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtPoblacion.Tag = "Poblacion"
        Me.txtPoblacion.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'txtCelular
        '
        resources.ApplyResources(Me.txtCelular, "txtCelular")
        Me.txtCelular.Name = "txtCelular"
        Me.txtCelular.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtCelular.Tag = ""
        Me.txtCelular.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'grpContactos
        '
        Me.grpContactos.Controls.Add(Me.lblEmailActivo)
        Me.grpContactos.Controls.Add(Me.btnEmailCliente)
        Me.grpContactos.Controls.Add(Me.chkPermissionBase)
        Me.grpContactos.Controls.Add(Me.Label13)
        Me.grpContactos.Controls.Add(Me.txtEmail)
        Me.grpContactos.Controls.Add(Me.Label14)
        Me.grpContactos.Controls.Add(Me.txtContacto)
        Me.grpContactos.Controls.Add(Me.lblEmailStatus)
        Me.grpContactos.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        resources.ApplyResources(Me.grpContactos, "grpContactos")
        Me.grpContactos.Name = "grpContactos"
        Me.grpContactos.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Silver
        Me.grpContactos.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'lblEmailActivo
        '
        resources.ApplyResources(Me.lblEmailActivo, "lblEmailActivo")
        Me.lblEmailActivo.Name = "lblEmailActivo"
        '
        'btnEmailCliente
        '
        resources.ApplyResources(Me.btnEmailCliente, "btnEmailCliente")
        Me.btnEmailCliente.Name = "btnEmailCliente"
        Me.btnEmailCliente.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Silver
        Me.btnEmailCliente.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'chkPermissionBase
        '
        resources.ApplyResources(Me.chkPermissionBase, "chkPermissionBase")
        Me.chkPermissionBase.Name = "chkPermissionBase"
        Me.chkPermissionBase.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Silver
        Me.chkPermissionBase.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'txtEmail
        '
        resources.ApplyResources(Me.txtEmail, "txtEmail")
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtEmail.Tag = "Email"
        Me.txtEmail.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'txtContacto
        '
        resources.ApplyResources(Me.txtContacto, "txtContacto")
        Me.txtContacto.Name = "txtContacto"
        Me.txtContacto.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtContacto.Tag = "Contacto"
        Me.txtContacto.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'lblEmailStatus
        '
        resources.ApplyResources(Me.lblEmailStatus, "lblEmailStatus")
        Me.lblEmailStatus.Name = "lblEmailStatus"
        '
        'grdDireccionesEntrega
        '
        Me.grdDireccionesEntrega.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdDireccionesEntrega.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdDireccionesEntrega.AlternatingColors = True
        Me.grdDireccionesEntrega.AutoEdit = True
        Me.grdDireccionesEntrega.CardBorders = False
        Me.grdDireccionesEntrega.CardInnerSpacing = 3
        Me.grdDireccionesEntrega.CardViewGridlines = Janus.Windows.GridEX.CardViewGridlines.FieldsOnly
        resources.ApplyResources(grdDireccionesEntrega_DesignTimeLayout, "grdDireccionesEntrega_DesignTimeLayout")
        Me.grdDireccionesEntrega.DesignTimeLayout = grdDireccionesEntrega_DesignTimeLayout
        resources.ApplyResources(Me.grdDireccionesEntrega, "grdDireccionesEntrega")
        Me.grdDireccionesEntrega.ExpandableCards = False
        Me.grdDireccionesEntrega.GroupByBoxVisible = False
        Me.grdDireccionesEntrega.HeaderFormatStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdDireccionesEntrega.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.grdDireccionesEntrega.Name = "grdDireccionesEntrega"
        Me.grdDireccionesEntrega.NewRowEnterKeyBehavior = Janus.Windows.GridEX.NewRowEnterKeyBehavior.AddNewRecord
        Me.grdDireccionesEntrega.NewRowPosition = Janus.Windows.GridEX.NewRowPosition.BottomRow
        Me.grdDireccionesEntrega.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.grdDireccionesEntrega.RecordNavigator = True
        Me.grdDireccionesEntrega.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdDireccionesEntrega.TableHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdDireccionesEntrega.View = Janus.Windows.GridEX.View.SingleCard
        Me.grdDireccionesEntrega.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'tabClientes
        '
        resources.ApplyResources(Me.tabClientes, "tabClientes")
        Me.tabClientes.Name = "tabClientes"
        Me.tabClientes.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Silver
        Me.tabClientes.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage1, Me.UiTabPage2})
        Me.tabClientes.VisualStyle = Janus.Windows.UI.Tab.TabVisualStyle.Office2007
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.grdDireccionesEntrega)
        Me.UiTabPage1.Key = "DireccionesEntrega"
        resources.ApplyResources(Me.UiTabPage1, "UiTabPage1")
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.TabStop = True
        '
        'UiTabPage2
        '
        Me.UiTabPage2.Controls.Add(Me.grdAsociados)
        Me.UiTabPage2.Controls.Add(Me.Label21)
        Me.UiTabPage2.Controls.Add(Me.cmdBiometrico)
        Me.UiTabPage2.Controls.Add(Me.Label16)
        Me.UiTabPage2.Controls.Add(Me.txtAsociado)
        Me.UiTabPage2.Key = "Asociados"
        resources.ApplyResources(Me.UiTabPage2, "UiTabPage2")
        Me.UiTabPage2.Name = "UiTabPage2"
        Me.UiTabPage2.TabStop = True
        '
        'grdAsociados
        '
        Me.grdAsociados.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdAsociados.AlternatingColors = True
        Me.grdAsociados.AutoEdit = True
        Me.grdAsociados.CardBorders = False
        Me.grdAsociados.CardInnerSpacing = 3
        Me.grdAsociados.CardViewGridlines = Janus.Windows.GridEX.CardViewGridlines.FieldsOnly
        resources.ApplyResources(grdAsociados_DesignTimeLayout, "grdAsociados_DesignTimeLayout")
        Me.grdAsociados.DesignTimeLayout = grdAsociados_DesignTimeLayout
        Me.grdAsociados.ExpandableCards = False
        Me.grdAsociados.GroupByBoxVisible = False
        Me.grdAsociados.HeaderFormatStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdAsociados.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        resources.ApplyResources(Me.grdAsociados, "grdAsociados")
        Me.grdAsociados.Name = "grdAsociados"
        Me.grdAsociados.NewRowEnterKeyBehavior = Janus.Windows.GridEX.NewRowEnterKeyBehavior.AddNewRecord
        Me.grdAsociados.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.grdAsociados.RecordNavigator = True
        Me.grdAsociados.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdAsociados.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'cmdBiometrico
        '
        resources.ApplyResources(Me.cmdBiometrico, "cmdBiometrico")
        Me.cmdBiometrico.Name = "cmdBiometrico"
        Me.cmdBiometrico.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Silver
        Me.cmdBiometrico.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Name = "Label16"
        '
        'txtAsociado
        '
        resources.ApplyResources(Me.txtAsociado, "txtAsociado")
        Me.txtAsociado.Name = "txtAsociado"
        Me.txtAsociado.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtAsociado.Tag = "nombre"
        Me.txtAsociado.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'ClientesDataControl
        '
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtCelular)
        Me.Controls.Add(Me.tabClientes)
        Me.Controls.Add(Me.grpContactos)
        Me.Controls.Add(Me.grpDireccionFiscal)
        Me.Controls.Add(Me.UiGroupBox1)
        Me.Name = "ClientesDataControl"
        resources.ApplyResources(Me, "$this")
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.UiGroupBox1.PerformLayout()
        CType(Me.grpDireccionFiscal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDireccionFiscal.ResumeLayout(False)
        Me.grpDireccionFiscal.PerformLayout()
        CType(Me.cmbEstados, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpContactos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpContactos.ResumeLayout(False)
        Me.grpContactos.PerformLayout()
        CType(Me.grdDireccionesEntrega, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabClientes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabClientes.ResumeLayout(False)
        Me.UiTabPage1.ResumeLayout(False)
        Me.UiTabPage2.ResumeLayout(False)
        Me.UiTabPage2.PerformLayout()
        CType(Me.grdAsociados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents lblCategoria As System.Windows.Forms.Label
    Friend WithEvents lblTarjeta As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblEstatus As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtCURP As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRFC As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNombre As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCliente As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents grpDireccionFiscal As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents lblPais As System.Windows.Forms.Label
    Friend WithEvents cmbEstados As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDireccion As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtColonia As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCodigoPostal As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFax As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDelegacion As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTelefonos As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPoblacion As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents grpContactos As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtContacto As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents grdDireccionesEntrega As Janus.Windows.GridEX.GridEX
    Friend WithEvents lblCondicion As System.Windows.Forms.Label
    Friend WithEvents lblDescuento As System.Windows.Forms.Label
    Friend WithEvents chkPedirTono As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkPermissionBase As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents tabClientes As Janus.Windows.UI.Tab.UITab
    Friend WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage2 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtAsociado As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cmdBiometrico As Janus.Windows.EditControls.UIButton
    Friend WithEvents grdAsociados As Janus.Windows.GridEX.GridEX
    Friend WithEvents lblEmailStatus As System.Windows.Forms.Label
    Friend WithEvents lblEmailActivo As System.Windows.Forms.Label
    Friend WithEvents btnEmailCliente As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtCelular As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label22 As System.Windows.Forms.Label

End Class
