<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InventarioCiclicoDataControl
    Inherits Garnevik.PuntoVenta.Win.DataControl

    'Control overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InventarioCiclicoDataControl))
        Dim cmbAlmacen_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim grdArticulos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.cmbAlmacen = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.grdArticulos = New Janus.Windows.GridEX.GridEX()
        Me.txtObservaciones = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblPartidasError = New System.Windows.Forms.Label()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAlmacen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdArticulos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ErrorProvider1
        '
        resources.ApplyResources(Me.ErrorProvider1, "ErrorProvider1")
        '
        'cmbAlmacen
        '
        resources.ApplyResources(Me.cmbAlmacen, "cmbAlmacen")
        Me.cmbAlmacen.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        resources.ApplyResources(cmbAlmacen_DesignTimeLayout, "cmbAlmacen_DesignTimeLayout")
        Me.cmbAlmacen.DesignTimeLayout = cmbAlmacen_DesignTimeLayout
        Me.ErrorProvider1.SetError(Me.cmbAlmacen, resources.GetString("cmbAlmacen.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.cmbAlmacen, CType(resources.GetObject("cmbAlmacen.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cmbAlmacen, CType(resources.GetObject("cmbAlmacen.IconPadding"), Integer))
        Me.cmbAlmacen.Name = "cmbAlmacen"
        Me.cmbAlmacen.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.cmbAlmacen.SelectedIndex = -1
        Me.cmbAlmacen.SelectedItem = Nothing
        Me.cmbAlmacen.Tag = "Almacen"
        Me.cmbAlmacen.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.ErrorProvider1.SetError(Me.Label5, resources.GetString("Label5.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label5, CType(resources.GetObject("Label5.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label5, CType(resources.GetObject("Label5.IconPadding"), Integer))
        Me.Label5.Name = "Label5"
        '
        'grdArticulos
        '
        resources.ApplyResources(Me.grdArticulos, "grdArticulos")
        resources.ApplyResources(grdArticulos_DesignTimeLayout, "grdArticulos_DesignTimeLayout")
        Me.grdArticulos.DesignTimeLayout = grdArticulos_DesignTimeLayout
        Me.ErrorProvider1.SetError(Me.grdArticulos, resources.GetString("grdArticulos.Error"))
        Me.grdArticulos.GroupRowVisualStyle = Janus.Windows.GridEX.GroupRowVisualStyle.Office2007
        Me.grdArticulos.HeaderFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdArticulos.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.grdArticulos.HideColumnsWhenGrouped = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.ErrorProvider1.SetIconAlignment(Me.grdArticulos, CType(resources.GetObject("grdArticulos.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.grdArticulos, CType(resources.GetObject("grdArticulos.IconPadding"), Integer))
        Me.grdArticulos.Name = "grdArticulos"
        Me.grdArticulos.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.grdArticulos.RecordNavigator = True
        Me.grdArticulos.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdArticulos.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtObservaciones
        '
        resources.ApplyResources(Me.txtObservaciones, "txtObservaciones")
        Me.ErrorProvider1.SetError(Me.txtObservaciones, resources.GetString("txtObservaciones.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtObservaciones, CType(resources.GetObject("txtObservaciones.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtObservaciones, CType(resources.GetObject("txtObservaciones.IconPadding"), Integer))
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtObservaciones.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.ErrorProvider1.SetError(Me.Label1, resources.GetString("Label1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label1, CType(resources.GetObject("Label1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label1, CType(resources.GetObject("Label1.IconPadding"), Integer))
        Me.Label1.Name = "Label1"
        '
        'lblPartidasError
        '
        resources.ApplyResources(Me.lblPartidasError, "lblPartidasError")
        Me.ErrorProvider1.SetError(Me.lblPartidasError, resources.GetString("lblPartidasError.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.lblPartidasError, CType(resources.GetObject("lblPartidasError.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblPartidasError, CType(resources.GetObject("lblPartidasError.IconPadding"), Integer))
        Me.lblPartidasError.Name = "lblPartidasError"
        '
        'InventarioCiclicoDataControl
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.lblPartidasError)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtObservaciones)
        Me.Controls.Add(Me.grdArticulos)
        Me.Controls.Add(Me.cmbAlmacen)
        Me.Controls.Add(Me.Label5)
        Me.ErrorProvider1.SetError(Me, resources.GetString("$this.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me, CType(resources.GetObject("$this.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me, CType(resources.GetObject("$this.IconPadding"), Integer))
        Me.Name = "InventarioCiclicoDataControl"
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAlmacen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdArticulos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbAlmacen As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents Label5 As Label
    Friend WithEvents grdArticulos As Janus.Windows.GridEX.GridEX
    Friend WithEvents txtObservaciones As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label1 As Label
    Friend WithEvents lblPartidasError As Label
End Class
