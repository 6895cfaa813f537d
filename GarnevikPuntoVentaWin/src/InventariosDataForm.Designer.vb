<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InventariosDataForm
    Inherits Garnevik.PuntoVenta.Win.DataForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        Try
            If disposing AndAlso Not (components Is Nothing) Then
                components.Dispose()
            End If

        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InventariosDataForm))
        Me.InventariosDataControl1 = New Garnevik.PuntoVenta.Win.InventariosDataControl
        Me.cmdAlmacenes = New Janus.Windows.UI.CommandBars.UICommand("cmdAlmacenes")
        Me.cmdArticulos = New Janus.Windows.UI.CommandBars.UICommand("cmdArticulos")
        Me.tbInventarios = New Janus.Windows.UI.CommandBars.UICommandBar
        Me.cmdAlmacenes1 = New Janus.Windows.UI.CommandBars.UICommand("cmdAlmacenes")
        Me.cmdAlmacenesDestino1 = New Janus.Windows.UI.CommandBars.UICommand("cmdAlmacenesDestino")
        Me.cmdArticulos1 = New Janus.Windows.UI.CommandBars.UICommand("cmdArticulos")
        Me.cmdAlmacenesDestino = New Janus.Windows.UI.CommandBars.UICommand("cmdAlmacenesDestino")
        CType(Me.uiBackground, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBackground.SuspendLayout()
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbStandard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbInventarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiBackground
        '
        resources.ApplyResources(Me.uiBackground, "uiBackground")
        Me.uiBackground.Controls.Add(Me.InventariosDataControl1)
        '
        'commandManager
        '
        resources.ApplyResources(Me.commandManager, "commandManager")
        Me.commandManager.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.tbInventarios})
        Me.commandManager.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdAlmacenes, Me.cmdAlmacenesDestino, Me.cmdArticulos})
        Me.commandManager.EditContextMenu.ImageList = CType(resources.GetObject("commandManager.EditContextMenu.ImageList"), System.Windows.Forms.ImageList)
        Me.commandManager.EditContextMenu.Key = resources.GetString("commandManager.EditContextMenu.Key")
        Me.commandManager.EditContextMenu.LargeImageList = CType(resources.GetObject("commandManager.EditContextMenu.LargeImageList"), System.Windows.Forms.ImageList)
        '
        'tbStandard
        '
        resources.ApplyResources(Me.tbStandard, "tbStandard")
        '
        'OfficeFormAdorner1
        '
        resources.ApplyResources(Me.OfficeFormAdorner1, "OfficeFormAdorner1")
        '
        'InventariosDataControl1
        '
        resources.ApplyResources(Me.InventariosDataControl1, "InventariosDataControl1")
        Me.InventariosDataControl1.AllowEdit = True
        Me.InventariosDataControl1.DataMember = Nothing
        Me.InventariosDataControl1.DataSet = Nothing
        Me.InventariosDataControl1.EditMode = Garnevik.PuntoVenta.Win.DataFormEditMode.Edit
        Me.InventariosDataControl1.IsProcessing = False
        Me.InventariosDataControl1.Name = "InventariosDataControl1"
        Me.InventariosDataControl1.PrimaryKey = Nothing
        Me.InventariosDataControl1.TipoMovimiento = Garnevik.PuntoVenta.Library.Common.Utilities.MovimientoInventarios.Pedido
        Me.InventariosDataControl1.UseTabBackground = False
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
        'tbInventarios
        '
        resources.ApplyResources(Me.tbInventarios, "tbInventarios")
        Me.tbInventarios.CommandManager = Me.commandManager
        Me.tbInventarios.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdAlmacenes1, Me.cmdAlmacenesDestino1, Me.cmdArticulos1})
        Me.tbInventarios.Name = "tbInventarios"
        '
        'cmdAlmacenes1
        '
        resources.ApplyResources(Me.cmdAlmacenes1, "cmdAlmacenes1")
        Me.cmdAlmacenes1.Name = "cmdAlmacenes1"
        '
        'cmdAlmacenesDestino1
        '
        resources.ApplyResources(Me.cmdAlmacenesDestino1, "cmdAlmacenesDestino1")
        Me.cmdAlmacenesDestino1.Name = "cmdAlmacenesDestino1"
        '
        'cmdArticulos1
        '
        resources.ApplyResources(Me.cmdArticulos1, "cmdArticulos1")
        Me.cmdArticulos1.Name = "cmdArticulos1"
        '
        'cmdAlmacenesDestino
        '
        resources.ApplyResources(Me.cmdAlmacenesDestino, "cmdAlmacenesDestino")
        Me.cmdAlmacenesDestino.Name = "cmdAlmacenesDestino"
        '
        'InventariosDataForm
        '
        Me.AcceptButton = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Name = "InventariosDataForm"
        CType(Me.uiBackground, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBackground.ResumeLayout(False)
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbStandard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbInventarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents InventariosDataControl1 As Garnevik.PuntoVenta.Win.InventariosDataControl

    Friend WithEvents tbInventarios As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents cmdArticulos1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdArticulos As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdAlmacenesDestino1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdAlmacenesDestino As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents cmdAlmacenes As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents cmdAlmacenes1 As Janus.Windows.UI.CommandBars.UICommand

End Class
