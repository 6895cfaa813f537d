<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AgentesFilterControl
    Inherits Garnevik.PuntoVenta.Win.FilterControl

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AgentesFilterControl))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAgente = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtNombre = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtCURP = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtRFC = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'buttonFrame
        '
        resources.ApplyResources(Me.buttonFrame, "buttonFrame")
        Me.ErrorProvider1.SetError(Me.buttonFrame, resources.GetString("buttonFrame.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.buttonFrame, CType(resources.GetObject("buttonFrame.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.buttonFrame, CType(resources.GetObject("buttonFrame.IconPadding"), Integer))
        '
        'ErrorProvider1
        '
        resources.ApplyResources(Me.ErrorProvider1, "ErrorProvider1")
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.ErrorProvider1.SetError(Me.Label1, resources.GetString("Label1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label1, CType(resources.GetObject("Label1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label1, CType(resources.GetObject("Label1.IconPadding"), Integer))
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.ErrorProvider1.SetError(Me.Label2, resources.GetString("Label2.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label2, CType(resources.GetObject("Label2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label2, CType(resources.GetObject("Label2.IconPadding"), Integer))
        Me.Label2.Name = "Label2"
        '
        'txtAgente
        '
        resources.ApplyResources(Me.txtAgente, "txtAgente")
        Me.ErrorProvider1.SetError(Me.txtAgente, resources.GetString("txtAgente.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtAgente, CType(resources.GetObject("txtAgente.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtAgente, CType(resources.GetObject("txtAgente.IconPadding"), Integer))
        Me.txtAgente.Name = "txtAgente"
        Me.txtAgente.Tag = "Agente"
        '
        'txtNombre
        '
        resources.ApplyResources(Me.txtNombre, "txtNombre")
        Me.ErrorProvider1.SetError(Me.txtNombre, resources.GetString("txtNombre.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtNombre, CType(resources.GetObject("txtNombre.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtNombre, CType(resources.GetObject("txtNombre.IconPadding"), Integer))
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Tag = "Nombre"
        '
        'txtCURP
        '
        resources.ApplyResources(Me.txtCURP, "txtCURP")
        Me.ErrorProvider1.SetError(Me.txtCURP, resources.GetString("txtCURP.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtCURP, CType(resources.GetObject("txtCURP.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtCURP, CType(resources.GetObject("txtCURP.IconPadding"), Integer))
        Me.txtCURP.Name = "txtCURP"
        Me.txtCURP.Tag = "CURP"
        '
        'txtRFC
        '
        resources.ApplyResources(Me.txtRFC, "txtRFC")
        Me.ErrorProvider1.SetError(Me.txtRFC, resources.GetString("txtRFC.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtRFC, CType(resources.GetObject("txtRFC.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtRFC, CType(resources.GetObject("txtRFC.IconPadding"), Integer))
        Me.txtRFC.Name = "txtRFC"
        Me.txtRFC.Tag = "RFC"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.ErrorProvider1.SetError(Me.Label3, resources.GetString("Label3.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label3, CType(resources.GetObject("Label3.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label3, CType(resources.GetObject("Label3.IconPadding"), Integer))
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.ErrorProvider1.SetError(Me.Label4, resources.GetString("Label4.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label4, CType(resources.GetObject("Label4.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label4, CType(resources.GetObject("Label4.IconPadding"), Integer))
        Me.Label4.Name = "Label4"
        '
        'AgentesFilterControl
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.txtCURP)
        Me.Controls.Add(Me.txtRFC)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.txtAgente)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.ErrorProvider1.SetError(Me, resources.GetString("$this.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me, CType(resources.GetObject("$this.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me, CType(resources.GetObject("$this.IconPadding"), Integer))
        Me.Name = "AgentesFilterControl"
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.buttonFrame, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.txtAgente, 0)
        Me.Controls.SetChildIndex(Me.txtNombre, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.txtRFC, 0)
        Me.Controls.SetChildIndex(Me.txtCURP, 0)
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAgente As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtNombre As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCURP As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRFC As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label

End Class
