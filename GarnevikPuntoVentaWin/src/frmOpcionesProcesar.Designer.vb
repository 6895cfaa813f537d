<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOpcionesProcesar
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOpcionesProcesar))
        Me.buttonFrame = New Janus.Windows.EditControls.UIGroupBox
        Me.cmdCancel = New Janus.Windows.EditControls.UIButton
        Me.cmdOK = New Janus.Windows.EditControls.UIButton
        Me.uigGenerar = New Janus.Windows.EditControls.UIGroupBox
        Me.optFacturaElectronica = New Janus.Windows.EditControls.UIRadioButton
        Me.optPedido = New Janus.Windows.EditControls.UIRadioButton
        Me.optFactura = New Janus.Windows.EditControls.UIRadioButton
        Me.optNota = New Janus.Windows.EditControls.UIRadioButton
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.buttonFrame.SuspendLayout()
        CType(Me.uigGenerar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uigGenerar.SuspendLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'buttonFrame
        '
        Me.buttonFrame.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.PanelInner
        Me.buttonFrame.Controls.Add(Me.cmdCancel)
        Me.buttonFrame.Controls.Add(Me.cmdOK)
        resources.ApplyResources(Me.buttonFrame, "buttonFrame")
        Me.buttonFrame.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
        Me.buttonFrame.Name = "buttonFrame"
        Me.buttonFrame.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.buttonFrame.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.OfficeXP
        '
        'cmdCancel
        '
        resources.ApplyResources(Me.cmdCancel, "cmdCancel")
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmdCancel.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cmdOK
        '
        resources.ApplyResources(Me.cmdOK, "cmdOK")
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmdOK.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'uigGenerar
        '
        Me.uigGenerar.Controls.Add(Me.optFacturaElectronica)
        Me.uigGenerar.Controls.Add(Me.optPedido)
        Me.uigGenerar.Controls.Add(Me.optFactura)
        Me.uigGenerar.Controls.Add(Me.optNota)
        Me.uigGenerar.FrameStyle = Janus.Windows.EditControls.FrameStyle.Bottom
        resources.ApplyResources(Me.uigGenerar, "uigGenerar")
        Me.uigGenerar.Name = "uigGenerar"
        Me.uigGenerar.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.uigGenerar.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.OfficeXP
        '
        'optFacturaElectronica
        '
        resources.ApplyResources(Me.optFacturaElectronica, "optFacturaElectronica")
        Me.optFacturaElectronica.Name = "optFacturaElectronica"
        Me.optFacturaElectronica.TabStop = True
        '
        'optPedido
        '
        resources.ApplyResources(Me.optPedido, "optPedido")
        Me.optPedido.Name = "optPedido"
        Me.optPedido.TabStop = True
        '
        'optFactura
        '
        resources.ApplyResources(Me.optFactura, "optFactura")
        Me.optFactura.Name = "optFactura"
        Me.optFactura.TabStop = True
        '
        'optNota
        '
        resources.ApplyResources(Me.optNota, "optNota")
        Me.optNota.Name = "optNota"
        Me.optNota.TabStop = True
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'frmOpcionesProcesar
        '
        Me.AcceptButton = Me.cmdOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ControlBox = False
        Me.Controls.Add(Me.uigGenerar)
        Me.Controls.Add(Me.buttonFrame)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOpcionesProcesar"
        Me.ShowIcon = False
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.buttonFrame.ResumeLayout(False)
        CType(Me.uigGenerar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uigGenerar.ResumeLayout(False)
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents buttonFrame As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents cmdCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdOK As Janus.Windows.EditControls.UIButton
    Friend WithEvents uigGenerar As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents optFactura As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optNota As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optPedido As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optFacturaElectronica As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner

End Class
