<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class ArticulosFilterControl
    Inherits Garnevik.PuntoVenta.Win.FilterControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArticulosFilterControl))
        Dim cmbLineas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbFamilia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbCategoria_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtArticulo = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtDescripcion = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbLineas = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.cmbFamilia = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.cmbCategoria = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLineas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFamilia, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.ErrorProvider1.SetError(Me.Label3, resources.GetString("Label3.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label3, CType(resources.GetObject("Label3.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label3, CType(resources.GetObject("Label3.IconPadding"), Integer))
        Me.Label3.Name = "Label3"
        '
        'txtArticulo
        '
        resources.ApplyResources(Me.txtArticulo, "txtArticulo")
        Me.ErrorProvider1.SetError(Me.txtArticulo, resources.GetString("txtArticulo.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtArticulo, CType(resources.GetObject("txtArticulo.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtArticulo, CType(resources.GetObject("txtArticulo.IconPadding"), Integer))
        Me.txtArticulo.Name = "txtArticulo"
        Me.txtArticulo.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Custom
        Me.txtArticulo.Tag = "Articulo|Codigo|CodigoBarras"
        Me.txtArticulo.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtDescripcion
        '
        resources.ApplyResources(Me.txtDescripcion, "txtDescripcion")
        Me.ErrorProvider1.SetError(Me.txtDescripcion, resources.GetString("txtDescripcion.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtDescripcion, CType(resources.GetObject("txtDescripcion.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtDescripcion, CType(resources.GetObject("txtDescripcion.IconPadding"), Integer))
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Custom
        Me.txtDescripcion.Tag = "Descripcion"
        Me.txtDescripcion.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.ErrorProvider1.SetError(Me.Label6, resources.GetString("Label6.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label6, CType(resources.GetObject("Label6.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label6, CType(resources.GetObject("Label6.IconPadding"), Integer))
        Me.Label6.Name = "Label6"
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
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.ErrorProvider1.SetError(Me.Label15, resources.GetString("Label15.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label15, CType(resources.GetObject("Label15.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label15, CType(resources.GetObject("Label15.IconPadding"), Integer))
        Me.Label15.Name = "Label15"
        '
        'cmbLineas
        '
        resources.ApplyResources(Me.cmbLineas, "cmbLineas")
        resources.ApplyResources(cmbLineas_DesignTimeLayout, "cmbLineas_DesignTimeLayout")
        Me.cmbLineas.DesignTimeLayout = cmbLineas_DesignTimeLayout
        Me.ErrorProvider1.SetError(Me.cmbLineas, resources.GetString("cmbLineas.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.cmbLineas, CType(resources.GetObject("cmbLineas.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cmbLineas, CType(resources.GetObject("cmbLineas.IconPadding"), Integer))
        Me.cmbLineas.Name = "cmbLineas"
        Me.cmbLineas.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Custom
        Me.cmbLineas.SelectedIndex = -1
        Me.cmbLineas.SelectedItem = Nothing
        Me.cmbLineas.Tag = "Linea"
        Me.cmbLineas.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cmbFamilia
        '
        resources.ApplyResources(Me.cmbFamilia, "cmbFamilia")
        resources.ApplyResources(cmbFamilia_DesignTimeLayout, "cmbFamilia_DesignTimeLayout")
        Me.cmbFamilia.DesignTimeLayout = cmbFamilia_DesignTimeLayout
        Me.ErrorProvider1.SetError(Me.cmbFamilia, resources.GetString("cmbFamilia.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.cmbFamilia, CType(resources.GetObject("cmbFamilia.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cmbFamilia, CType(resources.GetObject("cmbFamilia.IconPadding"), Integer))
        Me.cmbFamilia.Name = "cmbFamilia"
        Me.cmbFamilia.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Custom
        Me.cmbFamilia.SelectedIndex = -1
        Me.cmbFamilia.SelectedItem = Nothing
        Me.cmbFamilia.Tag = "Familia"
        Me.cmbFamilia.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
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
        Me.cmbCategoria.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Custom
        Me.cmbCategoria.SelectedIndex = -1
        Me.cmbCategoria.SelectedItem = Nothing
        Me.cmbCategoria.Tag = "Categoria"
        Me.cmbCategoria.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'ArticulosFilterControl
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbFamilia)
        Me.Controls.Add(Me.cmbLineas)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cmbCategoria)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtArticulo)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.Label6)
        Me.ErrorProvider1.SetError(Me, resources.GetString("$this.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me, CType(resources.GetObject("$this.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me, CType(resources.GetObject("$this.IconPadding"), Integer))
        Me.Name = "ArticulosFilterControl"
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.txtDescripcion, 0)
        Me.Controls.SetChildIndex(Me.txtArticulo, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.cmbCategoria, 0)
        Me.Controls.SetChildIndex(Me.Label15, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.cmbLineas, 0)
        Me.Controls.SetChildIndex(Me.cmbFamilia, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.buttonFrame, 0)
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLineas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFamilia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCategoria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As Label
    Friend WithEvents txtArticulo As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDescripcion As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents cmbLineas As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents cmbFamilia As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents cmbCategoria As Janus.Windows.GridEX.EditControls.MultiColumnCombo
End Class
