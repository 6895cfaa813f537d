<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FilterControl
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FilterControl))
Me.buttonFrame = New Janus.Windows.EditControls.UIGroupBox
Me.chkShowAll = New Janus.Windows.EditControls.UICheckBox
Me.chkInclusiveSearch = New Janus.Windows.EditControls.UICheckBox
Me.cmdClean = New Janus.Windows.EditControls.UIButton
Me.cmdSearch = New Janus.Windows.EditControls.UIButton
Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).BeginInit()
Me.buttonFrame.SuspendLayout()
CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'buttonFrame
'
resources.ApplyResources(Me.buttonFrame, "buttonFrame")
Me.buttonFrame.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.Panel1
Me.buttonFrame.Controls.Add(Me.chkShowAll)
Me.buttonFrame.Controls.Add(Me.chkInclusiveSearch)
Me.buttonFrame.Controls.Add(Me.cmdClean)
Me.buttonFrame.Controls.Add(Me.cmdSearch)
Me.ErrorProvider1.SetError(Me.buttonFrame, resources.GetString("buttonFrame.Error"))
Me.buttonFrame.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
Me.ErrorProvider1.SetIconAlignment(Me.buttonFrame, CType(resources.GetObject("buttonFrame.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
Me.ErrorProvider1.SetIconPadding(Me.buttonFrame, CType(resources.GetObject("buttonFrame.IconPadding"), Integer))
Me.buttonFrame.Name = "buttonFrame"
Me.buttonFrame.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
Me.buttonFrame.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
'
'chkShowAll
'
resources.ApplyResources(Me.chkShowAll, "chkShowAll")
Me.chkShowAll.BackColor = System.Drawing.Color.Transparent
Me.ErrorProvider1.SetError(Me.chkShowAll, resources.GetString("chkShowAll.Error"))
Me.ErrorProvider1.SetIconAlignment(Me.chkShowAll, CType(resources.GetObject("chkShowAll.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
Me.ErrorProvider1.SetIconPadding(Me.chkShowAll, CType(resources.GetObject("chkShowAll.IconPadding"), Integer))
Me.chkShowAll.Name = "chkShowAll"
Me.chkShowAll.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
Me.chkShowAll.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
'
'chkInclusiveSearch
'
resources.ApplyResources(Me.chkInclusiveSearch, "chkInclusiveSearch")
Me.chkInclusiveSearch.BackColor = System.Drawing.Color.Transparent
Me.chkInclusiveSearch.Checked = True
Me.chkInclusiveSearch.CheckState = System.Windows.Forms.CheckState.Checked
Me.ErrorProvider1.SetError(Me.chkInclusiveSearch, resources.GetString("chkInclusiveSearch.Error"))
Me.ErrorProvider1.SetIconAlignment(Me.chkInclusiveSearch, CType(resources.GetObject("chkInclusiveSearch.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
Me.ErrorProvider1.SetIconPadding(Me.chkInclusiveSearch, CType(resources.GetObject("chkInclusiveSearch.IconPadding"), Integer))
Me.chkInclusiveSearch.Name = "chkInclusiveSearch"
Me.chkInclusiveSearch.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
Me.chkInclusiveSearch.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
'
'cmdClean
'
resources.ApplyResources(Me.cmdClean, "cmdClean")
Me.ErrorProvider1.SetError(Me.cmdClean, resources.GetString("cmdClean.Error"))
Me.ErrorProvider1.SetIconAlignment(Me.cmdClean, CType(resources.GetObject("cmdClean.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
Me.ErrorProvider1.SetIconPadding(Me.cmdClean, CType(resources.GetObject("cmdClean.IconPadding"), Integer))
Me.cmdClean.Name = "cmdClean"
Me.cmdClean.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
Me.cmdClean.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
'
'cmdSearch
'
resources.ApplyResources(Me.cmdSearch, "cmdSearch")
Me.ErrorProvider1.SetError(Me.cmdSearch, resources.GetString("cmdSearch.Error"))
Me.ErrorProvider1.SetIconAlignment(Me.cmdSearch, CType(resources.GetObject("cmdSearch.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
Me.ErrorProvider1.SetIconPadding(Me.cmdSearch, CType(resources.GetObject("cmdSearch.IconPadding"), Integer))
Me.cmdSearch.Name = "cmdSearch"
Me.cmdSearch.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
Me.cmdSearch.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
'
'ErrorProvider1
'
Me.ErrorProvider1.ContainerControl = Me
resources.ApplyResources(Me.ErrorProvider1, "ErrorProvider1")
'
'FilterControl
'
resources.ApplyResources(Me, "$this")
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.Controls.Add(Me.buttonFrame)
Me.ErrorProvider1.SetError(Me, resources.GetString("$this.Error"))
Me.ErrorProvider1.SetIconAlignment(Me, CType(resources.GetObject("$this.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
Me.ErrorProvider1.SetIconPadding(Me, CType(resources.GetObject("$this.IconPadding"), Integer))
Me.Name = "FilterControl"
CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).EndInit()
Me.buttonFrame.ResumeLayout(False)
CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkInclusiveSearch As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents cmdClean As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdSearch As Janus.Windows.EditControls.UIButton
    Friend WithEvents chkShowAll As Janus.Windows.EditControls.UICheckBox
    Public WithEvents buttonFrame As Janus.Windows.EditControls.UIGroupBox
    Protected WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider

End Class
