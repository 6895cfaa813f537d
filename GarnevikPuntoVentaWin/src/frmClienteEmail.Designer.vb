<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClienteEmail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClienteEmail))
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNewEmail = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.buttonFrame = New Janus.Windows.EditControls.UIGroupBox()
        Me.cmdCancel = New Janus.Windows.EditControls.UIButton()
        Me.cmdOK = New Janus.Windows.EditControls.UIButton()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.buttonFrame.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.[Default]
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'txtNewEmail
        '
        resources.ApplyResources(Me.txtNewEmail, "txtNewEmail")
        Me.txtNewEmail.Name = "txtNewEmail"
        Me.txtNewEmail.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.txtNewEmail.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'buttonFrame
        '
        Me.buttonFrame.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.Panel
        Me.buttonFrame.Controls.Add(Me.cmdCancel)
        Me.buttonFrame.Controls.Add(Me.cmdOK)
        resources.ApplyResources(Me.buttonFrame, "buttonFrame")
        Me.buttonFrame.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
        Me.buttonFrame.Name = "buttonFrame"
        Me.buttonFrame.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.buttonFrame.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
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
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmdOK.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmClienteEmail
        '
        Me.AcceptButton = Me.cmdOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.Controls.Add(Me.buttonFrame)
        Me.Controls.Add(Me.txtNewEmail)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClienteEmail"
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.buttonFrame.ResumeLayout(False)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents txtNewEmail As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdOK As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents buttonFrame As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
End Class
