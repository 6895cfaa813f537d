<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CatalogsDashboardView
    Inherits Garnevik.PuntoVenta.Win.DashboardView

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CatalogsDashboardView))
        Dim ExplorerBarGroup4 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim ExplorerBarGroup5 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Dim ExplorerBarItem3 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarItem4 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem()
        Dim ExplorerBarGroup6 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup()
        Me.ExplorerBarContainerControl1 = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl()
        Me.lblGrupo = New System.Windows.Forms.Label()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ExplorerBarContainerControl2 = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl()
        CType(Me.explorerBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.explorerBar.SuspendLayout()
        CType(Me.ribbon1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ExplorerBarContainerControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'explorerBar
        '
        resources.ApplyResources(Me.explorerBar, "explorerBar")
        Me.explorerBar.Columns = 3
        Me.explorerBar.Controls.Add(Me.ExplorerBarContainerControl1)
        Me.explorerBar.Controls.Add(Me.ExplorerBarContainerControl2)
        Me.explorerBar.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(ExplorerBarGroup4, "ExplorerBarGroup4")
        ExplorerBarGroup4.Container = True
        ExplorerBarGroup4.ContainerControl = Me.ExplorerBarContainerControl1
        ExplorerBarGroup4.Expandable = False
        ExplorerBarGroup4.Key = "egbUser"
        resources.ApplyResources(ExplorerBarGroup5, "ExplorerBarGroup5")
        ExplorerBarGroup5.Expandable = False
        resources.ApplyResources(ExplorerBarItem3, "ExplorerBarItem3")
        ExplorerBarItem3.Key = "cmdCatalogos"
        resources.ApplyResources(ExplorerBarItem4, "ExplorerBarItem4")
        ExplorerBarItem4.Key = "cmdHelpDesk"
        ExplorerBarGroup5.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem3, ExplorerBarItem4})
        ExplorerBarGroup5.Key = "egbGeneralFunctions"
        resources.ApplyResources(ExplorerBarGroup6, "ExplorerBarGroup6")
        ExplorerBarGroup6.Container = True
        ExplorerBarGroup6.ContainerControl = Me.ExplorerBarContainerControl2
        ExplorerBarGroup6.Expandable = False
        ExplorerBarGroup6.Key = "egbResumen"
        Me.explorerBar.Groups.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarGroup() {ExplorerBarGroup4, ExplorerBarGroup5, ExplorerBarGroup6})
        Me.explorerBar.GroupsStateStyles.FormatStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.explorerBar.SpecialGroupsStateStyles.FormatStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.explorerBar.WatermarkImage.Alpha = 48
        Me.explorerBar.WatermarkImage.Image = CType(resources.GetObject("explorerBar.WatermarkImage.Image"), System.Drawing.Image)
        Me.explorerBar.WatermarkImage.MaskColor = System.Drawing.Color.Transparent
        '
        'ribbon1
        '
        resources.ApplyResources(Me.ribbon1, "ribbon1")
        Me.ribbon1.ControlBoxMenu.SuperTipSettings.FooterText = resources.GetString("ribbon1.ControlBoxMenu.SuperTipSettings.FooterText")
        Me.ribbon1.ControlBoxMenu.SuperTipSettings.HeaderText = resources.GetString("ribbon1.ControlBoxMenu.SuperTipSettings.HeaderText")
        Me.ribbon1.ControlBoxMenu.SuperTipSettings.ImageListProvider = Me.ribbon1.ControlBoxMenu
        Me.ribbon1.ControlBoxMenu.SuperTipSettings.Text = resources.GetString("ribbon1.ControlBoxMenu.SuperTipSettings.Text")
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
        Me.ExplorerBarContainerControl1.Controls.Add(Me.lblGrupo)
        Me.ExplorerBarContainerControl1.Controls.Add(Me.lblUsuario)
        Me.ExplorerBarContainerControl1.Controls.Add(Me.Label1)
        Me.ExplorerBarContainerControl1.Name = "ExplorerBarContainerControl1"
        '
        'lblGrupo
        '
        resources.ApplyResources(Me.lblGrupo, "lblGrupo")
        Me.lblGrupo.BackColor = System.Drawing.Color.Transparent
        Me.lblGrupo.Name = "lblGrupo"
        '
        'lblUsuario
        '
        resources.ApplyResources(Me.lblUsuario, "lblUsuario")
        Me.lblUsuario.BackColor = System.Drawing.Color.Transparent
        Me.lblUsuario.Name = "lblUsuario"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Name = "Label1"
        '
        'ExplorerBarContainerControl2
        '
        resources.ApplyResources(Me.ExplorerBarContainerControl2, "ExplorerBarContainerControl2")
        Me.ExplorerBarContainerControl2.Name = "ExplorerBarContainerControl2"
        '
        'CatalogsDashboardView
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Name = "CatalogsDashboardView"
        CType(Me.explorerBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.explorerBar.ResumeLayout(False)
        CType(Me.ribbon1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ExplorerBarContainerControl1.ResumeLayout(False)
        Me.ExplorerBarContainerControl1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ExplorerBarContainerControl1 As Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Friend WithEvents ExplorerBarContainerControl2 As Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Friend WithEvents lblGrupo As System.Windows.Forms.Label
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
