<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class AgentesDataForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AgentesDataForm))
        Me.AgentesDataControl1 = New Garnevik.PuntoVenta.Win.AgentesDataControl()
        CType(Me.uiBackground, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBackground.SuspendLayout()
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbStandard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiBackground
        '
        Me.uiBackground.Controls.Add(Me.AgentesDataControl1)
        resources.ApplyResources(Me.uiBackground, "uiBackground")
        '
        'tbStandard
        '
        resources.ApplyResources(Me.tbStandard, "tbStandard")
        '
        'AgentesDataControl1
        '
        Me.AgentesDataControl1.AllowEdit = True
        Me.AgentesDataControl1.DataMember = Nothing
        Me.AgentesDataControl1.DataSet = Nothing
        resources.ApplyResources(Me.AgentesDataControl1, "AgentesDataControl1")
        Me.AgentesDataControl1.EditMode = Garnevik.PuntoVenta.Win.DataFormEditMode.Edit
        Me.AgentesDataControl1.IsProcessing = False
        Me.AgentesDataControl1.Name = "AgentesDataControl1"
        Me.AgentesDataControl1.PrimaryKey = "0"
        Me.AgentesDataControl1.UseTabBackground = False
        '
        'AgentesDataForm
        '
        resources.ApplyResources(Me, "$this")
        Me.Name = "AgentesDataForm"
        CType(Me.uiBackground, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBackground.ResumeLayout(False)
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbStandard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AgentesDataControl1 As Garnevik.PuntoVenta.Win.AgentesDataControl
End Class
