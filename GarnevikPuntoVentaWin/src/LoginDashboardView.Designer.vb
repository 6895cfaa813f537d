<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoginDashboardView
    Inherits Garnevik.PuntoVenta.Win.DashboardView

    'Descartar invalidaciones de formulario generadas por el Diseñador de Windows Forms para limpiar la lista de componentes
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
        Dim ExplorerBarGroup1 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim ExplorerBarGroup2 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LoginDashboardView))
        Me.ExplorerBarContainerControl1 = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl()
        Me.picLogin = New System.Windows.Forms.PictureBox()
        Me.pnlLogin = New System.Windows.Forms.Panel()
        Me.picProgress = New System.Windows.Forms.PictureBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.cmdLogin = New Janus.Windows.EditControls.UIButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtLogin = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtPassword = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.ExplorerBarContainerControl2 = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        CType(Me.explorerBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.explorerBar.SuspendLayout()
        CType(Me.ribbon1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ExplorerBarContainerControl1.SuspendLayout()
        CType(Me.picLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLogin.SuspendLayout()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'explorerBar
        '
        Me.explorerBar.Columns = 3
        Me.explorerBar.Controls.Add(Me.ExplorerBarContainerControl1)
        Me.explorerBar.Controls.Add(Me.ExplorerBarContainerControl2)
        ExplorerBarGroup1.ColumnSpan = 2
        ExplorerBarGroup1.Container = True
        ExplorerBarGroup1.ContainerControl = Me.ExplorerBarContainerControl1
        resources.ApplyResources(ExplorerBarGroup1, "ExplorerBarGroup1")
        ExplorerBarGroup1.Expandable = False
        ExplorerBarGroup1.Key = "grpLogin"
        ExplorerBarGroup1.SpecialGroup = True
        ExplorerBarGroup2.Container = True
        ExplorerBarGroup2.ContainerControl = Me.ExplorerBarContainerControl2
        resources.ApplyResources(ExplorerBarGroup2, "ExplorerBarGroup2")
        ExplorerBarGroup2.Expandable = False
        ExplorerBarGroup2.Key = "grpHelp"
        Me.explorerBar.Groups.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarGroup() {ExplorerBarGroup1, ExplorerBarGroup2})
        resources.ApplyResources(Me.explorerBar, "explorerBar")
        Me.explorerBar.WatermarkImage.Alpha = 48
        Me.explorerBar.WatermarkImage.Image = CType(resources.GetObject("explorerBar.WatermarkImage.Image"), System.Drawing.Image)
        Me.explorerBar.WatermarkImage.MaskColor = System.Drawing.Color.Transparent
        '
        'ribbon1
        '
        Me.ribbon1.ControlBoxMenu.SuperTipSettings.ImageListProvider = Me.ribbon1.ControlBoxMenu
        resources.ApplyResources(Me.ribbon1, "ribbon1")
        Me.ribbon1.SuperTipComponent.AutoPopDelay = 2000
        Me.ribbon1.SuperTipComponent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ribbon1.SuperTipComponent.ImageList = Nothing
        '
        'imlIcons
        '
        Me.imlIcons.ImageStream = CType(resources.GetObject("imlIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlIcons.Images.SetKeyName(0, "crdesigner.ico")
        Me.imlIcons.Images.SetKeyName(1, "Whistler2419_Pie-Graph.ico")
        '
        'uisLegend
        '
        resources.ApplyResources(Me.uisLegend, "uisLegend")
        Me.uisLegend.SuperTipComponent.AutoPopDelay = 2000
        Me.uisLegend.SuperTipComponent.ImageList = Nothing
        '
        'ExplorerBarContainerControl1
        '
        resources.ApplyResources(Me.ExplorerBarContainerControl1, "ExplorerBarContainerControl1")
        Me.ExplorerBarContainerControl1.Controls.Add(Me.picLogin)
        Me.ExplorerBarContainerControl1.Controls.Add(Me.pnlLogin)
        Me.ExplorerBarContainerControl1.Name = "ExplorerBarContainerControl1"
        '
        'picLogin
        '
        resources.ApplyResources(Me.picLogin, "picLogin")
        Me.picLogin.Name = "picLogin"
        Me.picLogin.TabStop = False
        '
        'pnlLogin
        '
        Me.pnlLogin.BackColor = System.Drawing.Color.Transparent
        Me.pnlLogin.Controls.Add(Me.picProgress)
        Me.pnlLogin.Controls.Add(Me.lblTitle)
        Me.pnlLogin.Controls.Add(Me.lblInfo)
        Me.pnlLogin.Controls.Add(Me.cmdLogin)
        Me.pnlLogin.Controls.Add(Me.Label1)
        Me.pnlLogin.Controls.Add(Me.Label2)
        Me.pnlLogin.Controls.Add(Me.txtLogin)
        Me.pnlLogin.Controls.Add(Me.txtPassword)
        resources.ApplyResources(Me.pnlLogin, "pnlLogin")
        Me.pnlLogin.Name = "pnlLogin"
        '
        'picProgress
        '
        Me.picProgress.Image = My.Resources.Resources.ajax_loader
        resources.ApplyResources(Me.picProgress, "picProgress")
        Me.picProgress.Name = "picProgress"
        Me.picProgress.TabStop = False
        '
        'lblTitle
        '
        resources.ApplyResources(Me.lblTitle, "lblTitle")
        Me.lblTitle.Name = "lblTitle"
        '
        'lblInfo
        '
        resources.ApplyResources(Me.lblInfo, "lblInfo")
        Me.lblInfo.Name = "lblInfo"
        '
        'cmdLogin
        '
        resources.ApplyResources(Me.cmdLogin, "cmdLogin")
        Me.cmdLogin.Name = "cmdLogin"
        Me.cmdLogin.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Blue
        Me.cmdLogin.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Name = "Label2"
        '
        'txtLogin
        '
        resources.ApplyResources(Me.txtLogin, "txtLogin")
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.txtLogin.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        '
        'txtPassword
        '
        resources.ApplyResources(Me.txtPassword, "txtPassword")
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        '
        'ExplorerBarContainerControl2
        '
        resources.ApplyResources(Me.ExplorerBarContainerControl2, "ExplorerBarContainerControl2")
        Me.ExplorerBarContainerControl2.Name = "ExplorerBarContainerControl2"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'BackgroundWorker1
        '
        '
        'LoginDashboardView
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Name = "LoginDashboardView"
        CType(Me.explorerBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.explorerBar.ResumeLayout(False)
        CType(Me.ribbon1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ExplorerBarContainerControl1.ResumeLayout(False)
        CType(Me.picLogin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLogin.ResumeLayout(False)
        Me.pnlLogin.PerformLayout()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ExplorerBarContainerControl1 As Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLogin As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents pnlLogin As System.Windows.Forms.Panel
    Friend WithEvents cmdLogin As Janus.Windows.EditControls.UIButton
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents picLogin As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents ExplorerBarContainerControl2 As Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents picProgress As System.Windows.Forms.PictureBox

End Class
