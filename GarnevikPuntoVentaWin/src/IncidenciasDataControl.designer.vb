<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IncidenciasDataControl
    Inherits Garnevik.PuntoVenta.Win.DataControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IncidenciasDataControl))
        Dim cmbPersonal_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbConcepto_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbConcepto2_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbPersonal2_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl4 = New System.Windows.Forms.Label()
        Me.lbl9 = New System.Windows.Forms.Label()
        Me.lbl3 = New System.Windows.Forms.Label()
        Me.lbl5 = New System.Windows.Forms.Label()
        Me.CalendarCombo1 = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.lbl6 = New System.Windows.Forms.Label()
        Me.lblMov = New System.Windows.Forms.Label()
        Me.cmdSearch = New Janus.Windows.EditControls.UIButton()
        Me.lbl7 = New System.Windows.Forms.Label()
        Me.lbl8 = New System.Windows.Forms.Label()
        Me.lbl10 = New System.Windows.Forms.Label()
        Me.lblEstatusDia = New System.Windows.Forms.Label()
        Me.lblHoraEntrada = New System.Windows.Forms.Label()
        Me.lblHoraSalida = New System.Windows.Forms.Label()
        Me.lblEntrada = New System.Windows.Forms.Label()
        Me.lblSalida = New System.Windows.Forms.Label()
        Me.lblFalta = New System.Windows.Forms.Label()
        Me.lblRetardo = New System.Windows.Forms.Label()
        Me.lblJornadaIncompleta = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbPersonal = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.cmbConcepto = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.txtObservaciones = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.MainTab = New Janus.Windows.UI.Tab.UITab()
        Me.TabPageIncidencias = New Janus.Windows.UI.Tab.UITabPage()
        Me.TabPageVacaciones = New Janus.Windows.UI.Tab.UITabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbFechaA = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.txtObservaciones2 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbConcepto2 = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.cmbPersonal2 = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbFechaDe = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblMov2 = New System.Windows.Forms.Label()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPersonal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbConcepto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainTab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainTab.SuspendLayout()
        Me.TabPageIncidencias.SuspendLayout()
        Me.TabPageVacaciones.SuspendLayout()
        CType(Me.cmbConcepto2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPersonal2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.BlinkIfDifferentError
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Name = "Label5"
        '
        'lbl1
        '
        resources.ApplyResources(Me.lbl1, "lbl1")
        Me.lbl1.BackColor = System.Drawing.Color.Transparent
        Me.lbl1.Name = "lbl1"
        '
        'lbl2
        '
        resources.ApplyResources(Me.lbl2, "lbl2")
        Me.lbl2.BackColor = System.Drawing.Color.Transparent
        Me.lbl2.Name = "lbl2"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Name = "Label2"
        '
        'lbl4
        '
        resources.ApplyResources(Me.lbl4, "lbl4")
        Me.lbl4.BackColor = System.Drawing.Color.Transparent
        Me.lbl4.Name = "lbl4"
        '
        'lbl9
        '
        resources.ApplyResources(Me.lbl9, "lbl9")
        Me.lbl9.BackColor = System.Drawing.Color.Transparent
        Me.lbl9.Name = "lbl9"
        '
        'lbl3
        '
        resources.ApplyResources(Me.lbl3, "lbl3")
        Me.lbl3.BackColor = System.Drawing.Color.Transparent
        Me.lbl3.Name = "lbl3"
        '
        'lbl5
        '
        resources.ApplyResources(Me.lbl5, "lbl5")
        Me.lbl5.BackColor = System.Drawing.Color.Transparent
        Me.lbl5.Name = "lbl5"
        '
        'CalendarCombo1
        '
        Me.CalendarCombo1.DropDownCalendar.FirstMonth = New Date(2006, 9, 1, 0, 0, 0, 0)
        Me.CalendarCombo1.DropDownCalendar.Office2007ColorScheme = Janus.Windows.CalendarCombo.Office2007ColorScheme.Black
        Me.CalendarCombo1.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.CalendarCombo1.EditStyle = Janus.Windows.CalendarCombo.EditStyle.ResizeWithButtons
        Me.CalendarCombo1.IsNullDate = True
        resources.ApplyResources(Me.CalendarCombo1, "CalendarCombo1")
        Me.CalendarCombo1.Name = "CalendarCombo1"
        Me.CalendarCombo1.Office2007ColorScheme = Janus.Windows.CalendarCombo.Office2007ColorScheme.Black
        Me.CalendarCombo1.Tag = "FechaEmision>="
        Me.CalendarCombo1.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        '
        'lbl6
        '
        resources.ApplyResources(Me.lbl6, "lbl6")
        Me.lbl6.BackColor = System.Drawing.Color.Transparent
        Me.lbl6.Name = "lbl6"
        '
        'lblMov
        '
        resources.ApplyResources(Me.lblMov, "lblMov")
        Me.lblMov.BackColor = System.Drawing.Color.Transparent
        Me.lblMov.ForeColor = System.Drawing.Color.Red
        Me.lblMov.Name = "lblMov"
        '
        'cmdSearch
        '
        resources.ApplyResources(Me.cmdSearch, "cmdSearch")
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmdSearch.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'lbl7
        '
        resources.ApplyResources(Me.lbl7, "lbl7")
        Me.lbl7.BackColor = System.Drawing.Color.Transparent
        Me.lbl7.Name = "lbl7"
        '
        'lbl8
        '
        resources.ApplyResources(Me.lbl8, "lbl8")
        Me.lbl8.BackColor = System.Drawing.Color.Transparent
        Me.lbl8.Name = "lbl8"
        '
        'lbl10
        '
        resources.ApplyResources(Me.lbl10, "lbl10")
        Me.lbl10.BackColor = System.Drawing.Color.Transparent
        Me.lbl10.Name = "lbl10"
        '
        'lblEstatusDia
        '
        resources.ApplyResources(Me.lblEstatusDia, "lblEstatusDia")
        Me.lblEstatusDia.BackColor = System.Drawing.Color.Transparent
        Me.lblEstatusDia.Name = "lblEstatusDia"
        '
        'lblHoraEntrada
        '
        resources.ApplyResources(Me.lblHoraEntrada, "lblHoraEntrada")
        Me.lblHoraEntrada.BackColor = System.Drawing.Color.Transparent
        Me.lblHoraEntrada.Name = "lblHoraEntrada"
        '
        'lblHoraSalida
        '
        resources.ApplyResources(Me.lblHoraSalida, "lblHoraSalida")
        Me.lblHoraSalida.BackColor = System.Drawing.Color.Transparent
        Me.lblHoraSalida.Name = "lblHoraSalida"
        '
        'lblEntrada
        '
        resources.ApplyResources(Me.lblEntrada, "lblEntrada")
        Me.lblEntrada.BackColor = System.Drawing.Color.Transparent
        Me.lblEntrada.Name = "lblEntrada"
        '
        'lblSalida
        '
        resources.ApplyResources(Me.lblSalida, "lblSalida")
        Me.lblSalida.BackColor = System.Drawing.Color.Transparent
        Me.lblSalida.Name = "lblSalida"
        '
        'lblFalta
        '
        resources.ApplyResources(Me.lblFalta, "lblFalta")
        Me.lblFalta.BackColor = System.Drawing.Color.Transparent
        Me.lblFalta.Name = "lblFalta"
        '
        'lblRetardo
        '
        resources.ApplyResources(Me.lblRetardo, "lblRetardo")
        Me.lblRetardo.BackColor = System.Drawing.Color.Transparent
        Me.lblRetardo.Name = "lblRetardo"
        '
        'lblJornadaIncompleta
        '
        resources.ApplyResources(Me.lblJornadaIncompleta, "lblJornadaIncompleta")
        Me.lblJornadaIncompleta.BackColor = System.Drawing.Color.Transparent
        Me.lblJornadaIncompleta.Name = "lblJornadaIncompleta"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Name = "Label1"
        '
        'cmbPersonal
        '
        Me.cmbPersonal.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        resources.ApplyResources(cmbPersonal_DesignTimeLayout, "cmbPersonal_DesignTimeLayout")
        Me.cmbPersonal.DesignTimeLayout = cmbPersonal_DesignTimeLayout
        resources.ApplyResources(Me.cmbPersonal, "cmbPersonal")
        Me.cmbPersonal.Name = "cmbPersonal"
        Me.cmbPersonal.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.cmbPersonal.SelectedIndex = -1
        Me.cmbPersonal.SelectedItem = Nothing
        Me.cmbPersonal.Tag = "Personal"
        Me.cmbPersonal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cmbConcepto
        '
        Me.cmbConcepto.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        resources.ApplyResources(cmbConcepto_DesignTimeLayout, "cmbConcepto_DesignTimeLayout")
        Me.cmbConcepto.DesignTimeLayout = cmbConcepto_DesignTimeLayout
        resources.ApplyResources(Me.cmbConcepto, "cmbConcepto")
        Me.cmbConcepto.Name = "cmbConcepto"
        Me.cmbConcepto.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.cmbConcepto.SelectedIndex = -1
        Me.cmbConcepto.SelectedItem = Nothing
        Me.cmbConcepto.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtObservaciones
        '
        resources.ApplyResources(Me.txtObservaciones, "txtObservaciones")
        Me.txtObservaciones.MaxLength = 50
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.txtObservaciones.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'MainTab
        '
        resources.ApplyResources(Me.MainTab, "MainTab")
        Me.MainTab.Name = "MainTab"
        Me.MainTab.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.MainTab.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageIncidencias, Me.TabPageVacaciones})
        Me.MainTab.VisualStyle = Janus.Windows.UI.Tab.TabVisualStyle.Office2007
        '
        'TabPageIncidencias
        '
        Me.TabPageIncidencias.Controls.Add(Me.txtObservaciones)
        Me.TabPageIncidencias.Controls.Add(Me.Label5)
        Me.TabPageIncidencias.Controls.Add(Me.Label1)
        Me.TabPageIncidencias.Controls.Add(Me.lbl1)
        Me.TabPageIncidencias.Controls.Add(Me.cmbConcepto)
        Me.TabPageIncidencias.Controls.Add(Me.cmbPersonal)
        Me.TabPageIncidencias.Controls.Add(Me.lblJornadaIncompleta)
        Me.TabPageIncidencias.Controls.Add(Me.lbl2)
        Me.TabPageIncidencias.Controls.Add(Me.lblRetardo)
        Me.TabPageIncidencias.Controls.Add(Me.Label2)
        Me.TabPageIncidencias.Controls.Add(Me.lblFalta)
        Me.TabPageIncidencias.Controls.Add(Me.lbl4)
        Me.TabPageIncidencias.Controls.Add(Me.lblSalida)
        Me.TabPageIncidencias.Controls.Add(Me.lbl9)
        Me.TabPageIncidencias.Controls.Add(Me.lblEntrada)
        Me.TabPageIncidencias.Controls.Add(Me.lbl3)
        Me.TabPageIncidencias.Controls.Add(Me.lblHoraSalida)
        Me.TabPageIncidencias.Controls.Add(Me.lbl5)
        Me.TabPageIncidencias.Controls.Add(Me.lblHoraEntrada)
        Me.TabPageIncidencias.Controls.Add(Me.CalendarCombo1)
        Me.TabPageIncidencias.Controls.Add(Me.lblEstatusDia)
        Me.TabPageIncidencias.Controls.Add(Me.lbl6)
        Me.TabPageIncidencias.Controls.Add(Me.lbl10)
        Me.TabPageIncidencias.Controls.Add(Me.lblMov)
        Me.TabPageIncidencias.Controls.Add(Me.lbl8)
        Me.TabPageIncidencias.Controls.Add(Me.cmdSearch)
        Me.TabPageIncidencias.Controls.Add(Me.lbl7)
        resources.ApplyResources(Me.TabPageIncidencias, "TabPageIncidencias")
        Me.TabPageIncidencias.Name = "TabPageIncidencias"
        Me.TabPageIncidencias.TabStop = True
        '
        'TabPageVacaciones
        '
        Me.TabPageVacaciones.Controls.Add(Me.Label6)
        Me.TabPageVacaciones.Controls.Add(Me.cmbFechaA)
        Me.TabPageVacaciones.Controls.Add(Me.txtObservaciones2)
        Me.TabPageVacaciones.Controls.Add(Me.Label3)
        Me.TabPageVacaciones.Controls.Add(Me.Label4)
        Me.TabPageVacaciones.Controls.Add(Me.cmbConcepto2)
        Me.TabPageVacaciones.Controls.Add(Me.cmbPersonal2)
        Me.TabPageVacaciones.Controls.Add(Me.Label10)
        Me.TabPageVacaciones.Controls.Add(Me.Label14)
        Me.TabPageVacaciones.Controls.Add(Me.cmbFechaDe)
        Me.TabPageVacaciones.Controls.Add(Me.Label22)
        Me.TabPageVacaciones.Controls.Add(Me.lblMov2)
        resources.ApplyResources(Me.TabPageVacaciones, "TabPageVacaciones")
        Me.TabPageVacaciones.Name = "TabPageVacaciones"
        Me.TabPageVacaciones.TabStop = True
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Name = "Label6"
        '
        'cmbFechaA
        '
        Me.cmbFechaA.DropDownCalendar.FirstMonth = New Date(2006, 9, 1, 0, 0, 0, 0)
        Me.cmbFechaA.DropDownCalendar.Office2007ColorScheme = Janus.Windows.CalendarCombo.Office2007ColorScheme.Black
        Me.cmbFechaA.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.cmbFechaA.EditStyle = Janus.Windows.CalendarCombo.EditStyle.ResizeWithButtons
        Me.cmbFechaA.IsNullDate = True
        resources.ApplyResources(Me.cmbFechaA, "cmbFechaA")
        Me.cmbFechaA.Name = "cmbFechaA"
        Me.cmbFechaA.Office2007ColorScheme = Janus.Windows.CalendarCombo.Office2007ColorScheme.Black
        Me.cmbFechaA.Tag = "FechaEmision>="
        Me.cmbFechaA.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        '
        'txtObservaciones2
        '
        resources.ApplyResources(Me.txtObservaciones2, "txtObservaciones2")
        Me.txtObservaciones2.MaxLength = 50
        Me.txtObservaciones2.Multiline = True
        Me.txtObservaciones2.Name = "txtObservaciones2"
        Me.txtObservaciones2.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.txtObservaciones2.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Name = "Label4"
        '
        'cmbConcepto2
        '
        Me.cmbConcepto2.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        resources.ApplyResources(cmbConcepto2_DesignTimeLayout, "cmbConcepto2_DesignTimeLayout")
        Me.cmbConcepto2.DesignTimeLayout = cmbConcepto2_DesignTimeLayout
        resources.ApplyResources(Me.cmbConcepto2, "cmbConcepto2")
        Me.cmbConcepto2.Name = "cmbConcepto2"
        Me.cmbConcepto2.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.cmbConcepto2.SelectedIndex = -1
        Me.cmbConcepto2.SelectedItem = Nothing
        Me.cmbConcepto2.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cmbPersonal2
        '
        Me.cmbPersonal2.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        resources.ApplyResources(cmbPersonal2_DesignTimeLayout, "cmbPersonal2_DesignTimeLayout")
        Me.cmbPersonal2.DesignTimeLayout = cmbPersonal2_DesignTimeLayout
        resources.ApplyResources(Me.cmbPersonal2, "cmbPersonal2")
        Me.cmbPersonal2.Name = "cmbPersonal2"
        Me.cmbPersonal2.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.cmbPersonal2.SelectedIndex = -1
        Me.cmbPersonal2.SelectedItem = Nothing
        Me.cmbPersonal2.Tag = "Personal"
        Me.cmbPersonal2.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Name = "Label10"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Name = "Label14"
        '
        'cmbFechaDe
        '
        Me.cmbFechaDe.DropDownCalendar.FirstMonth = New Date(2006, 9, 1, 0, 0, 0, 0)
        Me.cmbFechaDe.DropDownCalendar.Office2007ColorScheme = Janus.Windows.CalendarCombo.Office2007ColorScheme.Black
        Me.cmbFechaDe.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.cmbFechaDe.EditStyle = Janus.Windows.CalendarCombo.EditStyle.ResizeWithButtons
        Me.cmbFechaDe.IsNullDate = True
        resources.ApplyResources(Me.cmbFechaDe, "cmbFechaDe")
        Me.cmbFechaDe.Name = "cmbFechaDe"
        Me.cmbFechaDe.Office2007ColorScheme = Janus.Windows.CalendarCombo.Office2007ColorScheme.Black
        Me.cmbFechaDe.Tag = "FechaEmision>="
        Me.cmbFechaDe.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Name = "Label22"
        '
        'lblMov2
        '
        resources.ApplyResources(Me.lblMov2, "lblMov2")
        Me.lblMov2.BackColor = System.Drawing.Color.Transparent
        Me.lblMov2.ForeColor = System.Drawing.Color.Red
        Me.lblMov2.Name = "lblMov2"
        '
        'IncidenciasDataControl
        '
        Me.Controls.Add(Me.MainTab)
        Me.Name = "IncidenciasDataControl"
        resources.ApplyResources(Me, "$this")
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPersonal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbConcepto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainTab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainTab.ResumeLayout(False)
        Me.TabPageIncidencias.ResumeLayout(False)
        Me.TabPageIncidencias.PerformLayout()
        Me.TabPageVacaciones.ResumeLayout(False)
        Me.TabPageVacaciones.PerformLayout()
        CType(Me.cmbConcepto2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPersonal2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl4 As System.Windows.Forms.Label
    Friend WithEvents lbl9 As System.Windows.Forms.Label
    Friend WithEvents lbl3 As System.Windows.Forms.Label
    Friend WithEvents lbl5 As System.Windows.Forms.Label
    Friend WithEvents CalendarCombo1 As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents lbl6 As System.Windows.Forms.Label
    Friend WithEvents lblMov As System.Windows.Forms.Label
    Friend WithEvents cmdSearch As Janus.Windows.EditControls.UIButton
    Friend WithEvents lbl7 As System.Windows.Forms.Label
    Friend WithEvents lbl8 As System.Windows.Forms.Label
    Friend WithEvents lbl10 As System.Windows.Forms.Label
    Friend WithEvents lblEstatusDia As System.Windows.Forms.Label
    Friend WithEvents lblHoraEntrada As System.Windows.Forms.Label
    Friend WithEvents lblHoraSalida As System.Windows.Forms.Label
    Friend WithEvents lblEntrada As System.Windows.Forms.Label
    Friend WithEvents lblSalida As System.Windows.Forms.Label
    Friend WithEvents lblFalta As System.Windows.Forms.Label
    Friend WithEvents lblRetardo As System.Windows.Forms.Label
    Friend WithEvents lblJornadaIncompleta As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbPersonal As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents cmbConcepto As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents txtObservaciones As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents MainTab As Janus.Windows.UI.Tab.UITab
    Friend WithEvents TabPageIncidencias As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageVacaciones As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbFechaA As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents txtObservaciones2 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbConcepto2 As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents cmbPersonal2 As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbFechaDe As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblMov2 As System.Windows.Forms.Label
End Class
