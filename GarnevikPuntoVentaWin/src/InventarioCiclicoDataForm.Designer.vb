<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class InventarioCiclicoDataForm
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
        Me.InventarioCiclicoDataControl1 = New InventarioCiclicoDataControl
        Me.cmdEmail = New Janus.Windows.UI.CommandBars.UICommand("cmdEmail")
        Me.cmdEmail1 = New Janus.Windows.UI.CommandBars.UICommand("cmdEmail")
        CType(Me.uiBackground, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBackground.SuspendLayout()
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbStandard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiBackground
        '
        Me.uiBackground.Controls.Add(Me.InventarioCiclicoDataControl1)
        Me.uiBackground.Size = New System.Drawing.Size(590, 539)
        '
        'commandManager
        '
        Me.commandManager.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdEmail})
        Me.commandManager.EditContextMenu.Key = ""
        '
        'tbStandard
        '
        Me.tbStandard.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdEmail1})
        Me.tbStandard.Size = New System.Drawing.Size(528, 28)
        '
        'InventarioCiclicoDataControl1
        '
        Me.InventarioCiclicoDataControl1.AllowEdit = True
        Me.InventarioCiclicoDataControl1.DataMember = Nothing
        Me.InventarioCiclicoDataControl1.DataSet = Nothing
        Me.InventarioCiclicoDataControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InventarioCiclicoDataControl1.EditMode = Garnevik.PuntoVenta.Win.DataFormEditMode.Edit
        Me.InventarioCiclicoDataControl1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.InventarioCiclicoDataControl1.IsProcessing = False
        Me.InventarioCiclicoDataControl1.Location = New System.Drawing.Point(0, 0)
        Me.InventarioCiclicoDataControl1.Name = "InventarioCiclicoDataControl1"
        Me.InventarioCiclicoDataControl1.PrimaryKey = Nothing
        Me.InventarioCiclicoDataControl1.Size = New System.Drawing.Size(590, 539)
        Me.InventarioCiclicoDataControl1.TabIndex = 0
        Me.InventarioCiclicoDataControl1.UseTabBackground = False
        '
        'cmdEmail
        '
        Me.cmdEmail.ImageIndex = 10
        Me.cmdEmail.Key = "cmdEmail"
        Me.cmdEmail.Name = "cmdEmail"
        Me.cmdEmail.Text = "Email"
        '
        'cmdEmail1
        '
        Me.cmdEmail1.Key = "cmdEmail"
        Me.cmdEmail1.Name = "cmdEmail1"
        '
        'InventarioCiclicoDataForm
        '
        Me.ClientSize = New System.Drawing.Size(590, 567)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "InventarioCiclicoDataForm"
        CType(Me.uiBackground, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBackground.ResumeLayout(False)
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbStandard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents InventarioCiclicoDataControl1 As InventarioCiclicoDataControl
    Friend WithEvents cmdEmail As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdEmail1 As Janus.Windows.UI.CommandBars.UICommand
End Class
