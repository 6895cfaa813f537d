<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFacturaEmail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFacturaEmail))
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.buttonFrame = New Janus.Windows.EditControls.UIGroupBox()
        Me.cmdCancel = New Janus.Windows.EditControls.UIButton()
        Me.cmdOK = New Janus.Windows.EditControls.UIButton()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtParaEmail = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtCCEmail = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtMensaje = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.buttonFrame.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.[Default]
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'buttonFrame
        '
        Me.buttonFrame.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.Panel
        Me.buttonFrame.Controls.Add(Me.cmdCancel)
        Me.buttonFrame.Controls.Add(Me.cmdOK)
        resources.ApplyResources(Me.buttonFrame, "buttonFrame")
        Me.buttonFrame.FrameStyle = Janus.Windows.EditControls.FrameStyle.Flat
        Me.buttonFrame.Name = "buttonFrame"
        Me.buttonFrame.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.[Default]
        Me.buttonFrame.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2010
        '
        'cmdCancel
        '
        resources.ApplyResources(Me.cmdCancel, "cmdCancel")
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.[Default]
        Me.cmdCancel.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'cmdOK
        '
        resources.ApplyResources(Me.cmdOK, "cmdOK")
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.[Default]
        Me.cmdOK.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Controls.Add(Me.txtMensaje)
        Me.UiGroupBox1.Controls.Add(Me.txtCCEmail)
        Me.UiGroupBox1.Controls.Add(Me.Label4)
        Me.UiGroupBox1.Controls.Add(Me.txtParaEmail)
        Me.UiGroupBox1.Controls.Add(Me.Label3)
        Me.UiGroupBox1.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
        resources.ApplyResources(Me.UiGroupBox1, "UiGroupBox1")
        Me.UiGroupBox1.Name = "UiGroupBox1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'txtParaEmail
        '
        resources.ApplyResources(Me.txtParaEmail, "txtParaEmail")
        Me.txtParaEmail.Name = "txtParaEmail"
        Me.txtParaEmail.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.[Default]
        Me.txtParaEmail.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        '
        'txtCCEmail
        '
        resources.ApplyResources(Me.txtCCEmail, "txtCCEmail")
        Me.txtCCEmail.Name = "txtCCEmail"
        Me.txtCCEmail.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.[Default]
        Me.txtCCEmail.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        '
        'txtMensaje
        '
        resources.ApplyResources(Me.txtMensaje, "txtMensaje")
        Me.txtMensaje.Multiline = True
        Me.txtMensaje.Name = "txtMensaje"
        Me.txtMensaje.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.[Default]
        Me.txtMensaje.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'frmFacturaEmail
        '
        Me.AcceptButton = Me.cmdOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.Controls.Add(Me.buttonFrame)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.UiGroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFacturaEmail"
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.buttonFrame.ResumeLayout(False)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.UiGroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents buttonFrame As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents cmdCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdOK As Janus.Windows.EditControls.UIButton
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label4 As Label
    Friend WithEvents txtMensaje As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCCEmail As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtParaEmail As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
End Class
