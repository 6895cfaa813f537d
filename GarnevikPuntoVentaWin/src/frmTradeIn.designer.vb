<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTradeIn
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTradeIn))
        Dim cmbMarcas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.buttonFrame = New Janus.Windows.EditControls.UIGroupBox()
        Me.cmdCancel = New Janus.Windows.EditControls.UIButton()
        Me.cmdOK = New Janus.Windows.EditControls.UIButton()
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.uigArticulo = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblFinalPrice = New System.Windows.Forms.Label()
        Me.lblPrecio = New System.Windows.Forms.Label()
        Me.lblTradeInPrice = New System.Windows.Forms.Label()
        Me.lblRegularPrice = New System.Windows.Forms.Label()
        Me.lblDescripcion = New System.Windows.Forms.Label()
        Me.lblArticulo = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox()
        Me.numCantidad = New Janus.Windows.GridEX.EditControls.IntegerUpDown()
        Me.txtSKU = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cmbMarcas = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.buttonFrame.SuspendLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uigArticulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uigArticulo.SuspendLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        CType(Me.cmbMarcas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'buttonFrame
        '
        Me.buttonFrame.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.PanelInactive
        Me.buttonFrame.Controls.Add(Me.cmdCancel)
        Me.buttonFrame.Controls.Add(Me.cmdOK)
        resources.ApplyResources(Me.buttonFrame, "buttonFrame")
        Me.buttonFrame.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
        Me.buttonFrame.Name = "buttonFrame"
        Me.buttonFrame.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
        Me.buttonFrame.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'cmdCancel
        '
        resources.ApplyResources(Me.cmdCancel, "cmdCancel")
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
        Me.cmdCancel.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'cmdOK
        '
        resources.ApplyResources(Me.cmdOK, "cmdOK")
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
        Me.cmdOK.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'OfficeFormAdorner1
        '
        resources.ApplyResources(Me.OfficeFormAdorner1, "OfficeFormAdorner1")
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Blue
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'uigArticulo
        '
        Me.uigArticulo.Controls.Add(Me.lblFinalPrice)
        Me.uigArticulo.Controls.Add(Me.lblPrecio)
        Me.uigArticulo.Controls.Add(Me.lblTradeInPrice)
        Me.uigArticulo.Controls.Add(Me.lblRegularPrice)
        Me.uigArticulo.Controls.Add(Me.lblDescripcion)
        Me.uigArticulo.Controls.Add(Me.lblArticulo)
        Me.uigArticulo.Controls.Add(Me.Label19)
        Me.uigArticulo.Controls.Add(Me.Label15)
        Me.uigArticulo.Controls.Add(Me.Label9)
        Me.uigArticulo.Controls.Add(Me.Label2)
        Me.uigArticulo.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        resources.ApplyResources(Me.uigArticulo, "uigArticulo")
        Me.uigArticulo.Name = "uigArticulo"
        Me.uigArticulo.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
        Me.uigArticulo.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'lblFinalPrice
        '
        resources.ApplyResources(Me.lblFinalPrice, "lblFinalPrice")
        Me.lblFinalPrice.Name = "lblFinalPrice"
        '
        'lblPrecio
        '
        resources.ApplyResources(Me.lblPrecio, "lblPrecio")
        Me.lblPrecio.Name = "lblPrecio"
        '
        'lblTradeInPrice
        '
        resources.ApplyResources(Me.lblTradeInPrice, "lblTradeInPrice")
        Me.lblTradeInPrice.Name = "lblTradeInPrice"
        '
        'lblRegularPrice
        '
        resources.ApplyResources(Me.lblRegularPrice, "lblRegularPrice")
        Me.lblRegularPrice.Name = "lblRegularPrice"
        '
        'lblDescripcion
        '
        resources.ApplyResources(Me.lblDescripcion, "lblDescripcion")
        Me.lblDescripcion.Name = "lblDescripcion"
        '
        'lblArticulo
        '
        resources.ApplyResources(Me.lblArticulo, "lblArticulo")
        Me.lblArticulo.Name = "lblArticulo"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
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
        'UiGroupBox1
        '
        Me.UiGroupBox1.Controls.Add(Me.numCantidad)
        Me.UiGroupBox1.Controls.Add(Me.txtSKU)
        Me.UiGroupBox1.Controls.Add(Me.cmbMarcas)
        Me.UiGroupBox1.Controls.Add(Me.Label10)
        Me.UiGroupBox1.Controls.Add(Me.Label12)
        Me.UiGroupBox1.Controls.Add(Me.Label13)
        Me.UiGroupBox1.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        resources.ApplyResources(Me.UiGroupBox1, "UiGroupBox1")
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
        Me.UiGroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'numCantidad
        '
        resources.ApplyResources(Me.numCantidad, "numCantidad")
        Me.numCantidad.Minimum = 1
        Me.numCantidad.Name = "numCantidad"
        Me.numCantidad.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.numCantidad.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.numCantidad.Value = 1
        Me.numCantidad.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        '
        'txtSKU
        '
        resources.ApplyResources(Me.txtSKU, "txtSKU")
        Me.txtSKU.Name = "txtSKU"
        Me.txtSKU.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.txtSKU.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        '
        'cmbMarcas
        '
        resources.ApplyResources(cmbMarcas_DesignTimeLayout, "cmbMarcas_DesignTimeLayout")
        Me.cmbMarcas.DesignTimeLayout = cmbMarcas_DesignTimeLayout
        resources.ApplyResources(Me.cmbMarcas, "cmbMarcas")
        Me.cmbMarcas.Name = "cmbMarcas"
        Me.cmbMarcas.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.cmbMarcas.SelectedIndex = -1
        Me.cmbMarcas.SelectedItem = Nothing
        Me.cmbMarcas.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'frmTradeIn
        '
        Me.AcceptButton = Me.cmdOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.Controls.Add(Me.UiGroupBox1)
        Me.Controls.Add(Me.uigArticulo)
        Me.Controls.Add(Me.buttonFrame)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTradeIn"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.buttonFrame.ResumeLayout(False)
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uigArticulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uigArticulo.ResumeLayout(False)
        Me.uigArticulo.PerformLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.UiGroupBox1.PerformLayout()
        CType(Me.cmbMarcas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents buttonFrame As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents cmdCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdOK As Janus.Windows.EditControls.UIButton
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents uigArticulo As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents lblFinalPrice As System.Windows.Forms.Label
    Friend WithEvents lblPrecio As System.Windows.Forms.Label
    Friend WithEvents lblTradeInPrice As System.Windows.Forms.Label
    Friend WithEvents lblRegularPrice As System.Windows.Forms.Label
    Friend WithEvents lblDescripcion As System.Windows.Forms.Label
    Friend WithEvents lblArticulo As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbMarcas As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents txtSKU As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents numCantidad As Janus.Windows.GridEX.EditControls.IntegerUpDown
End Class
