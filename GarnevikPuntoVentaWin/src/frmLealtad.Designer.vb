<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLealtad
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLealtad))
        Me.buttonFrame = New Janus.Windows.EditControls.UIGroupBox()
        Me.cmdCancel = New Janus.Windows.EditControls.UIButton()
        Me.cmdOK = New Janus.Windows.EditControls.UIButton()
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.uigCliente = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblEstatus = New System.Windows.Forms.Label()
        Me.lblDescuento = New System.Windows.Forms.Label()
        Me.lblCURP = New System.Windows.Forms.Label()
        Me.lblCategoria = New System.Windows.Forms.Label()
        Me.lblCondicion = New System.Windows.Forms.Label()
        Me.lblRFC = New System.Windows.Forms.Label()
        Me.lblNombre = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdSearchCliente = New Janus.Windows.EditControls.UIButton()
        Me.txtCliente = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.uigTarjeta = New Janus.Windows.EditControls.UIGroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTarjeta = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.buttonFrame.SuspendLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uigCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uigCliente.SuspendLayout()
        CType(Me.uigTarjeta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uigTarjeta.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.cmdCancel.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmdOK
        '
        resources.ApplyResources(Me.cmdOK, "cmdOK")
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmdOK.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'uigCliente
        '
        Me.uigCliente.Controls.Add(Me.lblEmail)
        Me.uigCliente.Controls.Add(Me.Label5)
        Me.uigCliente.Controls.Add(Me.lblEstatus)
        Me.uigCliente.Controls.Add(Me.lblDescuento)
        Me.uigCliente.Controls.Add(Me.lblCURP)
        Me.uigCliente.Controls.Add(Me.lblCategoria)
        Me.uigCliente.Controls.Add(Me.lblCondicion)
        Me.uigCliente.Controls.Add(Me.lblRFC)
        Me.uigCliente.Controls.Add(Me.lblNombre)
        Me.uigCliente.Controls.Add(Me.Label18)
        Me.uigCliente.Controls.Add(Me.Label19)
        Me.uigCliente.Controls.Add(Me.Label24)
        Me.uigCliente.Controls.Add(Me.Label15)
        Me.uigCliente.Controls.Add(Me.Label10)
        Me.uigCliente.Controls.Add(Me.Label9)
        Me.uigCliente.Controls.Add(Me.Label2)
        Me.uigCliente.Controls.Add(Me.cmdSearchCliente)
        Me.uigCliente.Controls.Add(Me.txtCliente)
        Me.uigCliente.Controls.Add(Me.Label1)
        Me.uigCliente.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        resources.ApplyResources(Me.uigCliente, "uigCliente")
        Me.uigCliente.Name = "uigCliente"
        Me.uigCliente.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.uigCliente.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'lblEmail
        '
        resources.ApplyResources(Me.lblEmail, "lblEmail")
        Me.lblEmail.Name = "lblEmail"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'lblEstatus
        '
        resources.ApplyResources(Me.lblEstatus, "lblEstatus")
        Me.lblEstatus.Name = "lblEstatus"
        '
        'lblDescuento
        '
        resources.ApplyResources(Me.lblDescuento, "lblDescuento")
        Me.lblDescuento.Name = "lblDescuento"
        '
        'lblCURP
        '
        resources.ApplyResources(Me.lblCURP, "lblCURP")
        Me.lblCURP.Name = "lblCURP"
        '
        'lblCategoria
        '
        resources.ApplyResources(Me.lblCategoria, "lblCategoria")
        Me.lblCategoria.Name = "lblCategoria"
        '
        'lblCondicion
        '
        resources.ApplyResources(Me.lblCondicion, "lblCondicion")
        Me.lblCondicion.Name = "lblCondicion"
        '
        'lblRFC
        '
        resources.ApplyResources(Me.lblRFC, "lblRFC")
        Me.lblRFC.Name = "lblRFC"
        '
        'lblNombre
        '
        resources.ApplyResources(Me.lblNombre, "lblNombre")
        Me.lblNombre.Name = "lblNombre"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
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
        'cmdSearchCliente
        '
        Me.cmdSearchCliente.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.Ellipsis
        resources.ApplyResources(Me.cmdSearchCliente, "cmdSearchCliente")
        Me.cmdSearchCliente.Name = "cmdSearchCliente"
        Me.cmdSearchCliente.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmdSearchCliente.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'txtCliente
        '
        Me.txtCliente.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.txtCliente, "txtCliente")
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.txtCliente.ReadOnly = True
        Me.txtCliente.TabStop = False
        Me.txtCliente.Tag = "cliente"
        Me.txtCliente.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'uigTarjeta
        '
        Me.uigTarjeta.Controls.Add(Me.Label4)
        Me.uigTarjeta.Controls.Add(Me.txtTarjeta)
        Me.uigTarjeta.Controls.Add(Me.PictureBox1)
        Me.uigTarjeta.Controls.Add(Me.Label3)
        Me.uigTarjeta.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        resources.ApplyResources(Me.uigTarjeta, "uigTarjeta")
        Me.uigTarjeta.Name = "uigTarjeta"
        Me.uigTarjeta.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.uigTarjeta.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'txtTarjeta
        '
        resources.ApplyResources(Me.txtTarjeta, "txtTarjeta")
        Me.txtTarjeta.Name = "txtTarjeta"
        Me.txtTarjeta.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.txtTarjeta.Tag = "cliente"
        Me.txtTarjeta.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'frmLealtad
        '
        Me.AcceptButton = Me.cmdOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.Controls.Add(Me.uigTarjeta)
        Me.Controls.Add(Me.uigCliente)
        Me.Controls.Add(Me.buttonFrame)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLealtad"
        Me.ShowInTaskbar = False
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.buttonFrame.ResumeLayout(False)
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uigCliente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uigCliente.ResumeLayout(False)
        Me.uigCliente.PerformLayout()
        CType(Me.uigTarjeta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uigTarjeta.ResumeLayout(False)
        Me.uigTarjeta.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents buttonFrame As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents cmdCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdOK As Janus.Windows.EditControls.UIButton
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents uigTarjeta As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents uigCliente As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtTarjeta As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cmdSearchCliente As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label1 As Label
    Friend WithEvents txtCliente As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents lblEstatus As Label
    Friend WithEvents lblDescuento As Label
    Friend WithEvents lblCURP As Label
    Friend WithEvents lblCategoria As Label
    Friend WithEvents lblCondicion As Label
    Friend WithEvents lblRFC As Label
    Friend WithEvents lblNombre As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblEmail As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
End Class
