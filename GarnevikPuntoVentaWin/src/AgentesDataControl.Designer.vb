<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AgentesDataControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AgentesDataControl))
        Dim cmbEstados_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim SuperTipSettings1 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Me.grpAgente = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblSucursal = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblAgente = New System.Windows.Forms.Label()
        Me.txtCURP = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtRFC = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblEstatus = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtEmail = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtNombre = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.UiGroupBox2 = New Janus.Windows.EditControls.UIGroupBox()
        Me.cmbEstados = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.txtExtencion = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.lblPais = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDireccion = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtColonia = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtCodigoPostal = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtTelefonos = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtPoblacion = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpAgente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAgente.SuspendLayout()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox2.SuspendLayout()
        CType(Me.cmbEstados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpAgente
        '
        resources.ApplyResources(Me.grpAgente, "grpAgente")
        Me.grpAgente.Controls.Add(Me.lblSucursal)
        Me.grpAgente.Controls.Add(Me.Label13)
        Me.grpAgente.Controls.Add(Me.lblAgente)
        Me.grpAgente.Controls.Add(Me.txtCURP)
        Me.grpAgente.Controls.Add(Me.txtRFC)
        Me.grpAgente.Controls.Add(Me.Label10)
        Me.grpAgente.Controls.Add(Me.Label8)
        Me.grpAgente.Controls.Add(Me.lblEstatus)
        Me.grpAgente.Controls.Add(Me.Label24)
        Me.grpAgente.Controls.Add(Me.Label12)
        Me.grpAgente.Controls.Add(Me.txtEmail)
        Me.grpAgente.Controls.Add(Me.txtNombre)
        Me.grpAgente.Controls.Add(Me.Label1)
        Me.grpAgente.Controls.Add(Me.Label6)
        Me.grpAgente.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
        Me.grpAgente.Name = "grpAgente"
        Me.grpAgente.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Silver
        Me.grpAgente.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'lblSucursal
        '
        resources.ApplyResources(Me.lblSucursal, "lblSucursal")
        Me.lblSucursal.Name = "lblSucursal"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'lblAgente
        '
        resources.ApplyResources(Me.lblAgente, "lblAgente")
        Me.lblAgente.Name = "lblAgente"
        '
        'txtCURP
        '
        resources.ApplyResources(Me.txtCURP, "txtCURP")
        Me.txtCURP.Name = "txtCURP"
        Me.txtCURP.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtCURP.Tag = "curp"
        Me.txtCURP.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRFC
        '
        resources.ApplyResources(Me.txtRFC, "txtRFC")
        Me.txtRFC.Name = "txtRFC"
        Me.txtRFC.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtRFC.Tag = "rfc"
        Me.txtRFC.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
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
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'txtEmail
        '
        resources.ApplyResources(Me.txtEmail, "txtEmail")
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtEmail.Tag = "email"
        Me.txtEmail.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtNombre
        '
        resources.ApplyResources(Me.txtNombre, "txtNombre")
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtNombre.Tag = "nombre"
        Me.txtNombre.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'UiGroupBox2
        '
        resources.ApplyResources(Me.UiGroupBox2, "UiGroupBox2")
        Me.UiGroupBox2.Controls.Add(Me.cmbEstados)
        Me.UiGroupBox2.Controls.Add(Me.txtExtencion)
        Me.UiGroupBox2.Controls.Add(Me.lblPais)
        Me.UiGroupBox2.Controls.Add(Me.Label3)
        Me.UiGroupBox2.Controls.Add(Me.Label5)
        Me.UiGroupBox2.Controls.Add(Me.Label2)
        Me.UiGroupBox2.Controls.Add(Me.Label7)
        Me.UiGroupBox2.Controls.Add(Me.Label11)
        Me.UiGroupBox2.Controls.Add(Me.txtDireccion)
        Me.UiGroupBox2.Controls.Add(Me.txtColonia)
        Me.UiGroupBox2.Controls.Add(Me.txtCodigoPostal)
        Me.UiGroupBox2.Controls.Add(Me.txtTelefonos)
        Me.UiGroupBox2.Controls.Add(Me.txtPoblacion)
        Me.UiGroupBox2.Controls.Add(Me.Label9)
        Me.UiGroupBox2.Controls.Add(Me.Label4)
        Me.UiGroupBox2.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
        Me.UiGroupBox2.Name = "UiGroupBox2"
        Me.UiGroupBox2.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Silver
        Me.UiGroupBox2.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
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
        Me.cmbEstados.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtExtencion
        '
        resources.ApplyResources(Me.txtExtencion, "txtExtencion")
        Me.txtExtencion.Name = "txtExtencion"
        Me.txtExtencion.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        SuperTipSettings1.ImageListProvider = Nothing
        Me.JanusSuperTip1.SetSuperTip(Me.txtExtencion, SuperTipSettings1)
        Me.txtExtencion.Tag = "extencion"
        Me.txtExtencion.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'lblPais
        '
        resources.ApplyResources(Me.lblPais, "lblPais")
        Me.lblPais.Name = "lblPais"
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
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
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
        'txtDireccion
        '
        resources.ApplyResources(Me.txtDireccion, "txtDireccion")
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtDireccion.Tag = "direccion"
        Me.txtDireccion.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtColonia
        '
        resources.ApplyResources(Me.txtColonia, "txtColonia")
        Me.txtColonia.Name = "txtColonia"
        Me.txtColonia.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtColonia.Tag = "Colonia"
        Me.txtColonia.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtCodigoPostal
        '
        resources.ApplyResources(Me.txtCodigoPostal, "txtCodigoPostal")
        Me.txtCodigoPostal.Name = "txtCodigoPostal"
        Me.txtCodigoPostal.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtCodigoPostal.Tag = "CodigoPostal"
        Me.txtCodigoPostal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtTelefonos
        '
        resources.ApplyResources(Me.txtTelefonos, "txtTelefonos")
        Me.txtTelefonos.Name = "txtTelefonos"
        Me.txtTelefonos.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtTelefonos.Tag = "telefonos"
        Me.txtTelefonos.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPoblacion
        '
        resources.ApplyResources(Me.txtPoblacion, "txtPoblacion")
        Me.txtPoblacion.Name = "txtPoblacion"
        Me.txtPoblacion.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtPoblacion.Tag = "Poblacion"
        Me.txtPoblacion.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'AgentesDataControl
        '
        Me.Controls.Add(Me.UiGroupBox2)
        Me.Controls.Add(Me.grpAgente)
        Me.Name = "AgentesDataControl"
        resources.ApplyResources(Me, "$this")
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpAgente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAgente.ResumeLayout(False)
        Me.grpAgente.PerformLayout()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox2.ResumeLayout(False)
        Me.UiGroupBox2.PerformLayout()
        CType(Me.cmbEstados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpAgente As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents txtCURP As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRFC As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblEstatus As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtNombre As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents UiGroupBox2 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDireccion As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtColonia As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCodigoPostal As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTelefonos As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPoblacion As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblPais As System.Windows.Forms.Label
    Friend WithEvents txtExtencion As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents lblAgente As System.Windows.Forms.Label
    Friend WithEvents lblSucursal As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbEstados As Janus.Windows.GridEX.EditControls.MultiColumnCombo

End Class
