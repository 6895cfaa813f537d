<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InventariosFilterControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InventariosFilterControl))
        Dim cmbEstatus_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbTipoMovimiento_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbAlmacen_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbAlmacenDestino_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbEstatus = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.cmbTipoMovimiento = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dteFecha = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CalendarCombo2 = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.CalendarCombo1 = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbAlmacen = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbAlmacenDestino = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMovID = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label6 = New System.Windows.Forms.Label()
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEstatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTipoMovimiento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAlmacen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAlmacenDestino, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'buttonFrame
        '
        resources.ApplyResources(Me.buttonFrame, "buttonFrame")
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'cmbEstatus
        '
        resources.ApplyResources(cmbEstatus_DesignTimeLayout, "cmbEstatus_DesignTimeLayout")
        Me.cmbEstatus.DesignTimeLayout = cmbEstatus_DesignTimeLayout
        resources.ApplyResources(Me.cmbEstatus, "cmbEstatus")
        Me.cmbEstatus.Name = "cmbEstatus"
        Me.cmbEstatus.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.cmbEstatus.SelectedIndex = -1
        Me.cmbEstatus.SelectedItem = Nothing
        Me.cmbEstatus.Tag = "Estatus"
        Me.cmbEstatus.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cmbTipoMovimiento
        '
        resources.ApplyResources(cmbTipoMovimiento_DesignTimeLayout, "cmbTipoMovimiento_DesignTimeLayout")
        Me.cmbTipoMovimiento.DesignTimeLayout = cmbTipoMovimiento_DesignTimeLayout
        resources.ApplyResources(Me.cmbTipoMovimiento, "cmbTipoMovimiento")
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
        Me.Label7.Name = "Label7"
        '
        'dteFecha
        '
        Me.dteFecha.DropDownCalendar.FirstMonth = New Date(2006, 9, 1, 0, 0, 0, 0)
        Me.dteFecha.DropDownCalendar.Office2007ColorScheme = Janus.Windows.CalendarCombo.Office2007ColorScheme.Blue
        Me.dteFecha.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dteFecha.EditStyle = Janus.Windows.CalendarCombo.EditStyle.TextBox
        Me.dteFecha.IsNullDate = True
        resources.ApplyResources(Me.dteFecha, "dteFecha")
        Me.dteFecha.Name = "dteFecha"
        Me.dteFecha.Office2007ColorScheme = Janus.Windows.CalendarCombo.Office2007ColorScheme.Blue
        Me.dteFecha.Tag = "FechaEmision="
        Me.dteFecha.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'CalendarCombo2
        '
        Me.CalendarCombo2.DropDownCalendar.FirstMonth = New Date(2006, 9, 1, 0, 0, 0, 0)
        Me.CalendarCombo2.DropDownCalendar.Office2007ColorScheme = Janus.Windows.CalendarCombo.Office2007ColorScheme.Blue
        Me.CalendarCombo2.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.CalendarCombo2.EditStyle = Janus.Windows.CalendarCombo.EditStyle.TextBox
        Me.CalendarCombo2.IsNullDate = True
        resources.ApplyResources(Me.CalendarCombo2, "CalendarCombo2")
        Me.CalendarCombo2.Name = "CalendarCombo2"
        Me.CalendarCombo2.Office2007ColorScheme = Janus.Windows.CalendarCombo.Office2007ColorScheme.Blue
        Me.CalendarCombo2.Tag = "FechaEmision<="
        Me.CalendarCombo2.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        '
        'CalendarCombo1
        '
        Me.CalendarCombo1.DropDownCalendar.FirstMonth = New Date(2006, 9, 1, 0, 0, 0, 0)
        Me.CalendarCombo1.DropDownCalendar.Office2007ColorScheme = Janus.Windows.CalendarCombo.Office2007ColorScheme.Blue
        Me.CalendarCombo1.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.CalendarCombo1.EditStyle = Janus.Windows.CalendarCombo.EditStyle.TextBox
        Me.CalendarCombo1.IsNullDate = True
        resources.ApplyResources(Me.CalendarCombo1, "CalendarCombo1")
        Me.CalendarCombo1.Name = "CalendarCombo1"
        Me.CalendarCombo1.Office2007ColorScheme = Janus.Windows.CalendarCombo.Office2007ColorScheme.Blue
        Me.CalendarCombo1.Tag = "FechaEmision>="
        Me.CalendarCombo1.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'cmbAlmacen
        '
        resources.ApplyResources(cmbAlmacen_DesignTimeLayout, "cmbAlmacen_DesignTimeLayout")
        Me.cmbAlmacen.DesignTimeLayout = cmbAlmacen_DesignTimeLayout
        resources.ApplyResources(Me.cmbAlmacen, "cmbAlmacen")
        Me.cmbAlmacen.Name = "cmbAlmacen"
        Me.cmbAlmacen.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.cmbAlmacen.SelectedIndex = -1
        Me.cmbAlmacen.SelectedItem = Nothing
        Me.cmbAlmacen.Tag = "Almacen"
        Me.cmbAlmacen.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'cmbAlmacenDestino
        '
        resources.ApplyResources(cmbAlmacenDestino_DesignTimeLayout, "cmbAlmacenDestino_DesignTimeLayout")
        Me.cmbAlmacenDestino.DesignTimeLayout = cmbAlmacenDestino_DesignTimeLayout
        resources.ApplyResources(Me.cmbAlmacenDestino, "cmbAlmacenDestino")
        Me.cmbAlmacenDestino.Name = "cmbAlmacenDestino"
        Me.cmbAlmacenDestino.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.cmbAlmacenDestino.SelectedIndex = -1
        Me.cmbAlmacenDestino.SelectedItem = Nothing
        Me.cmbAlmacenDestino.Tag = "AlmacenDestino"
        Me.cmbAlmacenDestino.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'txtMovID
        '
        resources.ApplyResources(Me.txtMovID, "txtMovID")
        Me.txtMovID.Name = "txtMovID"
        Me.txtMovID.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Blue
        Me.txtMovID.Tag = "MovID"
        Me.txtMovID.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'InventariosFilterControl
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.txtMovID)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbAlmacenDestino)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbAlmacen)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.cmbEstatus)
        Me.Controls.Add(Me.cmbTipoMovimiento)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.dteFecha)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CalendarCombo2)
        Me.Controls.Add(Me.CalendarCombo1)
        Me.Controls.Add(Me.Label2)
        Me.Name = "InventariosFilterControl"
        Me.Controls.SetChildIndex(Me.buttonFrame, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.CalendarCombo1, 0)
        Me.Controls.SetChildIndex(Me.CalendarCombo2, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.dteFecha, 0)
        Me.Controls.SetChildIndex(Me.Label7, 0)
        Me.Controls.SetChildIndex(Me.cmbTipoMovimiento, 0)
        Me.Controls.SetChildIndex(Me.cmbEstatus, 0)
        Me.Controls.SetChildIndex(Me.Label19, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.cmbAlmacen, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.cmbAlmacenDestino, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.txtMovID, 0)
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEstatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTipoMovimiento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAlmacen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAlmacenDestino, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmbEstatus As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents cmbTipoMovimiento As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dteFecha As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CalendarCombo2 As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents CalendarCombo1 As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbAlmacen As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbAlmacenDestino As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMovID As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label6 As System.Windows.Forms.Label

End Class
