<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UsuariosFilterControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UsuariosFilterControl))
        Dim cmbGruposUsuario_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.cmbGruposUsuario = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.txtNombre = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGruposUsuario, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.cmbGruposUsuario.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.cmbGruposUsuario.SelectedIndex = -1
        Me.cmbGruposUsuario.SelectedItem = Nothing
        Me.cmbGruposUsuario.Tag = "clv_grupousuario"
        Me.cmbGruposUsuario.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtNombre
        '
        resources.ApplyResources(Me.txtNombre, "txtNombre")
        Me.ErrorProvider1.SetError(Me.txtNombre, resources.GetString("txtNombre.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtNombre, CType(resources.GetObject("txtNombre.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtNombre, CType(resources.GetObject("txtNombre.IconPadding"), Integer))
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.txtNombre.Tag = "nombre"
        Me.txtNombre.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.ErrorProvider1.SetError(Me.Label3, resources.GetString("Label3.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label3, CType(resources.GetObject("Label3.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label3, CType(resources.GetObject("Label3.IconPadding"), Integer))
        Me.Label3.Name = "Label3"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.ErrorProvider1.SetError(Me.Label1, resources.GetString("Label1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label1, CType(resources.GetObject("Label1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label1, CType(resources.GetObject("Label1.IconPadding"), Integer))
        Me.Label1.Name = "Label1"
        '
        'UsuariosFilterControl
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.cmbGruposUsuario)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.ErrorProvider1.SetError(Me, resources.GetString("$this.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me, CType(resources.GetObject("$this.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me, CType(resources.GetObject("$this.IconPadding"), Integer))
        Me.Name = "UsuariosFilterControl"
        Me.Controls.SetChildIndex(Me.buttonFrame, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.txtNombre, 0)
        Me.Controls.SetChildIndex(Me.cmbGruposUsuario, 0)
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGruposUsuario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbGruposUsuario As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents txtNombre As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
