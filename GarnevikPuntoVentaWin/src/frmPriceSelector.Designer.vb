<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPriceSelector
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPriceSelector))
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.optPrecioLista = New Janus.Windows.EditControls.UIRadioButton()
        Me.optPrecio3 = New Janus.Windows.EditControls.UIRadioButton()
        Me.optPrecio4 = New Janus.Windows.EditControls.UIRadioButton()
        Me.optPrecio5 = New Janus.Windows.EditControls.UIRadioButton()
        Me.buttonFrame = New Janus.Windows.EditControls.UIGroupBox()
        Me.cmdCancel = New Janus.Windows.EditControls.UIButton()
        Me.cmdOK = New Janus.Windows.EditControls.UIButton()
        Me.lblArticulo = New System.Windows.Forms.Label()
        Me.lblDescripcion = New System.Windows.Forms.Label()
        Me.lblPrecioLista = New System.Windows.Forms.Label()
        Me.lblPrecio3 = New System.Windows.Forms.Label()
        Me.lblPrecio4 = New System.Windows.Forms.Label()
        Me.lblPrecio5 = New System.Windows.Forms.Label()
        Me.chkPreciosNetos = New Janus.Windows.EditControls.UICheckBox()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.buttonFrame.SuspendLayout()
        Me.SuspendLayout()
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'optPrecioLista
        '
        resources.ApplyResources(Me.optPrecioLista, "optPrecioLista")
        Me.optPrecioLista.Name = "optPrecioLista"
        '
        'optPrecio3
        '
        resources.ApplyResources(Me.optPrecio3, "optPrecio3")
        Me.optPrecio3.Name = "optPrecio3"
        '
        'optPrecio4
        '
        resources.ApplyResources(Me.optPrecio4, "optPrecio4")
        Me.optPrecio4.Name = "optPrecio4"
        '
        'optPrecio5
        '
        resources.ApplyResources(Me.optPrecio5, "optPrecio5")
        Me.optPrecio5.Name = "optPrecio5"
        '
        'buttonFrame
        '
        Me.buttonFrame.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.Panel
        Me.buttonFrame.Controls.Add(Me.cmdCancel)
        Me.buttonFrame.Controls.Add(Me.cmdOK)
        resources.ApplyResources(Me.buttonFrame, "buttonFrame")
        Me.buttonFrame.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
        Me.buttonFrame.Name = "buttonFrame"
        Me.buttonFrame.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.buttonFrame.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'cmdCancel
        '
        resources.ApplyResources(Me.cmdCancel, "cmdCancel")
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmdCancel.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cmdOK
        '
        resources.ApplyResources(Me.cmdOK, "cmdOK")
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmdOK.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'lblArticulo
        '
        resources.ApplyResources(Me.lblArticulo, "lblArticulo")
        Me.lblArticulo.Name = "lblArticulo"
        '
        'lblDescripcion
        '
        resources.ApplyResources(Me.lblDescripcion, "lblDescripcion")
        Me.lblDescripcion.Name = "lblDescripcion"
        '
        'lblPrecioLista
        '
        resources.ApplyResources(Me.lblPrecioLista, "lblPrecioLista")
        Me.lblPrecioLista.Name = "lblPrecioLista"
        '
        'lblPrecio3
        '
        resources.ApplyResources(Me.lblPrecio3, "lblPrecio3")
        Me.lblPrecio3.Name = "lblPrecio3"
        '
        'lblPrecio4
        '
        resources.ApplyResources(Me.lblPrecio4, "lblPrecio4")
        Me.lblPrecio4.Name = "lblPrecio4"
        '
        'lblPrecio5
        '
        resources.ApplyResources(Me.lblPrecio5, "lblPrecio5")
        Me.lblPrecio5.Name = "lblPrecio5"
        '
        'chkPreciosNetos
        '
        resources.ApplyResources(Me.chkPreciosNetos, "chkPreciosNetos")
        Me.chkPreciosNetos.Name = "chkPreciosNetos"
        '
        'frmPriceSelector
        '
        Me.AcceptButton = Me.cmdOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.Controls.Add(Me.chkPreciosNetos)
        Me.Controls.Add(Me.lblPrecio5)
        Me.Controls.Add(Me.lblPrecio4)
        Me.Controls.Add(Me.lblPrecio3)
        Me.Controls.Add(Me.lblPrecioLista)
        Me.Controls.Add(Me.lblDescripcion)
        Me.Controls.Add(Me.lblArticulo)
        Me.Controls.Add(Me.buttonFrame)
        Me.Controls.Add(Me.optPrecio5)
        Me.Controls.Add(Me.optPrecio4)
        Me.Controls.Add(Me.optPrecio3)
        Me.Controls.Add(Me.optPrecioLista)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPriceSelector"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TopMost = True
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.buttonFrame.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents optPrecio5 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optPrecio4 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optPrecio3 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optPrecioLista As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents cmdOK As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents buttonFrame As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents lblDescripcion As System.Windows.Forms.Label
    Friend WithEvents lblArticulo As System.Windows.Forms.Label
    Friend WithEvents lblPrecio5 As System.Windows.Forms.Label
    Friend WithEvents lblPrecio4 As System.Windows.Forms.Label
    Friend WithEvents lblPrecioLista As System.Windows.Forms.Label
    Friend WithEvents lblPrecio3 As System.Windows.Forms.Label
    Friend WithEvents chkPreciosNetos As Janus.Windows.EditControls.UICheckBox

End Class
