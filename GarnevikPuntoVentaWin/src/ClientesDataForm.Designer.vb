<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class ClientesDataForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ClientesDataForm))
        Me.ClientesDataControl1 = New Garnevik.PuntoVenta.Win.ClientesDataControl()
        Me.tbClienteVIP = New Janus.Windows.UI.CommandBars.UICommandBar()
        Me.Separator5 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdSaldo1 = New Janus.Windows.UI.CommandBars.UICommand("cmdSaldo")
        Me.cmdKardex1 = New Janus.Windows.UI.CommandBars.UICommand("cmdKardex")
        Me.cmdKardex = New Janus.Windows.UI.CommandBars.UICommand("cmdKardex")
        Me.cmdSaldo = New Janus.Windows.UI.CommandBars.UICommand("cmdSaldo")
        Me.tbEmail = New Janus.Windows.UI.CommandBars.UICommandBar()
        Me.cmdSendMail1 = New Janus.Windows.UI.CommandBars.UICommand("cmdSendMail")
        Me.cmdSendMail = New Janus.Windows.UI.CommandBars.UICommand("cmdSendMail")
        CType(Me.uiBackground, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBackground.SuspendLayout()
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbStandard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbClienteVIP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiBackground
        '
        resources.ApplyResources(Me.uiBackground, "uiBackground")
        Me.uiBackground.Controls.Add(Me.ClientesDataControl1)
        '
        'commandManager
        '
        resources.ApplyResources(Me.commandManager, "commandManager")
        Me.commandManager.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.tbClienteVIP, Me.tbEmail})
        Me.commandManager.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdKardex, Me.cmdSaldo, Me.cmdSendMail})
        CType(Me.commandManager.EditContextMenu, Janus.Windows.UI.CommandBars.UIContextMenu).ImageList = DirectCast(resources.GetObject("commandManager.EditContextMenu.ImageList"), System.Windows.Forms.ImageList)
        CType(Me.commandManager.EditContextMenu, Janus.Windows.UI.CommandBars.UIContextMenu).Key = resources.GetString("commandManager.EditContextMenu.Key")
        CType(Me.commandManager.EditContextMenu, Janus.Windows.UI.CommandBars.UIContextMenu).LargeImageList = DirectCast(resources.GetObject("commandManager.EditContextMenu.LargeImageList"), System.Windows.Forms.ImageList)
        '
        'tbStandard
        '
        resources.ApplyResources(Me.tbStandard, "tbStandard")
        '
        'OfficeFormAdorner1
        '
        resources.ApplyResources(Me.OfficeFormAdorner1, "OfficeFormAdorner1")
        '
        'ClientesDataControl1
        '
        resources.ApplyResources(Me.ClientesDataControl1, "ClientesDataControl1")
        Me.ClientesDataControl1.AllowEdit = True
        Me.ClientesDataControl1.DataMember = Nothing
        Me.ClientesDataControl1.DataSet = Nothing
        Me.ClientesDataControl1.EditMode = Garnevik.PuntoVenta.Win.DataFormEditMode.Edit
        Me.ClientesDataControl1.IsProcessing = False
        Me.ClientesDataControl1.Name = "ClientesDataControl1"
        Me.ClientesDataControl1.PrimaryKey = "0"
        Me.ClientesDataControl1.UseTabBackground = False
        '
        'tbClienteVIP
        '
        resources.ApplyResources(Me.tbClienteVIP, "tbClienteVIP")
        Me.tbClienteVIP.CommandManager = Me.commandManager
        Me.tbClienteVIP.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Separator5, Me.cmdSaldo1, Me.cmdKardex1})
        Me.tbClienteVIP.Name = "tbClienteVIP"
        '
        'Separator5
        '
        Me.Separator5.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        resources.ApplyResources(Me.Separator5, "Separator5")
        Me.Separator5.Name = "Separator5"
        '
        'cmdSaldo1
        '
        resources.ApplyResources(Me.cmdSaldo1, "cmdSaldo1")
        Me.cmdSaldo1.Name = "cmdSaldo1"
        '
        'cmdKardex1
        '
        resources.ApplyResources(Me.cmdKardex1, "cmdKardex1")
        Me.cmdKardex1.Name = "cmdKardex1"
        '
        'cmdKardex
        '
        resources.ApplyResources(Me.cmdKardex, "cmdKardex")
        Me.cmdKardex.Name = "cmdKardex"
        '
        'cmdSaldo
        '
        resources.ApplyResources(Me.cmdSaldo, "cmdSaldo")
        Me.cmdSaldo.Name = "cmdSaldo"
        '
        'tbEmail
        '
        resources.ApplyResources(Me.tbEmail, "tbEmail")
        Me.tbEmail.CommandManager = Me.commandManager
        Me.tbEmail.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdSendMail1})
        Me.tbEmail.Name = "tbEmail"
        '
        'cmdSendMail1
        '
        resources.ApplyResources(Me.cmdSendMail1, "cmdSendMail1")
        Me.cmdSendMail1.Name = "cmdSendMail1"
        '
        'cmdSendMail
        '
        resources.ApplyResources(Me.cmdSendMail, "cmdSendMail")
        Me.cmdSendMail.Name = "cmdSendMail"
        '
        'ClientesDataForm
        '
        resources.ApplyResources(Me, "$this")
        Me.Name = "ClientesDataForm"
        CType(Me.uiBackground, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBackground.ResumeLayout(False)
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbStandard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbClienteVIP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ClientesDataControl1 As Garnevik.PuntoVenta.Win.ClientesDataControl
    Friend WithEvents tbClienteVIP As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents Separator5 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdSaldo1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdKardex1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdKardex As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdSaldo As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents tbEmail As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents cmdSendMail1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdSendMail As Janus.Windows.UI.CommandBars.UICommand
End Class
