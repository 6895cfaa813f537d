Imports System.ComponentModel
Imports System.Data

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class GruposUsuarioDataForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GruposUsuarioDataForm))
        Me.GruposUsuarioDataControl1 = New GruposUsuarioDataControl()
        CType(Me.uiBackground, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBackground.SuspendLayout()
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbStandard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uiBackground
        '
        Me.uiBackground.Controls.Add(Me.GruposUsuarioDataControl1)
        resources.ApplyResources(Me.uiBackground, "uiBackground")
        '
        'commandManager
        '
        Me.commandManager.EditContextMenu.Key = resources.GetString("commandManager.EditContextMenu.Key")
        '
        'GruposUsuarioDataControl1
        '
        Me.GruposUsuarioDataControl1.AllowEdit = True
        Me.GruposUsuarioDataControl1.DataMember = Nothing
        Me.GruposUsuarioDataControl1.DataSet = Nothing
        resources.ApplyResources(Me.GruposUsuarioDataControl1, "GruposUsuarioDataControl1")
        Me.GruposUsuarioDataControl1.EditMode = Garnevik.PuntoVenta.Win.DataFormEditMode.Edit
        Me.GruposUsuarioDataControl1.IsProcessing = False
        Me.GruposUsuarioDataControl1.Name = "GruposUsuarioDataControl1"
        Me.GruposUsuarioDataControl1.PrimaryKey = "0"
        Me.GruposUsuarioDataControl1.UseTabBackground = False
        '
        'GruposUsuarioDataForm
        '
        resources.ApplyResources(Me, "$this")
        Me.Name = "GruposUsuarioDataForm"
        CType(Me.uiBackground, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBackground.ResumeLayout(False)
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbStandard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GruposUsuarioDataControl1 As Garnevik.PuntoVenta.Win.GruposUsuarioDataControl

End Class
