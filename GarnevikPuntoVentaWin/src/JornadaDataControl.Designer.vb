<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JornadaDataControl
    Inherits Garnevik.PuntoVenta.Win.DataControl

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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(JornadaDataControl))
        Dim grdJornadaD_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim gridPersonal_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.grpJornada = New Janus.Windows.EditControls.UIGroupBox
        Me.numHorasComida = New Janus.Windows.GridEX.EditControls.IntegerUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkSabado = New Janus.Windows.EditControls.UICheckBox
        Me.chkViernes = New Janus.Windows.EditControls.UICheckBox
        Me.chkJueves = New Janus.Windows.EditControls.UICheckBox
        Me.chkMiercoles = New Janus.Windows.EditControls.UICheckBox
        Me.chkMartes = New Janus.Windows.EditControls.UICheckBox
        Me.chkLunes = New Janus.Windows.EditControls.UICheckBox
        Me.chkDomingo = New Janus.Windows.EditControls.UICheckBox
        Me.lblJornada = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.grdJornadaD = New Janus.Windows.GridEX.GridEX
        Me.VisualStyleManager1 = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.gridPersonal = New Janus.Windows.GridEX.GridEX
        Me.UiTabPersonal = New Janus.Windows.UI.Tab.UITab
        Me.UiTabDetalleJornada = New Janus.Windows.UI.Tab.UITabPage
        Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpJornada, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpJornada.SuspendLayout()
        CType(Me.grdJornadaD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridPersonal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiTabPersonal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPersonal.SuspendLayout()
        Me.UiTabDetalleJornada.SuspendLayout()
        Me.UiTabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpJornada
        '
        Me.grpJornada.Controls.Add(Me.numHorasComida)
        Me.grpJornada.Controls.Add(Me.Label1)
        Me.grpJornada.Controls.Add(Me.chkSabado)
        Me.grpJornada.Controls.Add(Me.chkViernes)
        Me.grpJornada.Controls.Add(Me.chkJueves)
        Me.grpJornada.Controls.Add(Me.chkMiercoles)
        Me.grpJornada.Controls.Add(Me.chkMartes)
        Me.grpJornada.Controls.Add(Me.chkLunes)
        Me.grpJornada.Controls.Add(Me.chkDomingo)
        Me.grpJornada.Controls.Add(Me.lblJornada)
        Me.grpJornada.Controls.Add(Me.Label6)
        Me.grpJornada.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
        resources.ApplyResources(Me.grpJornada, "grpJornada")
        Me.grpJornada.Name = "grpJornada"
        Me.grpJornada.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.grpJornada.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'numHorasComida
        '
        resources.ApplyResources(Me.numHorasComida, "numHorasComida")
        Me.numHorasComida.Maximum = 10
        Me.numHorasComida.Name = "numHorasComida"
        Me.numHorasComida.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.numHorasComida.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.numHorasComida.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'chkSabado
        '
        resources.ApplyResources(Me.chkSabado, "chkSabado")
        Me.chkSabado.Name = "chkSabado"
        Me.chkSabado.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkSabado.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkViernes
        '
        resources.ApplyResources(Me.chkViernes, "chkViernes")
        Me.chkViernes.Name = "chkViernes"
        Me.chkViernes.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkViernes.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkJueves
        '
        resources.ApplyResources(Me.chkJueves, "chkJueves")
        Me.chkJueves.Name = "chkJueves"
        Me.chkJueves.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkJueves.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkMiercoles
        '
        resources.ApplyResources(Me.chkMiercoles, "chkMiercoles")
        Me.chkMiercoles.Name = "chkMiercoles"
        Me.chkMiercoles.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkMiercoles.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkMartes
        '
        resources.ApplyResources(Me.chkMartes, "chkMartes")
        Me.chkMartes.Name = "chkMartes"
        Me.chkMartes.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkMartes.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkLunes
        '
        resources.ApplyResources(Me.chkLunes, "chkLunes")
        Me.chkLunes.Name = "chkLunes"
        Me.chkLunes.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkLunes.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkDomingo
        '
        resources.ApplyResources(Me.chkDomingo, "chkDomingo")
        Me.chkDomingo.Name = "chkDomingo"
        Me.chkDomingo.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkDomingo.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'lblJornada
        '
        resources.ApplyResources(Me.lblJornada, "lblJornada")
        Me.lblJornada.Name = "lblJornada"
        Me.lblJornada.Tag = "Jornada"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'grdJornadaD
        '
        Me.grdJornadaD.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdJornadaD.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdJornadaD.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        resources.ApplyResources(grdJornadaD_DesignTimeLayout, "grdJornadaD_DesignTimeLayout")
        Me.grdJornadaD.DesignTimeLayout = grdJornadaD_DesignTimeLayout
        resources.ApplyResources(Me.grdJornadaD, "grdJornadaD")
        Me.grdJornadaD.GroupByBoxVisible = False
        Me.grdJornadaD.HeaderFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[True]
        Me.grdJornadaD.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.grdJornadaD.Name = "grdJornadaD"
        Me.grdJornadaD.NewRowPosition = Janus.Windows.GridEX.NewRowPosition.BottomRow
        Me.grdJornadaD.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.grdJornadaD.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdJornadaD.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'gridPersonal
        '
        resources.ApplyResources(gridPersonal_DesignTimeLayout, "gridPersonal_DesignTimeLayout")
        Me.gridPersonal.DesignTimeLayout = gridPersonal_DesignTimeLayout
        resources.ApplyResources(Me.gridPersonal, "gridPersonal")
        Me.gridPersonal.GroupByBoxVisible = False
        Me.gridPersonal.HeaderFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[True]
        Me.gridPersonal.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.gridPersonal.Name = "gridPersonal"
        Me.gridPersonal.NewRowPosition = Janus.Windows.GridEX.NewRowPosition.BottomRow
        Me.gridPersonal.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.gridPersonal.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.gridPersonal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'UiTabPersonal
        '
        resources.ApplyResources(Me.UiTabPersonal, "UiTabPersonal")
        Me.UiTabPersonal.Name = "UiTabPersonal"
        Me.UiTabPersonal.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.UiTabPersonal.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabDetalleJornada, Me.UiTabPage2})
        Me.UiTabPersonal.VisualStyle = Janus.Windows.UI.Tab.TabVisualStyle.Office2007
        '
        'UiTabDetalleJornada
        '
        Me.UiTabDetalleJornada.Controls.Add(Me.grdJornadaD)
        resources.ApplyResources(Me.UiTabDetalleJornada, "UiTabDetalleJornada")
        Me.UiTabDetalleJornada.Name = "UiTabDetalleJornada"
        Me.UiTabDetalleJornada.TabStop = True
        '
        'UiTabPage2
        '
        Me.UiTabPage2.Controls.Add(Me.gridPersonal)
        resources.ApplyResources(Me.UiTabPage2, "UiTabPage2")
        Me.UiTabPage2.Name = "UiTabPage2"
        Me.UiTabPage2.TabStop = True
        '
        'JornadaDataControl
        '
        Me.Controls.Add(Me.grpJornada)
        Me.Controls.Add(Me.UiTabPersonal)
        Me.Name = "JornadaDataControl"
        resources.ApplyResources(Me, "$this")
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpJornada, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpJornada.ResumeLayout(False)
        Me.grpJornada.PerformLayout()
        CType(Me.grdJornadaD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridPersonal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiTabPersonal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPersonal.ResumeLayout(False)
        Me.UiTabDetalleJornada.ResumeLayout(False)
        Me.UiTabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpJornada As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents numHorasComida As Janus.Windows.GridEX.EditControls.IntegerUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkSabado As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkViernes As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkJueves As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkMiercoles As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkMartes As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkLunes As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkDomingo As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents lblJornada As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents grdJornadaD As Janus.Windows.GridEX.GridEX
    Friend WithEvents VisualStyleManager1 As Janus.Windows.Common.VisualStyleManager
    Friend WithEvents gridPersonal As Janus.Windows.GridEX.GridEX
    Friend WithEvents UiTabPersonal As Janus.Windows.UI.Tab.UITab
    Friend WithEvents UiTabDetalleJornada As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage2 As Janus.Windows.UI.Tab.UITabPage
End Class
