<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DashboardView
    Inherits Garnevik.PuntoVenta.Win.ContentViewControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DashboardView))
        Me.explorerBar = New Janus.Windows.ExplorerBar.ExplorerBar()
        Me.ribbon1 = New Janus.Windows.Ribbon.Ribbon()
        Me.imlIcons = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.explorerBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ribbon1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uisLegend
        '
        resources.ApplyResources(Me.uisLegend, "uisLegend")
        Me.uisLegend.SuperTipComponent.AutoPopDelay = 2000
        Me.uisLegend.SuperTipComponent.ImageList = Nothing
        '
        'explorerBar
        '
        Me.explorerBar.BorderStyle = Janus.Windows.ExplorerBar.BorderStyle.None
        resources.ApplyResources(Me.explorerBar, "explorerBar")
        Me.explorerBar.Name = "explorerBar"
        Me.explorerBar.Office2007ColorScheme = Janus.Windows.ExplorerBar.Office2007ColorScheme.Black
        Me.explorerBar.VisualStyle = Janus.Windows.ExplorerBar.VisualStyle.Office2007
        Me.explorerBar.WatermarkImage.Alpha = 48
        Me.explorerBar.WatermarkImage.Image = CType(resources.GetObject("explorerBar.WatermarkImage.Image"), System.Drawing.Image)
        Me.explorerBar.WatermarkImage.MaskColor = System.Drawing.Color.Transparent
        '
        'ribbon1
        '
        Me.ribbon1.ControlBoxMenu.SuperTipSettings.ImageListProvider = Me.ribbon1.ControlBoxMenu
        Me.ribbon1.HandlesTitleBar = False
        resources.ApplyResources(Me.ribbon1, "ribbon1")
        Me.ribbon1.Name = "ribbon1"
        Me.ribbon1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.ribbon1.ShowCaptionBar = False
        Me.ribbon1.ShowCustomizeButton = False
        Me.ribbon1.SuperTipComponent.AutoPopDelay = 2000
        Me.ribbon1.SuperTipComponent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ribbon1.SuperTipComponent.ImageList = Nothing
        '
        'imlIcons
        '
        Me.imlIcons.ImageStream = CType(resources.GetObject("imlIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.imlIcons.Images.SetKeyName(0, "crdesigner.ico")
        Me.imlIcons.Images.SetKeyName(1, "Whistler2419_Pie-Graph.ico")
        '
        'DashboardView
        '
        Me.Controls.Add(Me.explorerBar)
        Me.Controls.Add(Me.ribbon1)
        Me.Name = "DashboardView"
        resources.ApplyResources(Me, "$this")
        Me.Controls.SetChildIndex(Me.ribbon1, 0)
        Me.Controls.SetChildIndex(Me.explorerBar, 0)
        Me.Controls.SetChildIndex(Me.uisLegend, 0)
        CType(Me.explorerBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ribbon1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents explorerBar As Janus.Windows.ExplorerBar.ExplorerBar
    Protected WithEvents ribbon1 As Janus.Windows.Ribbon.Ribbon
    Protected Friend WithEvents imlIcons As System.Windows.Forms.ImageList

End Class
