<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientesFilterControl
    Inherits Garnevik.PuntoVenta.Win.FilterControl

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ClientesFilterControl))
        Dim cmbCategoria_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.txtTelefonos = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNombre = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtCliente = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTarjeta = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbCategoria = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.txtEmail = New Janus.Windows.GridEX.EditControls.EditBox()
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCategoria, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'buttonFrame
        '
        resources.ApplyResources(Me.buttonFrame, "buttonFrame")
        Me.ErrorProvider1.SetError(Me.buttonFrame, resources.GetString("buttonFrame.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.buttonFrame, CType(resources.GetObject("buttonFrame.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.buttonFrame, CType(resources.GetObject("buttonFrame.IconPadding"), Integer))
        '
        'ErrorProvider1
        '
        resources.ApplyResources(Me.ErrorProvider1, "ErrorProvider1")
        '
        'txtTelefonos
        '
        resources.ApplyResources(Me.txtTelefonos, "txtTelefonos")
        Me.ErrorProvider1.SetError(Me.txtTelefonos, resources.GetString("txtTelefonos.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtTelefonos, CType(resources.GetObject("txtTelefonos.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtTelefonos, CType(resources.GetObject("txtTelefonos.IconPadding"), Integer))
        Me.txtTelefonos.Name = "txtTelefonos"
        Me.txtTelefonos.Tag = "Telefonos"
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
        Me.txtNombre.Tag = "Nombre"
        '
        'txtCliente
        '
        resources.ApplyResources(Me.txtCliente, "txtCliente")
        Me.ErrorProvider1.SetError(Me.txtCliente, resources.GetString("txtCliente.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtCliente, CType(resources.GetObject("txtCliente.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtCliente, CType(resources.GetObject("txtCliente.IconPadding"), Integer))
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Tag = "Cliente"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.ErrorProvider1.SetError(Me.Label2, resources.GetString("Label2.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label2, CType(resources.GetObject("Label2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label2, CType(resources.GetObject("Label2.IconPadding"), Integer))
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.ErrorProvider1.SetError(Me.Label1, resources.GetString("Label1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label1, CType(resources.GetObject("Label1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label1, CType(resources.GetObject("Label1.IconPadding"), Integer))
        Me.Label1.Name = "Label1"
        '
        'txtTarjeta
        '
        resources.ApplyResources(Me.txtTarjeta, "txtTarjeta")
        Me.ErrorProvider1.SetError(Me.txtTarjeta, resources.GetString("txtTarjeta.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtTarjeta, CType(resources.GetObject("txtTarjeta.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtTarjeta, CType(resources.GetObject("txtTarjeta.IconPadding"), Integer))
        Me.txtTarjeta.Name = "txtTarjeta"
        Me.txtTarjeta.Tag = "Tarjeta"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.ErrorProvider1.SetError(Me.Label3, resources.GetString("Label3.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label3, CType(resources.GetObject("Label3.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label3, CType(resources.GetObject("Label3.IconPadding"), Integer))
        Me.Label3.Name = "Label3"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.ErrorProvider1.SetError(Me.Label5, resources.GetString("Label5.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label5, CType(resources.GetObject("Label5.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label5, CType(resources.GetObject("Label5.IconPadding"), Integer))
        Me.Label5.Name = "Label5"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.ErrorProvider1.SetError(Me.Label15, resources.GetString("Label15.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label15, CType(resources.GetObject("Label15.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label15, CType(resources.GetObject("Label15.IconPadding"), Integer))
        Me.Label15.Name = "Label15"
        '
        'cmbCategoria
        '
        resources.ApplyResources(Me.cmbCategoria, "cmbCategoria")
        resources.ApplyResources(cmbCategoria_DesignTimeLayout, "cmbCategoria_DesignTimeLayout")
        Me.cmbCategoria.DesignTimeLayout = cmbCategoria_DesignTimeLayout
        Me.ErrorProvider1.SetError(Me.cmbCategoria, resources.GetString("cmbCategoria.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.cmbCategoria, CType(resources.GetObject("cmbCategoria.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cmbCategoria, CType(resources.GetObject("cmbCategoria.IconPadding"), Integer))
        Me.cmbCategoria.Name = "cmbCategoria"
        Me.cmbCategoria.Office2007ColorScheme = CType(3, Janus.Windows.GridEX.Office2007ColorScheme)
        Me.cmbCategoria.SelectedIndex = -1
        Me.cmbCategoria.SelectedItem = Nothing
        Me.cmbCategoria.Tag = "Categoria"
        Me.cmbCategoria.VisualStyle = CType(4, Janus.Windows.GridEX.VisualStyle)
        '
        'txtEmail
        '
        resources.ApplyResources(Me.txtEmail, "txtEmail")
        Me.ErrorProvider1.SetError(Me.txtEmail, resources.GetString("txtEmail.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtEmail, CType(resources.GetObject("txtEmail.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtEmail, CType(resources.GetObject("txtEmail.IconPadding"), Integer))
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Tag = "Email"
        '
        'ClientesFilterControl
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cmbCategoria)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtTarjeta)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtTelefonos)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.txtCliente)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.ErrorProvider1.SetError(Me, resources.GetString("$this.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me, CType(resources.GetObject("$this.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me, CType(resources.GetObject("$this.IconPadding"), Integer))
        Me.Name = "ClientesFilterControl"
        Me.Controls.SetChildIndex(Me.buttonFrame, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.txtCliente, 0)
        Me.Controls.SetChildIndex(Me.txtNombre, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.txtTelefonos, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.txtTarjeta, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.cmbCategoria, 0)
        Me.Controls.SetChildIndex(Me.Label15, 0)
        Me.Controls.SetChildIndex(Me.txtEmail, 0)
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCategoria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTelefonos As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNombre As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCliente As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTarjeta As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbCategoria As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents txtEmail As Janus.Windows.GridEX.EditControls.EditBox
End Class
