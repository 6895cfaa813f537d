<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CobroDataControl
    Inherits Garnevik.PuntoVenta.Win.DataControl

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CobroDataControl))
        Dim cmbFormaPago_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.uigFormaPago = New Janus.Windows.EditControls.UIGroupBox()
        Me.opt12Meses = New Janus.Windows.EditControls.UIRadioButton()
        Me.chkFinanciamiento = New Janus.Windows.EditControls.UICheckBox()
        Me.opt6Meses = New Janus.Windows.EditControls.UIRadioButton()
        Me.opt3Meses = New Janus.Windows.EditControls.UIRadioButton()
        Me.lblSaldoPuntos = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblReferencia = New System.Windows.Forms.Label()
        Me.txtReferencia = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cmdAdd = New Janus.Windows.EditControls.UIButton()
        Me.numImporte = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbFormaPago = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.uigTotales = New Janus.Windows.EditControls.UIGroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblCuponAplicado = New System.Windows.Forms.Label()
        Me.cmdDeleteCupon = New Janus.Windows.EditControls.UIButton()
        Me.imlToolbar = New System.Windows.Forms.ImageList(Me.components)
        Me.lblCuponAplicadoTitle = New System.Windows.Forms.Label()
        Me.lblCambio = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblTotalPagado = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblTotalTicket = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblImporte5 = New System.Windows.Forms.Label()
        Me.lblFormaCobro5 = New System.Windows.Forms.Label()
        Me.lblImporte4 = New System.Windows.Forms.Label()
        Me.lblFormaCobro4 = New System.Windows.Forms.Label()
        Me.lblImporte3 = New System.Windows.Forms.Label()
        Me.lblFormaCobro3 = New System.Windows.Forms.Label()
        Me.lblImporte2 = New System.Windows.Forms.Label()
        Me.lblFormaCobro2 = New System.Windows.Forms.Label()
        Me.lblImporte1 = New System.Windows.Forms.Label()
        Me.lblFormaCobro1 = New System.Windows.Forms.Label()
        Me.cmdDelete1 = New Janus.Windows.EditControls.UIButton()
        Me.cmdDelete2 = New Janus.Windows.EditControls.UIButton()
        Me.cmdDelete3 = New Janus.Windows.EditControls.UIButton()
        Me.cmdDelete4 = New Janus.Windows.EditControls.UIButton()
        Me.cmdDelete5 = New Janus.Windows.EditControls.UIButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblPorPagar = New System.Windows.Forms.Label()
        Me.imgTotalPagado = New System.Windows.Forms.PictureBox()
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblAplicacion = New System.Windows.Forms.Label()
        Me.lblValidacion = New System.Windows.Forms.Label()
        Me.cmdApply = New Janus.Windows.EditControls.UIButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCupon = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.UiGroupBox2 = New Janus.Windows.EditControls.UIGroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uigFormaPago, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uigFormaPago.SuspendLayout()
        CType(Me.cmbFormaPago, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uigTotales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uigTotales.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.imgTotalPagado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uigFormaPago
        '
        Me.uigFormaPago.Controls.Add(Me.opt12Meses)
        Me.uigFormaPago.Controls.Add(Me.chkFinanciamiento)
        Me.uigFormaPago.Controls.Add(Me.opt6Meses)
        Me.uigFormaPago.Controls.Add(Me.opt3Meses)
        Me.uigFormaPago.Controls.Add(Me.lblSaldoPuntos)
        Me.uigFormaPago.Controls.Add(Me.Label3)
        Me.uigFormaPago.Controls.Add(Me.lblReferencia)
        Me.uigFormaPago.Controls.Add(Me.txtReferencia)
        Me.uigFormaPago.Controls.Add(Me.cmdAdd)
        Me.uigFormaPago.Controls.Add(Me.numImporte)
        Me.uigFormaPago.Controls.Add(Me.Label2)
        Me.uigFormaPago.Controls.Add(Me.cmbFormaPago)
        Me.uigFormaPago.Controls.Add(Me.Label1)
        Me.uigFormaPago.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        resources.ApplyResources(Me.uigFormaPago, "uigFormaPago")
        Me.uigFormaPago.Name = "uigFormaPago"
        '
        'opt12Meses
        '
        resources.ApplyResources(Me.opt12Meses, "opt12Meses")
        Me.opt12Meses.Name = "opt12Meses"
        '
        'chkFinanciamiento
        '
        resources.ApplyResources(Me.chkFinanciamiento, "chkFinanciamiento")
        Me.chkFinanciamiento.Name = "chkFinanciamiento"
        Me.chkFinanciamiento.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkFinanciamiento.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'opt6Meses
        '
        resources.ApplyResources(Me.opt6Meses, "opt6Meses")
        Me.opt6Meses.Name = "opt6Meses"
        '
        'opt3Meses
        '
        resources.ApplyResources(Me.opt3Meses, "opt3Meses")
        Me.opt3Meses.Name = "opt3Meses"
        '
        'lblSaldoPuntos
        '
        resources.ApplyResources(Me.lblSaldoPuntos, "lblSaldoPuntos")
        Me.lblSaldoPuntos.Name = "lblSaldoPuntos"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'lblReferencia
        '
        resources.ApplyResources(Me.lblReferencia, "lblReferencia")
        Me.lblReferencia.Name = "lblReferencia"
        '
        'txtReferencia
        '
        resources.ApplyResources(Me.txtReferencia, "txtReferencia")
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.txtReferencia.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cmdAdd
        '
        resources.ApplyResources(Me.cmdAdd, "cmdAdd")
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmdAdd.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'numImporte
        '
        Me.numImporte.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.numImporte, "numImporte")
        Me.numImporte.FormatString = "c"
        Me.numImporte.Name = "numImporte"
        Me.numImporte.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.numImporte.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numImporte.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'cmbFormaPago
        '
        Me.cmbFormaPago.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        resources.ApplyResources(cmbFormaPago_DesignTimeLayout, "cmbFormaPago_DesignTimeLayout")
        Me.cmbFormaPago.DesignTimeLayout = cmbFormaPago_DesignTimeLayout
        resources.ApplyResources(Me.cmbFormaPago, "cmbFormaPago")
        Me.cmbFormaPago.Name = "cmbFormaPago"
        Me.cmbFormaPago.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.cmbFormaPago.SelectedIndex = -1
        Me.cmbFormaPago.SelectedItem = Nothing
        Me.cmbFormaPago.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'uigTotales
        '
        Me.uigTotales.Controls.Add(Me.TableLayoutPanel1)
        Me.uigTotales.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        resources.ApplyResources(Me.uigTotales, "uigTotales")
        Me.uigTotales.Name = "uigTotales"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.lblCuponAplicado, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdDeleteCupon, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lblCuponAplicadoTitle, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lblCambio, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.lblTotalPagado, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.lblTotalTicket, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.lblImporte5, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblFormaCobro5, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblImporte4, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblFormaCobro4, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblImporte3, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblFormaCobro3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblImporte2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblFormaCobro2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblImporte1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblFormaCobro1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdDelete1, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdDelete2, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdDelete3, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdDelete4, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdDelete5, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.lblPorPagar, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.imgTotalPagado, 2, 7)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'lblCuponAplicado
        '
        Me.lblCuponAplicado.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.lblCuponAplicado, "lblCuponAplicado")
        Me.lblCuponAplicado.Name = "lblCuponAplicado"
        '
        'cmdDeleteCupon
        '
        resources.ApplyResources(Me.cmdDeleteCupon, "cmdDeleteCupon")
        Me.cmdDeleteCupon.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.ImageAndText
        Me.cmdDeleteCupon.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.cmdDeleteCupon.ImageList = Me.imlToolbar
        Me.cmdDeleteCupon.Name = "cmdDeleteCupon"
        Me.cmdDeleteCupon.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmdDeleteCupon.Tag = "5"
        Me.cmdDeleteCupon.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'imlToolbar
        '
        Me.imlToolbar.ImageStream = CType(resources.GetObject("imlToolbar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlToolbar.TransparentColor = System.Drawing.Color.Transparent
        Me.imlToolbar.Images.SetKeyName(0, "Sign 07.ico")
        Me.imlToolbar.Images.SetKeyName(1, "Alert 52.ico")
        Me.imlToolbar.Images.SetKeyName(2, "Alert 01.ico")
        '
        'lblCuponAplicadoTitle
        '
        resources.ApplyResources(Me.lblCuponAplicadoTitle, "lblCuponAplicadoTitle")
        Me.lblCuponAplicadoTitle.Name = "lblCuponAplicadoTitle"
        '
        'lblCambio
        '
        Me.lblCambio.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.lblCambio, "lblCambio")
        Me.lblCambio.ForeColor = System.Drawing.Color.Red
        Me.lblCambio.Name = "lblCambio"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'lblTotalPagado
        '
        Me.lblTotalPagado.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.lblTotalPagado, "lblTotalPagado")
        Me.lblTotalPagado.Name = "lblTotalPagado"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'lblTotalTicket
        '
        Me.lblTotalTicket.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.lblTotalTicket, "lblTotalTicket")
        Me.lblTotalTicket.Name = "lblTotalTicket"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'lblImporte5
        '
        Me.lblImporte5.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.lblImporte5, "lblImporte5")
        Me.lblImporte5.Name = "lblImporte5"
        '
        'lblFormaCobro5
        '
        Me.lblFormaCobro5.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.lblFormaCobro5, "lblFormaCobro5")
        Me.lblFormaCobro5.Name = "lblFormaCobro5"
        Me.lblFormaCobro5.Tag = "5"
        '
        'lblImporte4
        '
        Me.lblImporte4.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.lblImporte4, "lblImporte4")
        Me.lblImporte4.Name = "lblImporte4"
        '
        'lblFormaCobro4
        '
        Me.lblFormaCobro4.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.lblFormaCobro4, "lblFormaCobro4")
        Me.lblFormaCobro4.Name = "lblFormaCobro4"
        Me.lblFormaCobro4.Tag = "4"
        '
        'lblImporte3
        '
        Me.lblImporte3.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.lblImporte3, "lblImporte3")
        Me.lblImporte3.Name = "lblImporte3"
        '
        'lblFormaCobro3
        '
        Me.lblFormaCobro3.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.lblFormaCobro3, "lblFormaCobro3")
        Me.lblFormaCobro3.Name = "lblFormaCobro3"
        Me.lblFormaCobro3.Tag = "3"
        '
        'lblImporte2
        '
        Me.lblImporte2.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.lblImporte2, "lblImporte2")
        Me.lblImporte2.Name = "lblImporte2"
        '
        'lblFormaCobro2
        '
        Me.lblFormaCobro2.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.lblFormaCobro2, "lblFormaCobro2")
        Me.lblFormaCobro2.Name = "lblFormaCobro2"
        Me.lblFormaCobro2.Tag = "2"
        '
        'lblImporte1
        '
        Me.lblImporte1.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.lblImporte1, "lblImporte1")
        Me.lblImporte1.Name = "lblImporte1"
        '
        'lblFormaCobro1
        '
        resources.ApplyResources(Me.lblFormaCobro1, "lblFormaCobro1")
        Me.lblFormaCobro1.BackColor = System.Drawing.SystemColors.Control
        Me.lblFormaCobro1.Name = "lblFormaCobro1"
        Me.lblFormaCobro1.Tag = "1"
        '
        'cmdDelete1
        '
        resources.ApplyResources(Me.cmdDelete1, "cmdDelete1")
        Me.cmdDelete1.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.ImageAndText
        Me.cmdDelete1.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.cmdDelete1.ImageList = Me.imlToolbar
        Me.cmdDelete1.Name = "cmdDelete1"
        Me.cmdDelete1.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmdDelete1.Tag = "1"
        Me.cmdDelete1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmdDelete2
        '
        resources.ApplyResources(Me.cmdDelete2, "cmdDelete2")
        Me.cmdDelete2.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.ImageAndText
        Me.cmdDelete2.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.cmdDelete2.ImageList = Me.imlToolbar
        Me.cmdDelete2.Name = "cmdDelete2"
        Me.cmdDelete2.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmdDelete2.Tag = "2"
        Me.cmdDelete2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmdDelete3
        '
        resources.ApplyResources(Me.cmdDelete3, "cmdDelete3")
        Me.cmdDelete3.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.ImageAndText
        Me.cmdDelete3.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.cmdDelete3.ImageList = Me.imlToolbar
        Me.cmdDelete3.Name = "cmdDelete3"
        Me.cmdDelete3.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmdDelete3.Tag = "3"
        Me.cmdDelete3.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmdDelete4
        '
        resources.ApplyResources(Me.cmdDelete4, "cmdDelete4")
        Me.cmdDelete4.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.ImageAndText
        Me.cmdDelete4.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.cmdDelete4.ImageList = Me.imlToolbar
        Me.cmdDelete4.Name = "cmdDelete4"
        Me.cmdDelete4.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmdDelete4.Tag = "4"
        Me.cmdDelete4.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmdDelete5
        '
        resources.ApplyResources(Me.cmdDelete5, "cmdDelete5")
        Me.cmdDelete5.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.ImageAndText
        Me.cmdDelete5.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.cmdDelete5.ImageList = Me.imlToolbar
        Me.cmdDelete5.Name = "cmdDelete5"
        Me.cmdDelete5.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmdDelete5.Tag = "5"
        Me.cmdDelete5.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'lblPorPagar
        '
        Me.lblPorPagar.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.lblPorPagar, "lblPorPagar")
        Me.lblPorPagar.ForeColor = System.Drawing.Color.Blue
        Me.lblPorPagar.Name = "lblPorPagar"
        '
        'imgTotalPagado
        '
        resources.ApplyResources(Me.imgTotalPagado, "imgTotalPagado")
        Me.imgTotalPagado.Image = My.Resources.Resources.untitled
        Me.imgTotalPagado.Name = "imgTotalPagado"
        Me.imgTotalPagado.TabStop = False
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Controls.Add(Me.lblAplicacion)
        Me.UiGroupBox1.Controls.Add(Me.lblValidacion)
        Me.UiGroupBox1.Controls.Add(Me.cmdApply)
        Me.UiGroupBox1.Controls.Add(Me.Label5)
        Me.UiGroupBox1.Controls.Add(Me.txtCupon)
        Me.UiGroupBox1.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        resources.ApplyResources(Me.UiGroupBox1, "UiGroupBox1")
        Me.UiGroupBox1.Name = "UiGroupBox1"
        '
        'lblAplicacion
        '
        resources.ApplyResources(Me.lblAplicacion, "lblAplicacion")
        Me.lblAplicacion.Name = "lblAplicacion"
        '
        'lblValidacion
        '
        resources.ApplyResources(Me.lblValidacion, "lblValidacion")
        Me.lblValidacion.Name = "lblValidacion"
        '
        'cmdApply
        '
        resources.ApplyResources(Me.cmdApply, "cmdApply")
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmdApply.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'txtCupon
        '
        resources.ApplyResources(Me.txtCupon, "txtCupon")
        Me.txtCupon.Name = "txtCupon"
        Me.txtCupon.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.txtCupon.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtCupon.Tag = "cupon"
        Me.txtCupon.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'UiGroupBox2
        '
        Me.UiGroupBox2.Controls.Add(Me.PictureBox1)
        Me.UiGroupBox2.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        resources.ApplyResources(Me.UiGroupBox2, "UiGroupBox2")
        Me.UiGroupBox2.Name = "UiGroupBox2"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'BackgroundWorker1
        '
        '
        'BackgroundWorker2
        '
        '
        'CobroDataControl
        '
        Me.Controls.Add(Me.UiGroupBox2)
        Me.Controls.Add(Me.UiGroupBox1)
        Me.Controls.Add(Me.uigTotales)
        Me.Controls.Add(Me.uigFormaPago)
        Me.Name = "CobroDataControl"
        resources.ApplyResources(Me, "$this")
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uigFormaPago, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uigFormaPago.ResumeLayout(False)
        Me.uigFormaPago.PerformLayout()
        CType(Me.cmbFormaPago, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uigTotales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uigTotales.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.imgTotalPagado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.UiGroupBox1.PerformLayout()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uigFormaPago As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbFormaPago As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents uigTotales As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblFormaCobro1 As System.Windows.Forms.Label
    Friend WithEvents lblCambio As System.Windows.Forms.Label
    Friend WithEvents lblTotalPagado As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblTotalTicket As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblImporte5 As System.Windows.Forms.Label
    Friend WithEvents lblFormaCobro5 As System.Windows.Forms.Label
    Friend WithEvents lblImporte4 As System.Windows.Forms.Label
    Friend WithEvents lblFormaCobro4 As System.Windows.Forms.Label
    Friend WithEvents lblImporte3 As System.Windows.Forms.Label
    Friend WithEvents lblFormaCobro3 As System.Windows.Forms.Label
    Friend WithEvents lblImporte2 As System.Windows.Forms.Label
    Friend WithEvents lblFormaCobro2 As System.Windows.Forms.Label
    Friend WithEvents lblImporte1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numImporte As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents cmdAdd As Janus.Windows.EditControls.UIButton
    Friend WithEvents lblReferencia As System.Windows.Forms.Label
    Friend WithEvents txtReferencia As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents lblSaldoPuntos As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdDelete1 As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdDelete5 As Janus.Windows.EditControls.UIButton
    Friend WithEvents imlToolbar As System.Windows.Forms.ImageList
    Friend WithEvents cmdDelete4 As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdDelete3 As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdDelete2 As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblPorPagar As System.Windows.Forms.Label
    Friend WithEvents cmdApply As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCupon As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents lblValidacion As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents opt12Meses As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents chkFinanciamiento As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents opt6Meses As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents opt3Meses As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents UiGroupBox2 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents lblAplicacion As System.Windows.Forms.Label
    Friend WithEvents lblCuponAplicadoTitle As System.Windows.Forms.Label
    Friend WithEvents cmdDeleteCupon As Janus.Windows.EditControls.UIButton
    Friend WithEvents lblCuponAplicado As System.Windows.Forms.Label
    Friend WithEvents imgTotalPagado As System.Windows.Forms.PictureBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
End Class
