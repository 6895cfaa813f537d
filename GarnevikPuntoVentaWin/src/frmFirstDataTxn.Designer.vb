<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFirstDataTxn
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
        Me.components = New System.ComponentModel.Container
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox
        Me.lblReferencia = New System.Windows.Forms.Label
        Me.lblMonto = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblNumAutorizacion = New System.Windows.Forms.Label
        Me.lblTarjetahabiente = New System.Windows.Forms.Label
        Me.lblPan = New System.Windows.Forms.Label
        Me.lblFechaHora = New System.Windows.Forms.Label
        Me.lblTerminalID = New System.Windows.Forms.Label
        Me.lblAfiliacion = New System.Windows.Forms.Label
        Me.lblBanco = New System.Windows.Forms.Label
        Me.lblResultado = New System.Windows.Forms.Label
        Me.lblOperacion = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblEMVAID = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.lblEMVAppLabel = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblEMVARQC = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lblEMVTC = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.lblEMVTSI = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.UiTab1 = New Janus.Windows.UI.Tab.UITab
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage
        Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage
        Me.lblMerchID = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblProsaBDU = New System.Windows.Forms.Label
        Me.lblInfoAdquiriente = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.lblPinpadSN = New System.Windows.Forms.Label
        Me.lblAppName = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.buttonFrame = New Janus.Windows.EditControls.UIGroupBox
        Me.cmdPrint = New Janus.Windows.EditControls.UIButton
        Me.cmdCancelar = New Janus.Windows.EditControls.UIButton
        Me.cmdAceptar = New Janus.Windows.EditControls.UIButton
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTab1.SuspendLayout()
        Me.UiTabPage1.SuspendLayout()
        Me.UiTabPage2.SuspendLayout()
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.buttonFrame.SuspendLayout()
        Me.SuspendLayout()
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.DocumentName = "Última transacción FD"
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.DarkBlue
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Controls.Add(Me.lblReferencia)
        Me.UiGroupBox1.Controls.Add(Me.lblMonto)
        Me.UiGroupBox1.Controls.Add(Me.Label12)
        Me.UiGroupBox1.Controls.Add(Me.lblNumAutorizacion)
        Me.UiGroupBox1.Controls.Add(Me.lblTarjetahabiente)
        Me.UiGroupBox1.Controls.Add(Me.lblPan)
        Me.UiGroupBox1.Controls.Add(Me.lblFechaHora)
        Me.UiGroupBox1.Controls.Add(Me.lblTerminalID)
        Me.UiGroupBox1.Controls.Add(Me.lblAfiliacion)
        Me.UiGroupBox1.Controls.Add(Me.lblBanco)
        Me.UiGroupBox1.Controls.Add(Me.lblResultado)
        Me.UiGroupBox1.Controls.Add(Me.lblOperacion)
        Me.UiGroupBox1.Controls.Add(Me.Label11)
        Me.UiGroupBox1.Controls.Add(Me.Label10)
        Me.UiGroupBox1.Controls.Add(Me.Label9)
        Me.UiGroupBox1.Controls.Add(Me.Label8)
        Me.UiGroupBox1.Controls.Add(Me.Label7)
        Me.UiGroupBox1.Controls.Add(Me.Label6)
        Me.UiGroupBox1.Controls.Add(Me.Label4)
        Me.UiGroupBox1.Controls.Add(Me.Label3)
        Me.UiGroupBox1.Controls.Add(Me.Label2)
        Me.UiGroupBox1.Controls.Add(Me.Label1)
        Me.UiGroupBox1.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        Me.UiGroupBox1.Location = New System.Drawing.Point(13, 12)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.DarkBlue
        Me.UiGroupBox1.Size = New System.Drawing.Size(444, 291)
        Me.UiGroupBox1.TabIndex = 0
        Me.UiGroupBox1.Text = "Información de la transacción"
        Me.UiGroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'lblReferencia
        '
        Me.lblReferencia.AutoSize = True
        Me.lblReferencia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReferencia.Location = New System.Drawing.Point(125, 266)
        Me.lblReferencia.Name = "lblReferencia"
        Me.lblReferencia.Size = New System.Drawing.Size(51, 13)
        Me.lblReferencia.TabIndex = 20
        Me.lblReferencia.Text = "Label12"
        '
        'lblMonto
        '
        Me.lblMonto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonto.Location = New System.Drawing.Point(366, 32)
        Me.lblMonto.Name = "lblMonto"
        Me.lblMonto.Size = New System.Drawing.Size(75, 13)
        Me.lblMonto.TabIndex = 22
        Me.lblMonto.Text = "Label12"
        Me.lblMonto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(277, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(92, 13)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "Monto : "
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNumAutorizacion
        '
        Me.lblNumAutorizacion.AutoSize = True
        Me.lblNumAutorizacion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumAutorizacion.Location = New System.Drawing.Point(125, 240)
        Me.lblNumAutorizacion.Name = "lblNumAutorizacion"
        Me.lblNumAutorizacion.Size = New System.Drawing.Size(51, 13)
        Me.lblNumAutorizacion.TabIndex = 19
        Me.lblNumAutorizacion.Text = "Label12"
        '
        'lblTarjetahabiente
        '
        Me.lblTarjetahabiente.AutoSize = True
        Me.lblTarjetahabiente.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTarjetahabiente.Location = New System.Drawing.Point(124, 214)
        Me.lblTarjetahabiente.Name = "lblTarjetahabiente"
        Me.lblTarjetahabiente.Size = New System.Drawing.Size(51, 13)
        Me.lblTarjetahabiente.TabIndex = 18
        Me.lblTarjetahabiente.Text = "Label12"
        '
        'lblPan
        '
        Me.lblPan.AutoSize = True
        Me.lblPan.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPan.Location = New System.Drawing.Point(125, 188)
        Me.lblPan.Name = "lblPan"
        Me.lblPan.Size = New System.Drawing.Size(51, 13)
        Me.lblPan.TabIndex = 17
        Me.lblPan.Text = "Label12"
        '
        'lblFechaHora
        '
        Me.lblFechaHora.AutoSize = True
        Me.lblFechaHora.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFechaHora.Location = New System.Drawing.Point(125, 162)
        Me.lblFechaHora.Name = "lblFechaHora"
        Me.lblFechaHora.Size = New System.Drawing.Size(51, 13)
        Me.lblFechaHora.TabIndex = 16
        Me.lblFechaHora.Text = "Label12"
        '
        'lblTerminalID
        '
        Me.lblTerminalID.AutoSize = True
        Me.lblTerminalID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTerminalID.Location = New System.Drawing.Point(125, 136)
        Me.lblTerminalID.Name = "lblTerminalID"
        Me.lblTerminalID.Size = New System.Drawing.Size(51, 13)
        Me.lblTerminalID.TabIndex = 15
        Me.lblTerminalID.Text = "Label12"
        '
        'lblAfiliacion
        '
        Me.lblAfiliacion.AutoSize = True
        Me.lblAfiliacion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAfiliacion.Location = New System.Drawing.Point(125, 110)
        Me.lblAfiliacion.Name = "lblAfiliacion"
        Me.lblAfiliacion.Size = New System.Drawing.Size(51, 13)
        Me.lblAfiliacion.TabIndex = 14
        Me.lblAfiliacion.Text = "Label12"
        '
        'lblBanco
        '
        Me.lblBanco.AutoSize = True
        Me.lblBanco.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBanco.Location = New System.Drawing.Point(125, 84)
        Me.lblBanco.Name = "lblBanco"
        Me.lblBanco.Size = New System.Drawing.Size(51, 13)
        Me.lblBanco.TabIndex = 13
        Me.lblBanco.Text = "Label12"
        '
        'lblResultado
        '
        Me.lblResultado.AutoSize = True
        Me.lblResultado.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResultado.Location = New System.Drawing.Point(125, 58)
        Me.lblResultado.Name = "lblResultado"
        Me.lblResultado.Size = New System.Drawing.Size(51, 13)
        Me.lblResultado.TabIndex = 12
        Me.lblResultado.Text = "Label12"
        '
        'lblOperacion
        '
        Me.lblOperacion.AutoSize = True
        Me.lblOperacion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOperacion.Location = New System.Drawing.Point(124, 32)
        Me.lblOperacion.Name = "lblOperacion"
        Me.lblOperacion.Size = New System.Drawing.Size(51, 13)
        Me.lblOperacion.TabIndex = 11
        Me.lblOperacion.Text = "Label12"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(19, 266)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(106, 13)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Referencia : "
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(19, 240)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(106, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Num. Autorización : "
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(19, 214)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(106, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Tarjetahabiente : "
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(19, 188)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(106, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Tarjeta : "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(19, 162)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Fecha y Hora : "
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(19, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(106, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Terminal ID : "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(19, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Afiliación : "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(19, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Banco : "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(19, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Resultado : "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(19, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Operación : "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEMVAID
        '
        Me.lblEMVAID.AutoSize = True
        Me.lblEMVAID.BackColor = System.Drawing.Color.Transparent
        Me.lblEMVAID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEMVAID.Location = New System.Drawing.Point(124, 14)
        Me.lblEMVAID.Name = "lblEMVAID"
        Me.lblEMVAID.Size = New System.Drawing.Size(51, 13)
        Me.lblEMVAID.TabIndex = 11
        Me.lblEMVAID.Text = "Label12"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(18, 14)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(106, 13)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "EMV AID : "
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEMVAppLabel
        '
        Me.lblEMVAppLabel.AutoSize = True
        Me.lblEMVAppLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblEMVAppLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEMVAppLabel.Location = New System.Drawing.Point(125, 40)
        Me.lblEMVAppLabel.Name = "lblEMVAppLabel"
        Me.lblEMVAppLabel.Size = New System.Drawing.Size(51, 13)
        Me.lblEMVAppLabel.TabIndex = 13
        Me.lblEMVAppLabel.Text = "Label12"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(19, 40)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(106, 13)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "EMV App Label : "
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEMVARQC
        '
        Me.lblEMVARQC.AutoSize = True
        Me.lblEMVARQC.BackColor = System.Drawing.Color.Transparent
        Me.lblEMVARQC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEMVARQC.Location = New System.Drawing.Point(125, 66)
        Me.lblEMVARQC.Name = "lblEMVARQC"
        Me.lblEMVARQC.Size = New System.Drawing.Size(51, 13)
        Me.lblEMVARQC.TabIndex = 15
        Me.lblEMVARQC.Text = "Label12"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(19, 66)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(106, 13)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "EMV ARQC : "
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEMVTC
        '
        Me.lblEMVTC.AutoSize = True
        Me.lblEMVTC.BackColor = System.Drawing.Color.Transparent
        Me.lblEMVTC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEMVTC.Location = New System.Drawing.Point(125, 92)
        Me.lblEMVTC.Name = "lblEMVTC"
        Me.lblEMVTC.Size = New System.Drawing.Size(51, 13)
        Me.lblEMVTC.TabIndex = 17
        Me.lblEMVTC.Text = "Label12"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(19, 92)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(106, 13)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "EMV TC : "
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEMVTSI
        '
        Me.lblEMVTSI.AutoSize = True
        Me.lblEMVTSI.BackColor = System.Drawing.Color.Transparent
        Me.lblEMVTSI.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEMVTSI.Location = New System.Drawing.Point(125, 118)
        Me.lblEMVTSI.Name = "lblEMVTSI"
        Me.lblEMVTSI.Size = New System.Drawing.Size(51, 13)
        Me.lblEMVTSI.TabIndex = 19
        Me.lblEMVTSI.Text = "Label12"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(19, 118)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(106, 13)
        Me.Label19.TabIndex = 18
        Me.Label19.Text = "EMV TSI : "
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'UiTab1
        '
        Me.UiTab1.Location = New System.Drawing.Point(13, 309)
        Me.UiTab1.Name = "UiTab1"
        Me.UiTab1.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.DarkBlue
        Me.UiTab1.Size = New System.Drawing.Size(444, 172)
        Me.UiTab1.TabIndex = 23
        Me.UiTab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage1, Me.UiTabPage2})
        Me.UiTab1.VisualStyle = Janus.Windows.UI.Tab.TabVisualStyle.Office2007
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.lblEMVTSI)
        Me.UiTabPage1.Controls.Add(Me.Label19)
        Me.UiTabPage1.Controls.Add(Me.Label31)
        Me.UiTabPage1.Controls.Add(Me.lblEMVTC)
        Me.UiTabPage1.Controls.Add(Me.lblEMVAID)
        Me.UiTabPage1.Controls.Add(Me.Label17)
        Me.UiTabPage1.Controls.Add(Me.Label13)
        Me.UiTabPage1.Controls.Add(Me.lblEMVARQC)
        Me.UiTabPage1.Controls.Add(Me.lblEMVAppLabel)
        Me.UiTabPage1.Controls.Add(Me.Label15)
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(442, 150)
        Me.UiTabPage1.TabStop = True
        Me.UiTabPage1.Text = "EMV"
        '
        'UiTabPage2
        '
        Me.UiTabPage2.Controls.Add(Me.lblMerchID)
        Me.UiTabPage2.Controls.Add(Me.Label14)
        Me.UiTabPage2.Controls.Add(Me.Label16)
        Me.UiTabPage2.Controls.Add(Me.lblProsaBDU)
        Me.UiTabPage2.Controls.Add(Me.lblInfoAdquiriente)
        Me.UiTabPage2.Controls.Add(Me.Label21)
        Me.UiTabPage2.Controls.Add(Me.Label22)
        Me.UiTabPage2.Controls.Add(Me.lblPinpadSN)
        Me.UiTabPage2.Controls.Add(Me.lblAppName)
        Me.UiTabPage2.Controls.Add(Me.Label25)
        Me.UiTabPage2.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage2.Name = "UiTabPage2"
        Me.UiTabPage2.Size = New System.Drawing.Size(442, 150)
        Me.UiTabPage2.TabStop = True
        Me.UiTabPage2.Text = "Adicional"
        '
        'lblMerchID
        '
        Me.lblMerchID.AutoSize = True
        Me.lblMerchID.BackColor = System.Drawing.Color.Transparent
        Me.lblMerchID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMerchID.Location = New System.Drawing.Point(125, 118)
        Me.lblMerchID.Name = "lblMerchID"
        Me.lblMerchID.Size = New System.Drawing.Size(51, 13)
        Me.lblMerchID.TabIndex = 29
        Me.lblMerchID.Text = "Label12"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(19, 118)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(106, 13)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "Merch ID : "
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(18, 14)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(106, 13)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = "Info Adquiriente : "
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblProsaBDU
        '
        Me.lblProsaBDU.AutoSize = True
        Me.lblProsaBDU.BackColor = System.Drawing.Color.Transparent
        Me.lblProsaBDU.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProsaBDU.Location = New System.Drawing.Point(125, 92)
        Me.lblProsaBDU.Name = "lblProsaBDU"
        Me.lblProsaBDU.Size = New System.Drawing.Size(51, 13)
        Me.lblProsaBDU.TabIndex = 27
        Me.lblProsaBDU.Text = "Label12"
        '
        'lblInfoAdquiriente
        '
        Me.lblInfoAdquiriente.AutoSize = True
        Me.lblInfoAdquiriente.BackColor = System.Drawing.Color.Transparent
        Me.lblInfoAdquiriente.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoAdquiriente.Location = New System.Drawing.Point(124, 14)
        Me.lblInfoAdquiriente.Name = "lblInfoAdquiriente"
        Me.lblInfoAdquiriente.Size = New System.Drawing.Size(51, 13)
        Me.lblInfoAdquiriente.TabIndex = 21
        Me.lblInfoAdquiriente.Text = "Label12"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(19, 92)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(106, 13)
        Me.Label21.TabIndex = 26
        Me.Label21.Text = "Prosa BDU : "
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(19, 40)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(106, 13)
        Me.Label22.TabIndex = 22
        Me.Label22.Text = "AppName : "
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPinpadSN
        '
        Me.lblPinpadSN.AutoSize = True
        Me.lblPinpadSN.BackColor = System.Drawing.Color.Transparent
        Me.lblPinpadSN.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPinpadSN.Location = New System.Drawing.Point(125, 66)
        Me.lblPinpadSN.Name = "lblPinpadSN"
        Me.lblPinpadSN.Size = New System.Drawing.Size(51, 13)
        Me.lblPinpadSN.TabIndex = 25
        Me.lblPinpadSN.Text = "Label12"
        '
        'lblAppName
        '
        Me.lblAppName.AutoSize = True
        Me.lblAppName.BackColor = System.Drawing.Color.Transparent
        Me.lblAppName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppName.Location = New System.Drawing.Point(125, 40)
        Me.lblAppName.Name = "lblAppName"
        Me.lblAppName.Size = New System.Drawing.Size(51, 13)
        Me.lblAppName.TabIndex = 23
        Me.lblAppName.Text = "Label12"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(19, 66)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(106, 13)
        Me.Label25.TabIndex = 24
        Me.Label25.Text = "Pinpad SN : "
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'buttonFrame
        '
        Me.buttonFrame.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.Form
        Me.buttonFrame.Controls.Add(Me.cmdPrint)
        Me.buttonFrame.Controls.Add(Me.cmdCancelar)
        Me.buttonFrame.Controls.Add(Me.cmdAceptar)
        Me.buttonFrame.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.buttonFrame.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
        Me.buttonFrame.Location = New System.Drawing.Point(0, 528)
        Me.buttonFrame.Name = "buttonFrame"
        Me.buttonFrame.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.DarkBlue
        Me.buttonFrame.Size = New System.Drawing.Size(470, 49)
        Me.buttonFrame.TabIndex = 24
        Me.buttonFrame.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint.Location = New System.Drawing.Point(11, 13)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.DarkBlue
        Me.cmdPrint.Size = New System.Drawing.Size(68, 24)
        Me.cmdPrint.TabIndex = 3
        Me.cmdPrint.TabStop = False
        Me.cmdPrint.Text = "Imprimir"
        Me.cmdPrint.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(389, 14)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.DarkBlue
        Me.cmdCancelar.Size = New System.Drawing.Size(69, 24)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "Cancelar"
        Me.cmdCancelar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.Location = New System.Drawing.Point(315, 14)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.DarkBlue
        Me.cmdAceptar.Size = New System.Drawing.Size(68, 24)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "Aceptar"
        Me.cmdAceptar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'frmFirstDataTxn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 577)
        Me.Controls.Add(Me.buttonFrame)
        Me.Controls.Add(Me.UiTab1)
        Me.Controls.Add(Me.UiGroupBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFirstDataTxn"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Última transacción First Data"
        Me.TopMost = True
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.UiGroupBox1.PerformLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTab1.ResumeLayout(False)
        Me.UiTabPage1.ResumeLayout(False)
        Me.UiTabPage1.PerformLayout()
        Me.UiTabPage2.ResumeLayout(False)
        Me.UiTabPage2.PerformLayout()
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.buttonFrame.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblReferencia As System.Windows.Forms.Label
    Friend WithEvents lblNumAutorizacion As System.Windows.Forms.Label
    Friend WithEvents lblTarjetahabiente As System.Windows.Forms.Label
    Friend WithEvents lblPan As System.Windows.Forms.Label
    Friend WithEvents lblFechaHora As System.Windows.Forms.Label
    Friend WithEvents lblTerminalID As System.Windows.Forms.Label
    Friend WithEvents lblAfiliacion As System.Windows.Forms.Label
    Friend WithEvents lblBanco As System.Windows.Forms.Label
    Friend WithEvents lblResultado As System.Windows.Forms.Label
    Friend WithEvents lblOperacion As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents UiTab1 As Janus.Windows.UI.Tab.UITab
    Friend WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents lblEMVTSI As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents lblEMVTC As System.Windows.Forms.Label
    Friend WithEvents lblEMVAID As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblEMVARQC As System.Windows.Forms.Label
    Friend WithEvents lblEMVAppLabel As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents UiTabPage2 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents lblMerchID As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblProsaBDU As System.Windows.Forms.Label
    Friend WithEvents lblInfoAdquiriente As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblPinpadSN As System.Windows.Forms.Label
    Friend WithEvents lblAppName As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lblMonto As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents buttonFrame As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents cmdPrint As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdCancelar As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdAceptar As Janus.Windows.EditControls.UIButton
End Class
