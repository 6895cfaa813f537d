<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IncidenciasFilterControl
    Inherits Garnevik.PuntoVenta.Win.FilterControl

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
        Me.lblPersonal = New System.Windows.Forms.Label()
        Me.txtPersonal = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.lblConcepto = New System.Windows.Forms.Label()
        Me.cmbConcepto = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.lblEstatus = New System.Windows.Forms.Label()
        Me.cmbEstatus = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.lblFechaDesde = New System.Windows.Forms.Label()
        Me.dteFechaDesde = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.lblFechaHasta = New System.Windows.Forms.Label()
        Me.dteFechaHasta = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.lblObservaciones = New System.Windows.Forms.Label()
        Me.txtObservaciones = New Janus.Windows.GridEX.EditControls.EditBox()
        CType(Me.cmbConcepto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEstatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPersonal
        '
        Me.lblPersonal.AutoSize = True
        Me.lblPersonal.Location = New System.Drawing.Point(8, 12)
        Me.lblPersonal.Name = "lblPersonal"
        Me.lblPersonal.Text = "Empleado:"
        '
        'txtPersonal
        '
        Me.txtPersonal.Location = New System.Drawing.Point(98, 8)
        Me.txtPersonal.Name = "txtPersonal"
        Me.txtPersonal.Size = New System.Drawing.Size(180, 21)
        Me.txtPersonal.Tag = "NombreCompleto|Personal"
        '
        'lblConcepto
        '
        Me.lblConcepto.AutoSize = True
        Me.lblConcepto.Location = New System.Drawing.Point(8, 39)
        Me.lblConcepto.Name = "lblConcepto"
        Me.lblConcepto.Text = "Concepto:"
        '
        'cmbConcepto
        '
        Me.cmbConcepto.Location = New System.Drawing.Point(98, 35)
        Me.cmbConcepto.Name = "cmbConcepto"
        Me.cmbConcepto.SelectedIndex = -1
        Me.cmbConcepto.Size = New System.Drawing.Size(180, 21)
        Me.cmbConcepto.Tag = "Concepto"
        '
        'lblEstatus
        '
        Me.lblEstatus.AutoSize = True
        Me.lblEstatus.Location = New System.Drawing.Point(8, 66)
        Me.lblEstatus.Name = "lblEstatus"
        Me.lblEstatus.Text = "Estatus:"
        '
        'cmbEstatus
        '
        Me.cmbEstatus.Location = New System.Drawing.Point(98, 62)
        Me.cmbEstatus.Name = "cmbEstatus"
        Me.cmbEstatus.SelectedIndex = -1
        Me.cmbEstatus.Size = New System.Drawing.Size(180, 21)
        Me.cmbEstatus.Tag = "Estatus"
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.AutoSize = True
        Me.lblFechaDesde.Location = New System.Drawing.Point(300, 12)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Text = "Desde:"
        '
        'dteFechaDesde
        '
        Me.dteFechaDesde.EditStyle = Janus.Windows.CalendarCombo.EditStyle.TextBox
        Me.dteFechaDesde.IsNullDate = True
        Me.dteFechaDesde.Location = New System.Drawing.Point(400, 8)
        Me.dteFechaDesde.Name = "dteFechaDesde"
        Me.dteFechaDesde.Size = New System.Drawing.Size(170, 21)
        Me.dteFechaDesde.Tag = "FechaEmision>="
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.AutoSize = True
        Me.lblFechaHasta.Location = New System.Drawing.Point(300, 39)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Text = "Hasta:"
        '
        'dteFechaHasta
        '
        Me.dteFechaHasta.EditStyle = Janus.Windows.CalendarCombo.EditStyle.TextBox
        Me.dteFechaHasta.IsNullDate = True
        Me.dteFechaHasta.Location = New System.Drawing.Point(400, 35)
        Me.dteFechaHasta.Name = "dteFechaHasta"
        Me.dteFechaHasta.Size = New System.Drawing.Size(170, 21)
        Me.dteFechaHasta.Tag = "FechaEmision<="
        '
        'lblObservaciones
        '
        Me.lblObservaciones.AutoSize = True
        Me.lblObservaciones.Location = New System.Drawing.Point(300, 66)
        Me.lblObservaciones.Name = "lblObservaciones"
        Me.lblObservaciones.Text = "Observaciones:"
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Location = New System.Drawing.Point(400, 62)
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(170, 21)
        Me.txtObservaciones.Tag = "Observaciones|Motivo"
        '
        'IncidenciasFilterControl
        '
        Me.Controls.Add(Me.lblPersonal)
        Me.Controls.Add(Me.txtPersonal)
        Me.Controls.Add(Me.lblConcepto)
        Me.Controls.Add(Me.cmbConcepto)
        Me.Controls.Add(Me.lblEstatus)
        Me.Controls.Add(Me.cmbEstatus)
        Me.Controls.Add(Me.lblFechaDesde)
        Me.Controls.Add(Me.dteFechaDesde)
        Me.Controls.Add(Me.lblFechaHasta)
        Me.Controls.Add(Me.dteFechaHasta)
        Me.Controls.Add(Me.lblObservaciones)
        Me.Controls.Add(Me.txtObservaciones)
        Me.Name = "IncidenciasFilterControl"
        Me.Size = New System.Drawing.Size(720, 120)
        CType(Me.cmbConcepto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEstatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPersonal As System.Windows.Forms.Label
    Friend WithEvents txtPersonal As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents lblConcepto As System.Windows.Forms.Label
    Friend WithEvents cmbConcepto As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents lblEstatus As System.Windows.Forms.Label
    Friend WithEvents cmbEstatus As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents lblFechaDesde As System.Windows.Forms.Label
    Friend WithEvents dteFechaDesde As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents lblFechaHasta As System.Windows.Forms.Label
    Friend WithEvents dteFechaHasta As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents lblObservaciones As System.Windows.Forms.Label
    Friend WithEvents txtObservaciones As Janus.Windows.GridEX.EditControls.EditBox

End Class
