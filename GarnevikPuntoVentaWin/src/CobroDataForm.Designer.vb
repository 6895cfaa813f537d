<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class CobroDataForm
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
        Me.CobroDataControl1 = New CobroDataControl
        Me.cmdFirstData = New Janus.Windows.UI.CommandBars.UICommand("cmdFirstData")
        Me.cmdFirstData1 = New Janus.Windows.UI.CommandBars.UICommand("cmdFirstData")
        CType(Me.uiBackground, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBackground.SuspendLayout()
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbStandard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiBackground
        '
        Me.uiBackground.Controls.Add(Me.CobroDataControl1)
        Me.uiBackground.Size = New System.Drawing.Size(712, 535)
        '
        'commandManager
        '
        Me.commandManager.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdFirstData})
        Me.commandManager.EditContextMenu.Key = ""
        '
        'tbStandard
        '
        Me.tbStandard.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdFirstData1})
        Me.tbStandard.Size = New System.Drawing.Size(550, 28)
        '
        'CobroDataControl1
        '
        Me.CobroDataControl1.AllowEdit = True
        Me.CobroDataControl1.DataMember = Nothing
        Me.CobroDataControl1.DataSet = Nothing
        Me.CobroDataControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CobroDataControl1.EditMode = Garnevik.PuntoVenta.Win.DataFormEditMode.Edit
        Me.CobroDataControl1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.CobroDataControl1.IsProcessing = False
        Me.CobroDataControl1.Location = New System.Drawing.Point(0, 0)
        Me.CobroDataControl1.Name = "CobroDataControl1"
        Me.CobroDataControl1.PrimaryKey = Nothing
        Me.CobroDataControl1.Size = New System.Drawing.Size(712, 535)
        Me.CobroDataControl1.TabIndex = 0
        Me.CobroDataControl1.UseTabBackground = False
        '
        'cmdFirstData
        '
        Me.cmdFirstData.ImageIndex = 92
        Me.cmdFirstData.Key = "cmdFirstData"
        Me.cmdFirstData.Name = "cmdFirstData"
        Me.cmdFirstData.Text = "First Data"
        '
        'cmdFirstData1
        '
        Me.cmdFirstData1.Key = "cmdFirstData"
        Me.cmdFirstData1.Name = "cmdFirstData1"
        '
        'CobroDataForm
        '
        Me.AcceptButton = Nothing
        Me.ClientSize = New System.Drawing.Size(712, 563)
        Me.Name = "CobroDataForm"
        CType(Me.uiBackground, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBackground.ResumeLayout(False)
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbStandard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CobroDataControl1 As CobroDataControl
    Friend WithEvents cmdFirstData As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdFirstData1 As Janus.Windows.UI.CommandBars.UICommand
End Class
