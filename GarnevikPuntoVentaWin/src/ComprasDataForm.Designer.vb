<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComprasDataForm
    Inherits Garnevik.PuntoVenta.Win.DataForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ComprasDataForm))
        Me.ComprasDataControl1 = New Garnevik.PuntoVenta.Win.ComprasDataControl
        Me.cmdProveedores = New Janus.Windows.UI.CommandBars.UICommand("cmdProveedores")
        Me.cmdAlmacenes = New Janus.Windows.UI.CommandBars.UICommand("cmdAlmacenes")
        Me.cmdArticulos = New Janus.Windows.UI.CommandBars.UICommand("cmdArticulos")
        Me.tbCompras = New Janus.Windows.UI.CommandBars.UICommandBar
        Me.cmdProveedores1 = New Janus.Windows.UI.CommandBars.UICommand("cmdProveedores")
        Me.cmdAlmacenes1 = New Janus.Windows.UI.CommandBars.UICommand("cmdAlmacenes")
        Me.cmdProductos1 = New Janus.Windows.UI.CommandBars.UICommand("cmdArticulos")
        CType(Me.uiBackground, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBackground.SuspendLayout()
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbStandard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbCompras, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiBackground
        '
        Me.uiBackground.Controls.Add(Me.ComprasDataControl1)
        resources.ApplyResources(Me.uiBackground, "uiBackground")
        '
        'commandManager
        '
        Me.commandManager.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.tbCompras})
        Me.commandManager.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdProveedores, Me.cmdAlmacenes, Me.cmdArticulos})
        Me.commandManager.EditContextMenu.Key = resources.GetString("commandManager.EditContextMenu.Key")
        '
        'ComprasDataControl1
        '
        Me.ComprasDataControl1.AllowEdit = True
        Me.ComprasDataControl1.DataMember = Nothing
        Me.ComprasDataControl1.DataSet = Nothing
        resources.ApplyResources(Me.ComprasDataControl1, "ComprasDataControl1")
        Me.ComprasDataControl1.EditMode = Garnevik.PuntoVenta.Win.DataFormEditMode.Edit
        Me.ComprasDataControl1.IsProcessing = False
        Me.ComprasDataControl1.Name = "ComprasDataControl1"
        Me.ComprasDataControl1.PrimaryKey = "0"
        Me.ComprasDataControl1.TipoMovimiento = Garnevik.PuntoVenta.Library.Common.Utilities.MovimientoCompras.Pedido
        Me.ComprasDataControl1.UseTabBackground = False
        '
        'cmdProveedores
        '
        resources.ApplyResources(Me.cmdProveedores, "cmdProveedores")
        Me.cmdProveedores.Name = "cmdProveedores"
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
        'tbCompras
        '
        Me.tbCompras.CommandManager = Me.commandManager
        Me.tbCompras.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdProveedores1, Me.cmdAlmacenes1, Me.cmdProductos1})
        resources.ApplyResources(Me.tbCompras, "tbCompras")
        Me.tbCompras.Name = "tbCompras"
        '
        'cmdProveedores1
        '
        resources.ApplyResources(Me.cmdProveedores1, "cmdProveedores1")
        Me.cmdProveedores1.Name = "cmdProveedores1"
        '
        'cmdAlmacenes1
        '
        resources.ApplyResources(Me.cmdAlmacenes1, "cmdAlmacenes1")
        Me.cmdAlmacenes1.Name = "cmdAlmacenes1"
        '
        'cmdProductos1
        '
        resources.ApplyResources(Me.cmdProductos1, "cmdProductos1")
        Me.cmdProductos1.Name = "cmdProductos1"
        '
        'ComprasDataForm
        '
        resources.ApplyResources(Me, "$this")
        Me.Name = "ComprasDataForm"
        CType(Me.uiBackground, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBackground.ResumeLayout(False)
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbStandard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbCompras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ComprasDataControl1 As Garnevik.PuntoVenta.Win.ComprasDataControl
    Friend WithEvents tbCompras As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents cmdProveedores1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdAlmacenes1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdProductos1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdProveedores As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdAlmacenes As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdArticulos As Janus.Windows.UI.CommandBars.UICommand

End Class
