<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAuthorize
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAuthorize))
        Me.buttonFrame = New Janus.Windows.EditControls.UIGroupBox
        Me.cmdCancel = New Janus.Windows.EditControls.UIButton
        Me.cmdOK = New Janus.Windows.EditControls.UIButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPassword = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLogin = New Janus.Windows.GridEX.EditControls.EditBox
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtMotivo = New Janus.Windows.GridEX.EditControls.EditBox
        Me.lblAutorizacion = New System.Windows.Forms.Label
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.buttonFrame.SuspendLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'buttonFrame
        '
        Me.buttonFrame.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.Flat
        Me.buttonFrame.Controls.Add(Me.cmdCancel)
        Me.buttonFrame.Controls.Add(Me.cmdOK)
        resources.ApplyResources(Me.buttonFrame, "buttonFrame")
        Me.buttonFrame.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
        Me.buttonFrame.Name = "buttonFrame"
        Me.buttonFrame.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Custom
        Me.buttonFrame.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'cmdCancel
        '
        resources.ApplyResources(Me.cmdCancel, "cmdCancel")
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Custom
        Me.cmdCancel.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmdOK
        '
        resources.ApplyResources(Me.cmdOK, "cmdOK")
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Custom
        Me.cmdOK.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Name = "Label1"
        '
        'txtPassword
        '
        resources.ApplyResources(Me.txtPassword, "txtPassword")
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Custom
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtLogin
        '
        resources.ApplyResources(Me.txtLogin, "txtLogin")
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Custom
        Me.txtLogin.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Custom
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Name = "Label3"
        '
        'txtMotivo
        '
        resources.ApplyResources(Me.txtMotivo, "txtMotivo")
        Me.txtMotivo.MaxLength = 49
        Me.txtMotivo.Multiline = True
        Me.txtMotivo.Name = "txtMotivo"
        Me.txtMotivo.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Custom
        Me.txtMotivo.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'lblAutorizacion
        '
        resources.ApplyResources(Me.lblAutorizacion, "lblAutorizacion")
        Me.lblAutorizacion.BackColor = System.Drawing.Color.Transparent
        Me.lblAutorizacion.Name = "lblAutorizacion"
        '
        'frmAuthorize
        '
        Me.AcceptButton = Me.cmdOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ControlBox = False
        Me.Controls.Add(Me.lblAutorizacion)
        Me.Controls.Add(Me.txtMotivo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtLogin)
        Me.Controls.Add(Me.buttonFrame)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmAuthorize"
        Me.ShowInTaskbar = False
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.buttonFrame.ResumeLayout(False)
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents buttonFrame As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents cmdCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdOK As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLogin As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents txtMotivo As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblAutorizacion As System.Windows.Forms.Label
End Class
