<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InventoryDashboardView
    Inherits Garnevik.PuntoVenta.Win.DashboardView

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Dim ExplorerBarGroup1 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarGroup2 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Me.ExplorerBarContainerControl1 = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl
        Me.grdDashboard = New Janus.Windows.GridEX.GridEX
        Me.ExplorerBarContainerControl2 = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl
        Me.ChartTransitos = New dotnetCHARTING.WinForms.Chart
        CType(Me.explorerBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.explorerBar.SuspendLayout()
        Me.ExplorerBarContainerControl1.SuspendLayout()
        CType(Me.grdDashboard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ExplorerBarContainerControl2.SuspendLayout()
        CType(Me.ChartTransitos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'explorerBar
        '
        Me.explorerBar.Columns = 2
        Me.explorerBar.Controls.Add(Me.ExplorerBarContainerControl1)
        Me.explorerBar.Controls.Add(Me.ExplorerBarContainerControl2)
        ExplorerBarGroup1.Container = True
        ExplorerBarGroup1.ContainerControl = Me.ExplorerBarContainerControl1
        ExplorerBarGroup1.Expandable = False
        ExplorerBarGroup1.Key = "egbResumen"
        ExplorerBarGroup1.Text = "Movimientos del día"
        ExplorerBarGroup2.Container = True
        ExplorerBarGroup2.ContainerControl = Me.ExplorerBarContainerControl2
        ExplorerBarGroup2.Expandable = False
        ExplorerBarGroup2.Key = "egbCharts"
        ExplorerBarGroup2.Text = "Tránsitos por mes"
        Me.explorerBar.Groups.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarGroup() {ExplorerBarGroup1, ExplorerBarGroup2})
        '
        'ExplorerBarContainerControl1
        '
        Me.ExplorerBarContainerControl1.Controls.Add(Me.grdDashboard)
        Me.ExplorerBarContainerControl1.Name = "ExplorerBarContainerControl1"
        Me.ExplorerBarContainerControl1.Size = New System.Drawing.Size(360, 240)
        '
        'grdDashboard
        '
        Me.grdDashboard.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdDashboard.ColumnAutoResize = True
        Me.grdDashboard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDashboard.Name = "grdDashboard"
        '
        'ExplorerBarContainerControl2
        '
        Me.ExplorerBarContainerControl2.Controls.Add(Me.ChartTransitos)
        Me.ExplorerBarContainerControl2.Name = "ExplorerBarContainerControl2"
        Me.ExplorerBarContainerControl2.Size = New System.Drawing.Size(360, 240)
        '
        'ChartTransitos
        '
        Me.ChartTransitos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartTransitos.Name = "ChartTransitos"
        '
        'InventoryDashboardView
        '
        Me.Name = "InventoryDashboardView"
        CType(Me.explorerBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.explorerBar.ResumeLayout(False)
        Me.ExplorerBarContainerControl1.ResumeLayout(False)
        CType(Me.grdDashboard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ExplorerBarContainerControl2.ResumeLayout(False)
        CType(Me.ChartTransitos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ExplorerBarContainerControl1 As Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Friend WithEvents grdDashboard As Janus.Windows.GridEX.GridEX
    Friend WithEvents ExplorerBarContainerControl2 As Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Friend WithEvents ChartTransitos As dotnetCHARTING.WinForms.Chart

End Class
