<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class IncidenciasDataForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IncidenciasDataForm))
        Me.IncidenciasDataControl1 = New IncidenciasDataControl()
        CType(Me.uiBackground, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBackground.SuspendLayout()
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbStandard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiBackground
        '
        Me.uiBackground.Controls.Add(Me.IncidenciasDataControl1)
        resources.ApplyResources(Me.uiBackground, "uiBackground")
        Me.commandManager.EditContextMenu.Key = resources.GetString("commandManager.EditContextMenu.Key")
        resources.ApplyResources(Me.tbStandard, "tbStandard")
        '
        'IncidenciasDataControl1
        '
        Me.IncidenciasDataControl1.AllowEdit = True
        Me.IncidenciasDataControl1.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.IncidenciasDataControl1.DataMember = Nothing
        Me.IncidenciasDataControl1.DataSet = Nothing
        resources.ApplyResources(Me.IncidenciasDataControl1, "IncidenciasDataControl1")
        Me.IncidenciasDataControl1.EditMode = Garnevik.PuntoVenta.Win.DataFormEditMode.[Edit]
        Me.IncidenciasDataControl1.IsProcessing = False
        Me.IncidenciasDataControl1.Name = "IncidenciasDataControl1"
        Me.IncidenciasDataControl1.PrimaryKey = Nothing
        Me.IncidenciasDataControl1.UseTabBackground = False
        '
        'IncidenciasDataForm
        '
        resources.ApplyResources(Me, "$this")
        Me.Name = "IncidenciasDataForm"
        CType(Me.uiBackground, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBackground.ResumeLayout(False)
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbStandard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents IncidenciasDataControl1 As Garnevik.PuntoVenta.Win.IncidenciasDataControl
End Class
