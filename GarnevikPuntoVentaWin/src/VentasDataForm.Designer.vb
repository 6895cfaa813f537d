<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VentasDataForm
    Inherits DataForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VentasDataForm))
        Me.VentasDataControl1 = New Garnevik.PuntoVenta.Win.VentasDataControl()
        Me.cmdClientes = New Janus.Windows.UI.CommandBars.UICommand("cmdClientes")
        Me.cmdAlmacenes = New Janus.Windows.UI.CommandBars.UICommand("cmdAlmacenes")
        Me.cmdArticulos = New Janus.Windows.UI.CommandBars.UICommand("cmdArticulos")
        Me.cmdAutorizar = New Janus.Windows.UI.CommandBars.UICommand("cmdAutorizar")
        Me.tbVentas = New Janus.Windows.UI.CommandBars.UICommandBar()
        Me.cmdClientes1 = New Janus.Windows.UI.CommandBars.UICommand("cmdClientes")
        Me.cmdAlmacenes1 = New Janus.Windows.UI.CommandBars.UICommand("cmdAlmacenes")
        Me.cmdArticulos1 = New Janus.Windows.UI.CommandBars.UICommand("cmdArticulos")
        Me.Separator5 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdAutorizar1 = New Janus.Windows.UI.CommandBars.UICommand("cmdAutorizar")
        Me.Separator6 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdEmail1 = New Janus.Windows.UI.CommandBars.UICommand("cmdEmail")
        Me.Separator7 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdAfiliacion1 = New Janus.Windows.UI.CommandBars.UICommand("cmdAfiliacion")
        Me.cmdAplicaPuntos1 = New Janus.Windows.UI.CommandBars.UICommand("cmdAplicaPuntos")
        Me.cmdEmail = New Janus.Windows.UI.CommandBars.UICommand("cmdEmail")
        Me.cmdAfiliacion = New Janus.Windows.UI.CommandBars.UICommand("cmdAfiliacion")
        Me.VisualStyleManager1 = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.cmdAplicaPuntos = New Janus.Windows.UI.CommandBars.UICommand("cmdAplicaPuntos")
        CType(Me.uiBackground, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBackground.SuspendLayout()
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbStandard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbVentas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiBackground
        '
        Me.uiBackground.Controls.Add(Me.VentasDataControl1)
        resources.ApplyResources(Me.uiBackground, "uiBackground")
        '
        'commandManager
        '
        Me.commandManager.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.tbVentas})
        Me.commandManager.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdClientes, Me.cmdAlmacenes, Me.cmdArticulos, Me.cmdAutorizar, Me.cmdEmail, Me.cmdAfiliacion, Me.cmdAplicaPuntos})
        CType(Me.commandManager.EditContextMenu, Janus.Windows.UI.CommandBars.UIContextMenu).Key = resources.GetString("commandManager.EditContextMenu.Key")
        '
        'tbStandard
        '
        resources.ApplyResources(Me.tbStandard, "tbStandard")
        '
        'VentasDataControl1
        '
        Me.VentasDataControl1.AllowEdit = True
        Me.VentasDataControl1.DataMember = Nothing
        Me.VentasDataControl1.DataSet = Nothing
        resources.ApplyResources(Me.VentasDataControl1, "VentasDataControl1")
        Me.VentasDataControl1.EditMode = Garnevik.PuntoVenta.Win.DataFormEditMode.Edit
        Me.VentasDataControl1.IsProcessing = False
        Me.VentasDataControl1.Name = "VentasDataControl1"
        Me.VentasDataControl1.PrimaryKey = "0"
        Me.VentasDataControl1.TipoMovimiento = Garnevik.PuntoVenta.Library.Common.Utilities.MovimientoVentas.Tickets
        Me.VentasDataControl1.UseTabBackground = False
        '
        'cmdClientes
        '
        resources.ApplyResources(Me.cmdClientes, "cmdClientes")
        Me.cmdClientes.Name = "cmdClientes"
        '
        'cmdAlmacenes
        '
        resources.ApplyResources(Me.cmdAlmacenes, "cmdAlmacenes")
        Me.cmdAlmacenes.Name = "cmdAlmacenes"
        '
        'cmdArticulos
        '
        resources.ApplyResources(Me.cmdArticulos, "cmdArticulos")
        Me.cmdArticulos.Name = "cmdArticulos"
        '
        'cmdAutorizar
        '
        resources.ApplyResources(Me.cmdAutorizar, "cmdAutorizar")
        Me.cmdAutorizar.Name = "cmdAutorizar"
        '
        'tbVentas
        '
        Me.tbVentas.CommandManager = Me.commandManager
        Me.tbVentas.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdClientes1, Me.cmdAlmacenes1, Me.cmdArticulos1, Me.Separator5, Me.cmdAutorizar1, Me.Separator6, Me.cmdEmail1, Me.Separator7, Me.cmdAfiliacion1, Me.cmdAplicaPuntos1})
        resources.ApplyResources(Me.tbVentas, "tbVentas")
        Me.tbVentas.Name = "tbVentas"
        '
        'cmdClientes1
        '
        resources.ApplyResources(Me.cmdClientes1, "cmdClientes1")
        Me.cmdClientes1.Name = "cmdClientes1"
        '
        'cmdAlmacenes1
        '
        resources.ApplyResources(Me.cmdAlmacenes1, "cmdAlmacenes1")
        Me.cmdAlmacenes1.Name = "cmdAlmacenes1"
        '
        'cmdArticulos1
        '
        resources.ApplyResources(Me.cmdArticulos1, "cmdArticulos1")
        Me.cmdArticulos1.Name = "cmdArticulos1"
        '
        'Separator5
        '
        Me.Separator5.CommandType = Janus.Windows.UI.CommandBars.CommandType.SeparatorCommand
        resources.ApplyResources(Me.Separator5, "Separator5")
        Me.Separator5.Name = "Separator5"
        '
        'cmdAutorizar1
        '
        resources.ApplyResources(Me.cmdAutorizar1, "cmdAutorizar1")
        Me.cmdAutorizar1.Name = "cmdAutorizar1"
        '
        'Separator6
        '
        Me.Separator6.CommandType = Janus.Windows.UI.CommandBars.CommandType.SeparatorCommand
        resources.ApplyResources(Me.Separator6, "Separator6")
        Me.Separator6.Name = "Separator6"
        '
        'cmdEmail1
        '
        resources.ApplyResources(Me.cmdEmail1, "cmdEmail1")
        Me.cmdEmail1.Name = "cmdEmail1"
        '
        'Separator7
        '
        Me.Separator7.CommandType = Janus.Windows.UI.CommandBars.CommandType.SeparatorCommand
        resources.ApplyResources(Me.Separator7, "Separator7")
        Me.Separator7.Name = "Separator7"
        '
        'cmdAfiliacion1
        '
        resources.ApplyResources(Me.cmdAfiliacion1, "cmdAfiliacion1")
        Me.cmdAfiliacion1.Name = "cmdAfiliacion1"
        '
        'cmdAplicaPuntos1
        '
        resources.ApplyResources(Me.cmdAplicaPuntos1, "cmdAplicaPuntos1")
        Me.cmdAplicaPuntos1.Name = "cmdAplicaPuntos1"
        '
        'cmdEmail
        '
        resources.ApplyResources(Me.cmdEmail, "cmdEmail")
        Me.cmdEmail.Name = "cmdEmail"
        '
        'cmdAfiliacion
        '
        resources.ApplyResources(Me.cmdAfiliacion, "cmdAfiliacion")
        Me.cmdAfiliacion.Name = "cmdAfiliacion"
        '
        'cmdAplicaPuntos
        '
        resources.ApplyResources(Me.cmdAplicaPuntos, "cmdAplicaPuntos")
        Me.cmdAplicaPuntos.Name = "cmdAplicaPuntos"
        '
        'VentasDataForm
        '
        Me.AcceptButton = Nothing
        resources.ApplyResources(Me, "$this")
        Me.Name = "VentasDataForm"
        CType(Me.uiBackground, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBackground.ResumeLayout(False)
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbStandard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbVentas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents VentasDataControl1 As VentasDataControl
    Friend WithEvents cmdClientes As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents tbVentas As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents cmdClientes1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdAlmacenes1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdArticulos1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator5 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdAlmacenes As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdArticulos As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdAutorizar As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdEmail1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdEmail As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator6 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator7 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdAfiliacion1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdAfiliacion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents VisualStyleManager1 As Janus.Windows.Common.VisualStyleManager
    Friend WithEvents cmdAutorizar1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdAplicaPuntos1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdAplicaPuntos As Janus.Windows.UI.CommandBars.UICommand

End Class
