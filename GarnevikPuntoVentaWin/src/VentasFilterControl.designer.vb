<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VentasFilterControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VentasFilterControl))
        Dim cmbEstatus_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbTipoMovimiento_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CalendarCombo2 = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.CalendarCombo1 = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dteFecha = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.cmbEstatus = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbTipoMovimiento = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCliente = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMovID = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label6 = New System.Windows.Forms.Label()
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEstatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTipoMovimiento, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.ErrorProvider1.SetError(Me.Label4, resources.GetString("Label4.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label4, CType(resources.GetObject("Label4.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label4, CType(resources.GetObject("Label4.IconPadding"), Integer))
        Me.Label4.Name = "Label4"
        '
        'CalendarCombo2
        '
        resources.ApplyResources(Me.CalendarCombo2, "CalendarCombo2")
        '
        'CalendarCombo2.DropDownCalendar
        '
        Me.CalendarCombo2.DropDownCalendar.AccessibleDescription = resources.GetString("CalendarCombo2.DropDownCalendar.AccessibleDescription")
        Me.CalendarCombo2.DropDownCalendar.AccessibleName = resources.GetString("CalendarCombo2.DropDownCalendar.AccessibleName")
        Me.CalendarCombo2.DropDownCalendar.Anchor = CType(resources.GetObject("CalendarCombo2.DropDownCalendar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CalendarCombo2.DropDownCalendar.BackgroundImage = CType(resources.GetObject("CalendarCombo2.DropDownCalendar.BackgroundImage"), System.Drawing.Image)
        Me.CalendarCombo2.DropDownCalendar.BackgroundImageLayout = CType(resources.GetObject("CalendarCombo2.DropDownCalendar.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.CalendarCombo2.DropDownCalendar.DayOfWeekAbbreviation = CType(resources.GetObject("CalendarCombo2.DropDownCalendar.DayOfWeekAbbreviation"), Janus.Windows.CalendarCombo.DayOfWeekAbbreviation)
        Me.CalendarCombo2.DropDownCalendar.Dock = CType(resources.GetObject("CalendarCombo2.DropDownCalendar.Dock"), System.Windows.Forms.DockStyle)
        Me.CalendarCombo2.DropDownCalendar.FirstDayOfWeek = CType(resources.GetObject("CalendarCombo2.DropDownCalendar.FirstDayOfWeek"), Janus.Windows.CalendarCombo.CalendarDayOfWeek)
        Me.CalendarCombo2.DropDownCalendar.FirstMonth = New Date(2006, 9, 1, 0, 0, 0, 0)
        Me.CalendarCombo2.DropDownCalendar.Font = CType(resources.GetObject("CalendarCombo2.DropDownCalendar.Font"), System.Drawing.Font)
        Me.CalendarCombo2.DropDownCalendar.ImeMode = CType(resources.GetObject("CalendarCombo2.DropDownCalendar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CalendarCombo2.DropDownCalendar.Office2007ColorScheme = Janus.Windows.CalendarCombo.Office2007ColorScheme.Blue
        Me.CalendarCombo2.DropDownCalendar.RightToLeft = CType(resources.GetObject("CalendarCombo2.DropDownCalendar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CalendarCombo2.DropDownCalendar.Visible = CType(resources.GetObject("CalendarCombo2.DropDownCalendar.Visible"), Boolean)
        Me.CalendarCombo2.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.CalendarCombo2.DropDownCalendar.WeekNumbers = CType(resources.GetObject("CalendarCombo2.DropDownCalendar.WeekNumbers"), Boolean)
        Me.CalendarCombo2.DropDownCalendar.WeekRule = CType(resources.GetObject("CalendarCombo2.DropDownCalendar.WeekRule"), System.Globalization.CalendarWeekRule)
        Me.CalendarCombo2.EditStyle = Janus.Windows.CalendarCombo.EditStyle.NoArrows
        Me.ErrorProvider1.SetError(Me.CalendarCombo2, resources.GetString("CalendarCombo2.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.CalendarCombo2, CType(resources.GetObject("CalendarCombo2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.CalendarCombo2, CType(resources.GetObject("CalendarCombo2.IconPadding"), Integer))
        Me.CalendarCombo2.IsNullDate = True
        Me.CalendarCombo2.Name = "CalendarCombo2"
        Me.CalendarCombo2.Office2007ColorScheme = Janus.Windows.CalendarCombo.Office2007ColorScheme.Blue
        Me.CalendarCombo2.Tag = "FechaEmision<="
        Me.CalendarCombo2.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        '
        'CalendarCombo1
        '
        resources.ApplyResources(Me.CalendarCombo1, "CalendarCombo1")
        '
        'CalendarCombo1.DropDownCalendar
        '
        Me.CalendarCombo1.DropDownCalendar.AccessibleDescription = resources.GetString("CalendarCombo1.DropDownCalendar.AccessibleDescription")
        Me.CalendarCombo1.DropDownCalendar.AccessibleName = resources.GetString("CalendarCombo1.DropDownCalendar.AccessibleName")
        Me.CalendarCombo1.DropDownCalendar.Anchor = CType(resources.GetObject("CalendarCombo1.DropDownCalendar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CalendarCombo1.DropDownCalendar.BackgroundImage = CType(resources.GetObject("CalendarCombo1.DropDownCalendar.BackgroundImage"), System.Drawing.Image)
        Me.CalendarCombo1.DropDownCalendar.BackgroundImageLayout = CType(resources.GetObject("CalendarCombo1.DropDownCalendar.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.CalendarCombo1.DropDownCalendar.DayOfWeekAbbreviation = CType(resources.GetObject("CalendarCombo1.DropDownCalendar.DayOfWeekAbbreviation"), Janus.Windows.CalendarCombo.DayOfWeekAbbreviation)
        Me.CalendarCombo1.DropDownCalendar.Dock = CType(resources.GetObject("CalendarCombo1.DropDownCalendar.Dock"), System.Windows.Forms.DockStyle)
        Me.CalendarCombo1.DropDownCalendar.FirstDayOfWeek = CType(resources.GetObject("CalendarCombo1.DropDownCalendar.FirstDayOfWeek"), Janus.Windows.CalendarCombo.CalendarDayOfWeek)
        Me.CalendarCombo1.DropDownCalendar.FirstMonth = New Date(2006, 9, 1, 0, 0, 0, 0)
        Me.CalendarCombo1.DropDownCalendar.Font = CType(resources.GetObject("CalendarCombo1.DropDownCalendar.Font"), System.Drawing.Font)
        Me.CalendarCombo1.DropDownCalendar.ImeMode = CType(resources.GetObject("CalendarCombo1.DropDownCalendar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CalendarCombo1.DropDownCalendar.Office2007ColorScheme = Janus.Windows.CalendarCombo.Office2007ColorScheme.Blue
        Me.CalendarCombo1.DropDownCalendar.RightToLeft = CType(resources.GetObject("CalendarCombo1.DropDownCalendar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CalendarCombo1.DropDownCalendar.Visible = CType(resources.GetObject("CalendarCombo1.DropDownCalendar.Visible"), Boolean)
        Me.CalendarCombo1.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.CalendarCombo1.DropDownCalendar.WeekNumbers = CType(resources.GetObject("CalendarCombo1.DropDownCalendar.WeekNumbers"), Boolean)
        Me.CalendarCombo1.DropDownCalendar.WeekRule = CType(resources.GetObject("CalendarCombo1.DropDownCalendar.WeekRule"), System.Globalization.CalendarWeekRule)
        Me.CalendarCombo1.EditStyle = Janus.Windows.CalendarCombo.EditStyle.NoArrows
        Me.ErrorProvider1.SetError(Me.CalendarCombo1, resources.GetString("CalendarCombo1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.CalendarCombo1, CType(resources.GetObject("CalendarCombo1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.CalendarCombo1, CType(resources.GetObject("CalendarCombo1.IconPadding"), Integer))
        Me.CalendarCombo1.IsNullDate = True
        Me.CalendarCombo1.Name = "CalendarCombo1"
        Me.CalendarCombo1.Office2007ColorScheme = Janus.Windows.CalendarCombo.Office2007ColorScheme.Blue
        Me.CalendarCombo1.Tag = "FechaEmision>="
        Me.CalendarCombo1.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.ErrorProvider1.SetError(Me.Label2, resources.GetString("Label2.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label2, CType(resources.GetObject("Label2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label2, CType(resources.GetObject("Label2.IconPadding"), Integer))
        Me.Label2.Name = "Label2"
        '
        'dteFecha
        '
        resources.ApplyResources(Me.dteFecha, "dteFecha")
        '
        'dteFecha.DropDownCalendar
        '
        Me.dteFecha.DropDownCalendar.AccessibleDescription = resources.GetString("dteFecha.DropDownCalendar.AccessibleDescription")
        Me.dteFecha.DropDownCalendar.AccessibleName = resources.GetString("dteFecha.DropDownCalendar.AccessibleName")
        Me.dteFecha.DropDownCalendar.Anchor = CType(resources.GetObject("dteFecha.DropDownCalendar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dteFecha.DropDownCalendar.BackgroundImage = CType(resources.GetObject("dteFecha.DropDownCalendar.BackgroundImage"), System.Drawing.Image)
        Me.dteFecha.DropDownCalendar.BackgroundImageLayout = CType(resources.GetObject("dteFecha.DropDownCalendar.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.dteFecha.DropDownCalendar.DayOfWeekAbbreviation = CType(resources.GetObject("dteFecha.DropDownCalendar.DayOfWeekAbbreviation"), Janus.Windows.CalendarCombo.DayOfWeekAbbreviation)
        Me.dteFecha.DropDownCalendar.Dock = CType(resources.GetObject("dteFecha.DropDownCalendar.Dock"), System.Windows.Forms.DockStyle)
        Me.dteFecha.DropDownCalendar.FirstDayOfWeek = CType(resources.GetObject("dteFecha.DropDownCalendar.FirstDayOfWeek"), Janus.Windows.CalendarCombo.CalendarDayOfWeek)
        Me.dteFecha.DropDownCalendar.FirstMonth = New Date(2006, 9, 1, 0, 0, 0, 0)
        Me.dteFecha.DropDownCalendar.Font = CType(resources.GetObject("dteFecha.DropDownCalendar.Font"), System.Drawing.Font)
        Me.dteFecha.DropDownCalendar.ImeMode = CType(resources.GetObject("dteFecha.DropDownCalendar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dteFecha.DropDownCalendar.Office2007ColorScheme = Janus.Windows.CalendarCombo.Office2007ColorScheme.Blue
        Me.dteFecha.DropDownCalendar.RightToLeft = CType(resources.GetObject("dteFecha.DropDownCalendar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dteFecha.DropDownCalendar.Visible = CType(resources.GetObject("dteFecha.DropDownCalendar.Visible"), Boolean)
        Me.dteFecha.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dteFecha.DropDownCalendar.WeekNumbers = CType(resources.GetObject("dteFecha.DropDownCalendar.WeekNumbers"), Boolean)
        Me.dteFecha.DropDownCalendar.WeekRule = CType(resources.GetObject("dteFecha.DropDownCalendar.WeekRule"), System.Globalization.CalendarWeekRule)
        Me.dteFecha.EditStyle = Janus.Windows.CalendarCombo.EditStyle.NoArrows
        Me.ErrorProvider1.SetError(Me.dteFecha, resources.GetString("dteFecha.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.dteFecha, CType(resources.GetObject("dteFecha.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.dteFecha, CType(resources.GetObject("dteFecha.IconPadding"), Integer))
        Me.dteFecha.IsNullDate = True
        Me.dteFecha.Name = "dteFecha"
        Me.dteFecha.Office2007ColorScheme = Janus.Windows.CalendarCombo.Office2007ColorScheme.Blue
        Me.dteFecha.Tag = "FechaEmision="
        Me.dteFecha.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        '
        'cmbEstatus
        '
        resources.ApplyResources(Me.cmbEstatus, "cmbEstatus")
        resources.ApplyResources(cmbEstatus_DesignTimeLayout, "cmbEstatus_DesignTimeLayout")
        Me.cmbEstatus.DesignTimeLayout = cmbEstatus_DesignTimeLayout
        Me.ErrorProvider1.SetError(Me.cmbEstatus, resources.GetString("cmbEstatus.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.cmbEstatus, CType(resources.GetObject("cmbEstatus.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cmbEstatus, CType(resources.GetObject("cmbEstatus.IconPadding"), Integer))
        Me.cmbEstatus.Name = "cmbEstatus"
        Me.cmbEstatus.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.cmbEstatus.SelectedIndex = -1
        Me.cmbEstatus.SelectedItem = Nothing
        Me.cmbEstatus.Tag = "Estatus"
        Me.cmbEstatus.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.ErrorProvider1.SetError(Me.Label19, resources.GetString("Label19.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label19, CType(resources.GetObject("Label19.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label19, CType(resources.GetObject("Label19.IconPadding"), Integer))
        Me.Label19.Name = "Label19"
        '
        'cmbTipoMovimiento
        '
        resources.ApplyResources(Me.cmbTipoMovimiento, "cmbTipoMovimiento")
        resources.ApplyResources(cmbTipoMovimiento_DesignTimeLayout, "cmbTipoMovimiento_DesignTimeLayout")
        Me.cmbTipoMovimiento.DesignTimeLayout = cmbTipoMovimiento_DesignTimeLayout
        Me.ErrorProvider1.SetError(Me.cmbTipoMovimiento, resources.GetString("cmbTipoMovimiento.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.cmbTipoMovimiento, CType(resources.GetObject("cmbTipoMovimiento.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cmbTipoMovimiento, CType(resources.GetObject("cmbTipoMovimiento.IconPadding"), Integer))
        Me.cmbTipoMovimiento.Name = "cmbTipoMovimiento"
        Me.cmbTipoMovimiento.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.cmbTipoMovimiento.SelectedIndex = -1
        Me.cmbTipoMovimiento.SelectedItem = Nothing
        Me.cmbTipoMovimiento.Tag = "Mov"
        Me.cmbTipoMovimiento.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.ErrorProvider1.SetError(Me.Label7, resources.GetString("Label7.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label7, CType(resources.GetObject("Label7.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label7, CType(resources.GetObject("Label7.IconPadding"), Integer))
        Me.Label7.Name = "Label7"
        '
        'txtCliente
        '
        resources.ApplyResources(Me.txtCliente, "txtCliente")
        Me.ErrorProvider1.SetError(Me.txtCliente, resources.GetString("txtCliente.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtCliente, CType(resources.GetObject("txtCliente.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtCliente, CType(resources.GetObject("txtCliente.IconPadding"), Integer))
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.txtCliente.Tag = "Cliente|Nombre"
        Me.txtCliente.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.ErrorProvider1.SetError(Me.Label3, resources.GetString("Label3.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label3, CType(resources.GetObject("Label3.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label3, CType(resources.GetObject("Label3.IconPadding"), Integer))
        Me.Label3.Name = "Label3"
        '
        'txtMovID
        '
        resources.ApplyResources(Me.txtMovID, "txtMovID")
        Me.ErrorProvider1.SetError(Me.txtMovID, resources.GetString("txtMovID.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtMovID, CType(resources.GetObject("txtMovID.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtMovID, CType(resources.GetObject("txtMovID.IconPadding"), Integer))
        Me.txtMovID.Name = "txtMovID"
        Me.txtMovID.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.txtMovID.Tag = "MovID"
        Me.txtMovID.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.ErrorProvider1.SetError(Me.Label6, resources.GetString("Label6.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label6, CType(resources.GetObject("Label6.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label6, CType(resources.GetObject("Label6.IconPadding"), Integer))
        Me.Label6.Name = "Label6"
        '
        'VentasFilterControl
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.txtMovID)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtCliente)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbEstatus)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.cmbTipoMovimiento)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CalendarCombo2)
        Me.Controls.Add(Me.CalendarCombo1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dteFecha)
        Me.Controls.Add(Me.Label1)
        Me.ErrorProvider1.SetError(Me, resources.GetString("$this.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me, CType(resources.GetObject("$this.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me, CType(resources.GetObject("$this.IconPadding"), Integer))
        Me.Name = "VentasFilterControl"
        Me.Controls.SetChildIndex(Me.buttonFrame, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.dteFecha, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.CalendarCombo1, 0)
        Me.Controls.SetChildIndex(Me.CalendarCombo2, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label7, 0)
        Me.Controls.SetChildIndex(Me.cmbTipoMovimiento, 0)
        Me.Controls.SetChildIndex(Me.Label19, 0)
        Me.Controls.SetChildIndex(Me.cmbEstatus, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.txtCliente, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.txtMovID, 0)
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEstatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTipoMovimiento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents CalendarCombo2 As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents CalendarCombo1 As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents Label2 As Label
    Friend WithEvents dteFecha As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents cmbEstatus As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents Label19 As Label
    Friend WithEvents cmbTipoMovimiento As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents Label7 As Label
    Friend WithEvents txtCliente As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtMovID As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label6 As Label
End Class
