Imports System.ComponentModel
Imports System.Data

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class UsuariosDataForm
    Inherits DataForm

    'Control reemplaza a Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UsuariosDataForm))
        Me.UsuariosDataControl1 = New UsuariosDataControl()
        CType(Me.uiBackground, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBackground.SuspendLayout()
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbStandard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiBackground
        '
        Me.uiBackground.Controls.Add(Me.UsuariosDataControl1)
        resources.ApplyResources(Me.uiBackground, "uiBackground")
        '
        'UsuariosDataControl1
        '
        Me.UsuariosDataControl1.AllowEdit = True
        Me.UsuariosDataControl1.DataMember = Nothing
        Me.UsuariosDataControl1.DataSet = Nothing
        resources.ApplyResources(Me.UsuariosDataControl1, "UsuariosDataControl1")
        Me.UsuariosDataControl1.EditMode = Garnevik.PuntoVenta.Win.DataFormEditMode.Edit
        Me.UsuariosDataControl1.IsProcessing = False
        Me.UsuariosDataControl1.Name = "UsuariosDataControl1"
        Me.UsuariosDataControl1.PrimaryKey = "0"
        Me.UsuariosDataControl1.UseTabBackground = False
        '
        'UsuariosDataForm
        '
        resources.ApplyResources(Me, "$this")
        Me.Name = "UsuariosDataForm"
        CType(Me.uiBackground, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBackground.ResumeLayout(False)
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbStandard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UsuariosDataControl1 As Garnevik.PuntoVenta.Win.UsuariosDataControl

End Class
