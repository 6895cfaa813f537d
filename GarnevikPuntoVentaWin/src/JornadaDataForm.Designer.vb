<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JornadaDataForm
    Inherits DataForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
        Me.JornadaDataControl1 = New JornadaDataControl()
        CType(Me.uiBackground, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBackground.SuspendLayout()
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbStandard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiBackground
        '
        Me.uiBackground.Controls.Add(Me.JornadaDataControl1)
        Me.uiBackground.Size = New System.Drawing.Size(423, 398)
        '
        'commandManager.EditContextMenu
        '
        Me.commandManager.EditContextMenu.Key = ""
        '
        'tbStandard
        '
        Me.tbStandard.Size = New System.Drawing.Size(423, 28)
        '
        'JornadaDataControl1
        '
        Me.JornadaDataControl1.AllowEdit = True
        Me.JornadaDataControl1.DataMember = Nothing
        Me.JornadaDataControl1.DataSet = Nothing
        Me.JornadaDataControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JornadaDataControl1.EditMode = Garnevik.PuntoVenta.Win.DataFormEditMode.Edit
        Me.JornadaDataControl1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.JornadaDataControl1.IsProcessing = False
        Me.JornadaDataControl1.Location = New System.Drawing.Point(0, 0)
        Me.JornadaDataControl1.Name = "JornadaDataControl1"
        Me.JornadaDataControl1.PrimaryKey = Nothing
        Me.JornadaDataControl1.Size = New System.Drawing.Size(423, 398)
        Me.JornadaDataControl1.TabIndex = 0
        Me.JornadaDataControl1.UseTabBackground = False
        '
        'JornadaDataForm
        '
        Me.ClientSize = New System.Drawing.Size(423, 426)
        Me.Name = "JornadaDataForm"
        CType(Me.uiBackground, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBackground.ResumeLayout(False)
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbStandard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JornadaDataControl1 As JornadaDataControl
End Class
