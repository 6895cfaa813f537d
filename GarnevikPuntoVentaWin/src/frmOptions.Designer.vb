Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Dim UiComboBoxItem1 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UiComboBoxItem2 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UiComboBoxItem3 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UiComboBoxItem4 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim cmbSucursal_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.buttonFrame = New Janus.Windows.EditControls.UIGroupBox()
        Me.btnHelp = New Janus.Windows.EditControls.UIButton()
        Me.btnCancel = New Janus.Windows.EditControls.UIButton()
        Me.btnOK = New Janus.Windows.EditControls.UIButton()
        Me.mReportsBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.mHelpFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.tabOptions = New Janus.Windows.UI.Tab.UITab()
        Me.tabConnection = New Janus.Windows.UI.Tab.UITabPage()
        Me.UiGroupBox2 = New Janus.Windows.EditControls.UIGroupBox()
        Me.cmbCultures = New Janus.Windows.EditControls.UIComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.grpError = New Janus.Windows.EditControls.UIGroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.grpVisualization = New Janus.Windows.EditControls.UIGroupBox()
        Me.chkLoadPanelsFromSettings = New Janus.Windows.EditControls.UICheckBox()
        Me.chkLoadMenusFromSettings = New Janus.Windows.EditControls.UICheckBox()
        Me.chkLoadGridsFromSettings = New Janus.Windows.EditControls.UICheckBox()
        Me.grpPaths = New Janus.Windows.EditControls.UIGroupBox()
        Me.txtLoyaltyWebServiceURL = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmdHelpPath = New Janus.Windows.EditControls.UIButton()
        Me.cmdReportPath = New Janus.Windows.EditControls.UIButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtHelpPath = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtReportsPath = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.grpConnectionMode = New Janus.Windows.EditControls.UIGroupBox()
        Me.cmbDatabase = New Janus.Windows.EditControls.UIComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtWebService = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.optRemoto = New Janus.Windows.EditControls.UIRadioButton()
        Me.optLocal = New Janus.Windows.EditControls.UIRadioButton()
        Me.tabBehaivor = New Janus.Windows.UI.Tab.UITabPage()
        Me.grpExportExcel = New Janus.Windows.EditControls.UIGroupBox()
        Me.chkExcelIncludeHeaders = New Janus.Windows.EditControls.UICheckBox()
        Me.chkExcelIncludeChildTables = New Janus.Windows.EditControls.UICheckBox()
        Me.chkExcelIncludeCollapsed = New Janus.Windows.EditControls.UICheckBox()
        Me.chkExcelIncludeFormat = New Janus.Windows.EditControls.UICheckBox()
        Me.grpDataForms = New Janus.Windows.EditControls.UIGroupBox()
        Me.chkShowBalloons = New Janus.Windows.EditControls.UICheckBox()
        Me.chkPromptSaveAtCancel = New Janus.Windows.EditControls.UICheckBox()
        Me.grpFilters = New Janus.Windows.EditControls.UIGroupBox()
        Me.chkCloseFilterAtSearch = New Janus.Windows.EditControls.UICheckBox()
        Me.chkShowHiddenFilters = New Janus.Windows.EditControls.UICheckBox()
        Me.chkSerializeFilters = New Janus.Windows.EditControls.UICheckBox()
        Me.tabEmail = New Janus.Windows.UI.Tab.UITabPage()
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox()
        Me.numSMTPPort = New Janus.Windows.GridEX.EditControls.IntegerUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSMTPCC = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtSMTPPassword = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtSMTPAccount = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtSMTPServer = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.tabPos = New Janus.Windows.UI.Tab.UITabPage()
        Me.grpFormats = New Janus.Windows.EditControls.UIGroupBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtReporteNota = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtReporteCompra = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtReporteDevolucion = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtReportePedido = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtReporteCotizacion = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtReporteFactura = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.grpPrint = New Janus.Windows.EditControls.UIGroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkAskCopies = New Janus.Windows.EditControls.UICheckBox()
        Me.numTickets = New Janus.Windows.GridEX.EditControls.IntegerUpDown()
        Me.numNoPartidas = New Janus.Windows.GridEX.EditControls.IntegerUpDown()
        Me.grpStation = New Janus.Windows.EditControls.UIGroupBox()
        Me.chkConfirmaRedencion = New Janus.Windows.EditControls.UICheckBox()
        Me.cmbListaPrecios = New Janus.Windows.EditControls.UIComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCtaDinero = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.numEstacion = New Janus.Windows.GridEX.EditControls.IntegerUpDown()
        Me.grpPOSType = New Janus.Windows.EditControls.UIGroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmdRefreshData = New Janus.Windows.EditControls.UIButton()
        Me.cmbSucursal = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.optFranquicia = New Janus.Windows.EditControls.UIRadioButton()
        Me.optSucursal = New Janus.Windows.EditControls.UIRadioButton()
        Me.txtFranchiseWebServiceURL = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtClienteGarnevik = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.tabBankIntegration = New Janus.Windows.UI.Tab.UITabPage()
        Me.grpFirstData = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblTimeout = New System.Windows.Forms.Label()
        Me.cmdFirstDataComponent = New Janus.Windows.EditControls.UIButton()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.IntegerUpDown3 = New Janus.Windows.GridEX.EditControls.IntegerUpDown()
        Me.txtFDSComp = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.IntegerUpDown2 = New Janus.Windows.GridEX.EditControls.IntegerUpDown()
        Me.UiGroupBox5 = New Janus.Windows.EditControls.UIGroupBox()
        Me.cmbIntegracion = New Janus.Windows.EditControls.UIComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.grpBancomer = New Janus.Windows.EditControls.UIGroupBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblKeysNoLoaded = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cmdLoadKeys = New Janus.Windows.EditControls.UIButton()
        Me.IntegerUpDown1 = New Janus.Windows.GridEX.EditControls.IntegerUpDown()
        Me.lblKeysLoaded = New System.Windows.Forms.Label()
        Me.grpVerifone = New Janus.Windows.EditControls.UIGroupBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lblPinpadInitialized = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtPaywarePCClientID = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.chkPinpadGift = New Janus.Windows.EditControls.UICheckBox()
        Me.txtPaywarePCPort = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.chkPinpadEBT = New Janus.Windows.EditControls.UICheckBox()
        Me.txtPaywarePCIP = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.chkPinpadDebit = New Janus.Windows.EditControls.UICheckBox()
        Me.chkPinPadCredit = New Janus.Windows.EditControls.UICheckBox()
        Me.txtPinpadPort = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtPinpadIP = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.FirstDataDialog = New System.Windows.Forms.OpenFileDialog()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.buttonFrame.SuspendLayout()
        CType(Me.tabOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabOptions.SuspendLayout()
        Me.tabConnection.SuspendLayout()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox2.SuspendLayout()
        CType(Me.grpError, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpError.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpVisualization, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpVisualization.SuspendLayout()
        CType(Me.grpPaths, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPaths.SuspendLayout()
        CType(Me.grpConnectionMode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpConnectionMode.SuspendLayout()
        Me.tabBehaivor.SuspendLayout()
        CType(Me.grpExportExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpExportExcel.SuspendLayout()
        CType(Me.grpDataForms, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDataForms.SuspendLayout()
        CType(Me.grpFilters, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFilters.SuspendLayout()
        Me.tabEmail.SuspendLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        Me.tabPos.SuspendLayout()
        CType(Me.grpFormats, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFormats.SuspendLayout()
        CType(Me.grpPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPrint.SuspendLayout()
        CType(Me.grpStation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpStation.SuspendLayout()
        CType(Me.grpPOSType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPOSType.SuspendLayout()
        CType(Me.cmbSucursal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBankIntegration.SuspendLayout()
        CType(Me.grpFirstData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFirstData.SuspendLayout()
        CType(Me.UiGroupBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox5.SuspendLayout()
        CType(Me.grpBancomer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBancomer.SuspendLayout()
        CType(Me.grpVerifone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpVerifone.SuspendLayout()
        Me.SuspendLayout()
        '
        'OfficeFormAdorner1
        '
        resources.ApplyResources(Me.OfficeFormAdorner1, "OfficeFormAdorner1")
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'buttonFrame
        '
        Me.buttonFrame.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.Panel
        Me.buttonFrame.Controls.Add(Me.btnHelp)
        Me.buttonFrame.Controls.Add(Me.btnCancel)
        Me.buttonFrame.Controls.Add(Me.btnOK)
        resources.ApplyResources(Me.buttonFrame, "buttonFrame")
        Me.buttonFrame.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
        Me.buttonFrame.Name = "buttonFrame"
        Me.buttonFrame.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.buttonFrame.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.btnHelp.TabStop = False
        Me.btnHelp.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.btnCancel.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.btnOK.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'mReportsBrowserDialog
        '
        resources.ApplyResources(Me.mReportsBrowserDialog, "mReportsBrowserDialog")
        '
        'mHelpFileDialog
        '
        Me.mHelpFileDialog.DefaultExt = "chm"
        Me.mHelpFileDialog.FileName = "PuntoVenta.chm"
        resources.ApplyResources(Me.mHelpFileDialog, "mHelpFileDialog")
        Me.mHelpFileDialog.RestoreDirectory = True
        '
        'tabOptions
        '
        resources.ApplyResources(Me.tabOptions, "tabOptions")
        Me.tabOptions.Name = "tabOptions"
        Me.tabOptions.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.tabOptions.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.tabConnection, Me.tabBehaivor, Me.tabEmail, Me.tabPos, Me.tabBankIntegration})
        Me.tabOptions.VisualStyle = Janus.Windows.UI.Tab.TabVisualStyle.VS2005
        '
        'tabConnection
        '
        Me.tabConnection.Controls.Add(Me.UiGroupBox2)
        Me.tabConnection.Controls.Add(Me.grpError)
        Me.tabConnection.Controls.Add(Me.grpVisualization)
        Me.tabConnection.Controls.Add(Me.grpPaths)
        Me.tabConnection.Controls.Add(Me.grpConnectionMode)
        resources.ApplyResources(Me.tabConnection, "tabConnection")
        Me.tabConnection.Name = "tabConnection"
        Me.tabConnection.TabStop = True
        '
        'UiGroupBox2
        '
        Me.UiGroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.UiGroupBox2.Controls.Add(Me.cmbCultures)
        Me.UiGroupBox2.Controls.Add(Me.Label20)
        Me.UiGroupBox2.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        resources.ApplyResources(Me.UiGroupBox2, "UiGroupBox2")
        Me.UiGroupBox2.Name = "UiGroupBox2"
        Me.UiGroupBox2.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.UiGroupBox2.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'cmbCultures
        '
        Me.cmbCultures.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        UiComboBoxItem1.FormatStyle.Alpha = 0
        UiComboBoxItem1.IsSeparator = False
        resources.ApplyResources(UiComboBoxItem1, "UiComboBoxItem1")
        UiComboBoxItem2.FormatStyle.Alpha = 0
        UiComboBoxItem2.IsSeparator = False
        resources.ApplyResources(UiComboBoxItem2, "UiComboBoxItem2")
        UiComboBoxItem3.FormatStyle.Alpha = 0
        UiComboBoxItem3.IsSeparator = False
        resources.ApplyResources(UiComboBoxItem3, "UiComboBoxItem3")
        UiComboBoxItem4.FormatStyle.Alpha = 0
        UiComboBoxItem4.IsSeparator = False
        resources.ApplyResources(UiComboBoxItem4, "UiComboBoxItem4")
        Me.cmbCultures.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem1, UiComboBoxItem2, UiComboBoxItem3, UiComboBoxItem4})
        resources.ApplyResources(Me.cmbCultures, "cmbCultures")
        Me.cmbCultures.Name = "cmbCultures"
        Me.cmbCultures.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmbCultures.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'grpError
        '
        Me.grpError.BackColor = System.Drawing.Color.Transparent
        Me.grpError.Controls.Add(Me.PictureBox1)
        Me.grpError.Controls.Add(Me.Label13)
        Me.grpError.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
        resources.ApplyResources(Me.grpError, "grpError")
        Me.grpError.Name = "grpError"
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'grpVisualization
        '
        Me.grpVisualization.BackColor = System.Drawing.Color.Transparent
        Me.grpVisualization.Controls.Add(Me.chkLoadPanelsFromSettings)
        Me.grpVisualization.Controls.Add(Me.chkLoadMenusFromSettings)
        Me.grpVisualization.Controls.Add(Me.chkLoadGridsFromSettings)
        Me.grpVisualization.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        resources.ApplyResources(Me.grpVisualization, "grpVisualization")
        Me.grpVisualization.Name = "grpVisualization"
        Me.grpVisualization.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.grpVisualization.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'chkLoadPanelsFromSettings
        '
        Me.chkLoadPanelsFromSettings.Checked = My.MySettings.Default.LoadPanelManagerSettings
        Me.chkLoadPanelsFromSettings.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "LoadPanelManagerSettings", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.chkLoadPanelsFromSettings, "chkLoadPanelsFromSettings")
        Me.chkLoadPanelsFromSettings.Name = "chkLoadPanelsFromSettings"
        Me.chkLoadPanelsFromSettings.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkLoadPanelsFromSettings.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkLoadMenusFromSettings
        '
        Me.chkLoadMenusFromSettings.Checked = My.MySettings.Default.LoadCommandManagerSettings
        Me.chkLoadMenusFromSettings.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "LoadCommandManagerSettings", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.chkLoadMenusFromSettings, "chkLoadMenusFromSettings")
        Me.chkLoadMenusFromSettings.Name = "chkLoadMenusFromSettings"
        Me.chkLoadMenusFromSettings.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkLoadMenusFromSettings.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkLoadGridsFromSettings
        '
        Me.chkLoadGridsFromSettings.Checked = My.MySettings.Default.LoadGridsSettings
        Me.chkLoadGridsFromSettings.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "LoadGridsSettings", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.chkLoadGridsFromSettings, "chkLoadGridsFromSettings")
        Me.chkLoadGridsFromSettings.Name = "chkLoadGridsFromSettings"
        Me.chkLoadGridsFromSettings.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkLoadGridsFromSettings.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'grpPaths
        '
        Me.grpPaths.BackColor = System.Drawing.Color.Transparent
        Me.grpPaths.Controls.Add(Me.txtLoyaltyWebServiceURL)
        Me.grpPaths.Controls.Add(Me.Label16)
        Me.grpPaths.Controls.Add(Me.cmdHelpPath)
        Me.grpPaths.Controls.Add(Me.cmdReportPath)
        Me.grpPaths.Controls.Add(Me.Label3)
        Me.grpPaths.Controls.Add(Me.txtHelpPath)
        Me.grpPaths.Controls.Add(Me.Label4)
        Me.grpPaths.Controls.Add(Me.txtReportsPath)
        Me.grpPaths.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        resources.ApplyResources(Me.grpPaths, "grpPaths")
        Me.grpPaths.Name = "grpPaths"
        Me.grpPaths.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.grpPaths.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'txtLoyaltyWebServiceURL
        '
        Me.txtLoyaltyWebServiceURL.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "LoyaltyWebServiceURL", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.txtLoyaltyWebServiceURL, "txtLoyaltyWebServiceURL")
        Me.txtLoyaltyWebServiceURL.Name = "txtLoyaltyWebServiceURL"
        Me.txtLoyaltyWebServiceURL.Text = My.MySettings.Default.LoyaltyWebServiceURL
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'cmdHelpPath
        '
        Me.cmdHelpPath.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.Text
        resources.ApplyResources(Me.cmdHelpPath, "cmdHelpPath")
        Me.cmdHelpPath.Name = "cmdHelpPath"
        Me.cmdHelpPath.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmdHelpPath.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmdReportPath
        '
        Me.cmdReportPath.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.Text
        resources.ApplyResources(Me.cmdReportPath, "cmdReportPath")
        Me.cmdReportPath.Name = "cmdReportPath"
        Me.cmdReportPath.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmdReportPath.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'txtHelpPath
        '
        Me.txtHelpPath.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "HelpPath", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.txtHelpPath, "txtHelpPath")
        Me.txtHelpPath.Name = "txtHelpPath"
        Me.txtHelpPath.Text = My.MySettings.Default.HelpPath
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'txtReportsPath
        '
        Me.txtReportsPath.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "ReportsPath", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.txtReportsPath, "txtReportsPath")
        Me.txtReportsPath.Name = "txtReportsPath"
        Me.txtReportsPath.Text = My.MySettings.Default.ReportsPath
        '
        'grpConnectionMode
        '
        Me.grpConnectionMode.BackColor = System.Drawing.Color.Transparent
        Me.grpConnectionMode.Controls.Add(Me.cmbDatabase)
        Me.grpConnectionMode.Controls.Add(Me.Label2)
        Me.grpConnectionMode.Controls.Add(Me.Label1)
        Me.grpConnectionMode.Controls.Add(Me.txtWebService)
        Me.grpConnectionMode.Controls.Add(Me.optRemoto)
        Me.grpConnectionMode.Controls.Add(Me.optLocal)
        Me.grpConnectionMode.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        resources.ApplyResources(Me.grpConnectionMode, "grpConnectionMode")
        Me.grpConnectionMode.Name = "grpConnectionMode"
        Me.grpConnectionMode.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.grpConnectionMode.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'cmbDatabase
        '
        Me.cmbDatabase.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        resources.ApplyResources(Me.cmbDatabase, "cmbDatabase")
        Me.cmbDatabase.Name = "cmbDatabase"
        Me.cmbDatabase.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmbDatabase.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'txtWebService
        '
        Me.txtWebService.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "WebServiceURL", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.txtWebService, "txtWebService")
        Me.txtWebService.Name = "txtWebService"
        Me.txtWebService.Text = My.MySettings.Default.WebServiceURL
        '
        'optRemoto
        '
        resources.ApplyResources(Me.optRemoto, "optRemoto")
        Me.optRemoto.Name = "optRemoto"
        Me.optRemoto.TabStop = True
        '
        'optLocal
        '
        resources.ApplyResources(Me.optLocal, "optLocal")
        Me.optLocal.Name = "optLocal"
        Me.optLocal.TabStop = True
        '
        'tabBehaivor
        '
        Me.tabBehaivor.Controls.Add(Me.grpExportExcel)
        Me.tabBehaivor.Controls.Add(Me.grpDataForms)
        Me.tabBehaivor.Controls.Add(Me.grpFilters)
        resources.ApplyResources(Me.tabBehaivor, "tabBehaivor")
        Me.tabBehaivor.Name = "tabBehaivor"
        Me.tabBehaivor.TabStop = True
        '
        'grpExportExcel
        '
        Me.grpExportExcel.BackColor = System.Drawing.Color.Transparent
        Me.grpExportExcel.Controls.Add(Me.chkExcelIncludeHeaders)
        Me.grpExportExcel.Controls.Add(Me.chkExcelIncludeChildTables)
        Me.grpExportExcel.Controls.Add(Me.chkExcelIncludeCollapsed)
        Me.grpExportExcel.Controls.Add(Me.chkExcelIncludeFormat)
        Me.grpExportExcel.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        resources.ApplyResources(Me.grpExportExcel, "grpExportExcel")
        Me.grpExportExcel.Name = "grpExportExcel"
        Me.grpExportExcel.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.grpExportExcel.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'chkExcelIncludeHeaders
        '
        Me.chkExcelIncludeHeaders.Checked = My.MySettings.Default.ExcelIncludeHeaders
        Me.chkExcelIncludeHeaders.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExcelIncludeHeaders.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ExcelIncludeHeaders", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.chkExcelIncludeHeaders, "chkExcelIncludeHeaders")
        Me.chkExcelIncludeHeaders.Name = "chkExcelIncludeHeaders"
        Me.chkExcelIncludeHeaders.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkExcelIncludeHeaders.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkExcelIncludeChildTables
        '
        Me.chkExcelIncludeChildTables.Checked = My.MySettings.Default.ExcelIncludeChild
        Me.chkExcelIncludeChildTables.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExcelIncludeChildTables.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ExcelIncludeChild", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.chkExcelIncludeChildTables, "chkExcelIncludeChildTables")
        Me.chkExcelIncludeChildTables.Name = "chkExcelIncludeChildTables"
        Me.chkExcelIncludeChildTables.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkExcelIncludeChildTables.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkExcelIncludeCollapsed
        '
        Me.chkExcelIncludeCollapsed.Checked = My.MySettings.Default.ExcelIncludeCollapsed
        Me.chkExcelIncludeCollapsed.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExcelIncludeCollapsed.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ExcelIncludeCollapsed", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.chkExcelIncludeCollapsed, "chkExcelIncludeCollapsed")
        Me.chkExcelIncludeCollapsed.Name = "chkExcelIncludeCollapsed"
        Me.chkExcelIncludeCollapsed.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkExcelIncludeCollapsed.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkExcelIncludeFormat
        '
        Me.chkExcelIncludeFormat.Checked = My.MySettings.Default.ExcelIncludeFormat
        Me.chkExcelIncludeFormat.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExcelIncludeFormat.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ExcelIncludeFormat", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.chkExcelIncludeFormat, "chkExcelIncludeFormat")
        Me.chkExcelIncludeFormat.Name = "chkExcelIncludeFormat"
        Me.chkExcelIncludeFormat.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkExcelIncludeFormat.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'grpDataForms
        '
        Me.grpDataForms.BackColor = System.Drawing.Color.Transparent
        Me.grpDataForms.Controls.Add(Me.chkShowBalloons)
        Me.grpDataForms.Controls.Add(Me.chkPromptSaveAtCancel)
        Me.grpDataForms.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        resources.ApplyResources(Me.grpDataForms, "grpDataForms")
        Me.grpDataForms.Name = "grpDataForms"
        Me.grpDataForms.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.grpDataForms.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'chkShowBalloons
        '
        Me.chkShowBalloons.Checked = My.MySettings.Default.ShowBalloonMessages
        Me.chkShowBalloons.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ShowBalloonMessages", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.chkShowBalloons, "chkShowBalloons")
        Me.chkShowBalloons.Name = "chkShowBalloons"
        Me.chkShowBalloons.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkShowBalloons.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkPromptSaveAtCancel
        '
        Me.chkPromptSaveAtCancel.Checked = My.MySettings.Default.PromptSaveAtCancel
        Me.chkPromptSaveAtCancel.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "PromptSaveAtCancel", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.chkPromptSaveAtCancel, "chkPromptSaveAtCancel")
        Me.chkPromptSaveAtCancel.Name = "chkPromptSaveAtCancel"
        Me.chkPromptSaveAtCancel.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkPromptSaveAtCancel.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'grpFilters
        '
        Me.grpFilters.BackColor = System.Drawing.Color.Transparent
        Me.grpFilters.Controls.Add(Me.chkCloseFilterAtSearch)
        Me.grpFilters.Controls.Add(Me.chkShowHiddenFilters)
        Me.grpFilters.Controls.Add(Me.chkSerializeFilters)
        Me.grpFilters.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        resources.ApplyResources(Me.grpFilters, "grpFilters")
        Me.grpFilters.Name = "grpFilters"
        Me.grpFilters.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.grpFilters.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'chkCloseFilterAtSearch
        '
        Me.chkCloseFilterAtSearch.Checked = My.MySettings.Default.CloseFilterAtSearch
        Me.chkCloseFilterAtSearch.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "CloseFilterAtSearch", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.chkCloseFilterAtSearch, "chkCloseFilterAtSearch")
        Me.chkCloseFilterAtSearch.Name = "chkCloseFilterAtSearch"
        Me.chkCloseFilterAtSearch.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkCloseFilterAtSearch.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkShowHiddenFilters
        '
        Me.chkShowHiddenFilters.Checked = My.MySettings.Default.ShowHiddenFilters
        Me.chkShowHiddenFilters.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ShowHiddenFilters", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.chkShowHiddenFilters, "chkShowHiddenFilters")
        Me.chkShowHiddenFilters.Name = "chkShowHiddenFilters"
        Me.chkShowHiddenFilters.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkShowHiddenFilters.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkSerializeFilters
        '
        Me.chkSerializeFilters.Checked = My.MySettings.Default.SerializeFilters
        Me.chkSerializeFilters.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "SerializeFilters", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.chkSerializeFilters, "chkSerializeFilters")
        Me.chkSerializeFilters.Name = "chkSerializeFilters"
        Me.chkSerializeFilters.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkSerializeFilters.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'tabEmail
        '
        Me.tabEmail.Controls.Add(Me.UiGroupBox1)
        resources.ApplyResources(Me.tabEmail, "tabEmail")
        Me.tabEmail.Name = "tabEmail"
        Me.tabEmail.TabStop = True
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.UiGroupBox1.Controls.Add(Me.numSMTPPort)
        Me.UiGroupBox1.Controls.Add(Me.Label18)
        Me.UiGroupBox1.Controls.Add(Me.Label11)
        Me.UiGroupBox1.Controls.Add(Me.Label10)
        Me.UiGroupBox1.Controls.Add(Me.Label9)
        Me.UiGroupBox1.Controls.Add(Me.Label8)
        Me.UiGroupBox1.Controls.Add(Me.txtSMTPCC)
        Me.UiGroupBox1.Controls.Add(Me.txtSMTPPassword)
        Me.UiGroupBox1.Controls.Add(Me.txtSMTPAccount)
        Me.UiGroupBox1.Controls.Add(Me.txtSMTPServer)
        Me.UiGroupBox1.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        resources.ApplyResources(Me.UiGroupBox1, "UiGroupBox1")
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.UiGroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'numSMTPPort
        '
        Me.numSMTPPort.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "SMTPPort", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.numSMTPPort, "numSMTPPort")
        Me.numSMTPPort.Maximum = 10000
        Me.numSMTPPort.Name = "numSMTPPort"
        Me.numSMTPPort.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.numSMTPPort.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.numSMTPPort.Value = 587
        Me.numSMTPPort.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'txtSMTPCC
        '
        Me.txtSMTPCC.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "SMTPCC", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.txtSMTPCC, "txtSMTPCC")
        Me.txtSMTPCC.Name = "txtSMTPCC"
        Me.txtSMTPCC.Text = My.MySettings.Default.SMTPCC
        '
        'txtSMTPPassword
        '
        Me.txtSMTPPassword.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "SMTPPassword", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.txtSMTPPassword, "txtSMTPPassword")
        Me.txtSMTPPassword.Name = "txtSMTPPassword"
        Me.txtSMTPPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtSMTPPassword.Text = My.MySettings.Default.SMTPPassword
        '
        'txtSMTPAccount
        '
        Me.txtSMTPAccount.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "SMTPAccount", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.txtSMTPAccount, "txtSMTPAccount")
        Me.txtSMTPAccount.Name = "txtSMTPAccount"
        Me.txtSMTPAccount.Text = My.MySettings.Default.SMTPAccount
        '
        'txtSMTPServer
        '
        Me.txtSMTPServer.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "SMTPServer", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.txtSMTPServer, "txtSMTPServer")
        Me.txtSMTPServer.Name = "txtSMTPServer"
        Me.txtSMTPServer.Text = My.MySettings.Default.SMTPServer
        '
        'tabPos
        '
        Me.tabPos.Controls.Add(Me.grpFormats)
        Me.tabPos.Controls.Add(Me.grpPrint)
        Me.tabPos.Controls.Add(Me.grpStation)
        Me.tabPos.Controls.Add(Me.grpPOSType)
        resources.ApplyResources(Me.tabPos, "tabPos")
        Me.tabPos.Name = "tabPos"
        Me.tabPos.TabStop = True
        '
        'grpFormats
        '
        Me.grpFormats.BackColor = System.Drawing.Color.Transparent
        Me.grpFormats.Controls.Add(Me.Label29)
        Me.grpFormats.Controls.Add(Me.Label28)
        Me.grpFormats.Controls.Add(Me.Label27)
        Me.grpFormats.Controls.Add(Me.Label26)
        Me.grpFormats.Controls.Add(Me.Label25)
        Me.grpFormats.Controls.Add(Me.Label23)
        Me.grpFormats.Controls.Add(Me.txtReporteNota)
        Me.grpFormats.Controls.Add(Me.txtReporteCompra)
        Me.grpFormats.Controls.Add(Me.txtReporteDevolucion)
        Me.grpFormats.Controls.Add(Me.txtReportePedido)
        Me.grpFormats.Controls.Add(Me.txtReporteCotizacion)
        Me.grpFormats.Controls.Add(Me.txtReporteFactura)
        Me.grpFormats.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        resources.ApplyResources(Me.grpFormats, "grpFormats")
        Me.grpFormats.Name = "grpFormats"
        Me.grpFormats.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.grpFormats.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Name = "Label29"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Name = "Label28"
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Name = "Label27"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Name = "Label26"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Name = "Label25"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Name = "Label23"
        '
        'txtReporteNota
        '
        Me.txtReporteNota.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "FormatoNota", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.txtReporteNota, "txtReporteNota")
        Me.txtReporteNota.Name = "txtReporteNota"
        Me.txtReporteNota.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtReporteNota.Text = My.MySettings.Default.FormatoNota
        Me.txtReporteNota.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtReporteCompra
        '
        Me.txtReporteCompra.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "FormatoCompra", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.txtReporteCompra, "txtReporteCompra")
        Me.txtReporteCompra.Name = "txtReporteCompra"
        Me.txtReporteCompra.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtReporteCompra.Text = My.MySettings.Default.FormatoCompra
        Me.txtReporteCompra.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtReporteDevolucion
        '
        Me.txtReporteDevolucion.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "FormatoDevolucion", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.txtReporteDevolucion, "txtReporteDevolucion")
        Me.txtReporteDevolucion.Name = "txtReporteDevolucion"
        Me.txtReporteDevolucion.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtReporteDevolucion.Text = My.MySettings.Default.FormatoDevolucion
        Me.txtReporteDevolucion.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtReportePedido
        '
        Me.txtReportePedido.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "FormatoPedido", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.txtReportePedido, "txtReportePedido")
        Me.txtReportePedido.Name = "txtReportePedido"
        Me.txtReportePedido.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtReportePedido.Text = My.MySettings.Default.FormatoPedido
        Me.txtReportePedido.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtReporteCotizacion
        '
        Me.txtReporteCotizacion.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "FormatoCotizacion", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.txtReporteCotizacion, "txtReporteCotizacion")
        Me.txtReporteCotizacion.Name = "txtReporteCotizacion"
        Me.txtReporteCotizacion.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtReporteCotizacion.Text = My.MySettings.Default.FormatoCotizacion
        Me.txtReporteCotizacion.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtReporteFactura
        '
        Me.txtReporteFactura.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "FormatoFactura", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.txtReporteFactura, "txtReporteFactura")
        Me.txtReporteFactura.Name = "txtReporteFactura"
        Me.txtReporteFactura.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Silver
        Me.txtReporteFactura.Text = My.MySettings.Default.FormatoFactura
        Me.txtReporteFactura.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'grpPrint
        '
        Me.grpPrint.BackColor = System.Drawing.Color.Transparent
        Me.grpPrint.Controls.Add(Me.Label15)
        Me.grpPrint.Controls.Add(Me.Label12)
        Me.grpPrint.Controls.Add(Me.chkAskCopies)
        Me.grpPrint.Controls.Add(Me.numTickets)
        Me.grpPrint.Controls.Add(Me.numNoPartidas)
        Me.grpPrint.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        resources.ApplyResources(Me.grpPrint, "grpPrint")
        Me.grpPrint.Name = "grpPrint"
        Me.grpPrint.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.grpPrint.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Name = "Label15"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Name = "Label12"
        '
        'chkAskCopies
        '
        Me.chkAskCopies.BackColor = System.Drawing.Color.Transparent
        Me.chkAskCopies.Checked = My.MySettings.Default.AskNoCopias
        Me.chkAskCopies.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "AskNoCopias", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.chkAskCopies, "chkAskCopies")
        Me.chkAskCopies.Name = "chkAskCopies"
        Me.chkAskCopies.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkAskCopies.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'numTickets
        '
        Me.numTickets.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "NoCopias", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.numTickets, "numTickets")
        Me.numTickets.Maximum = 10
        Me.numTickets.Minimum = 1
        Me.numTickets.Name = "numTickets"
        Me.numTickets.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.numTickets.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.numTickets.Value = My.MySettings.Default.NoCopias
        Me.numTickets.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'numNoPartidas
        '
        Me.numNoPartidas.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "NoPartidas", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.numNoPartidas, "numNoPartidas")
        Me.numNoPartidas.Maximum = 5000
        Me.numNoPartidas.Minimum = 1
        Me.numNoPartidas.Name = "numNoPartidas"
        Me.numNoPartidas.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.numNoPartidas.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.numNoPartidas.Value = My.MySettings.Default.NoPartidas
        Me.numNoPartidas.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'grpStation
        '
        Me.grpStation.BackColor = System.Drawing.Color.Transparent
        Me.grpStation.Controls.Add(Me.chkConfirmaRedencion)
        Me.grpStation.Controls.Add(Me.cmbListaPrecios)
        Me.grpStation.Controls.Add(Me.Label14)
        Me.grpStation.Controls.Add(Me.Label19)
        Me.grpStation.Controls.Add(Me.Label7)
        Me.grpStation.Controls.Add(Me.txtCtaDinero)
        Me.grpStation.Controls.Add(Me.numEstacion)
        Me.grpStation.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        resources.ApplyResources(Me.grpStation, "grpStation")
        Me.grpStation.Name = "grpStation"
        Me.grpStation.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.grpStation.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'chkConfirmaRedencion
        '
        Me.chkConfirmaRedencion.BackColor = System.Drawing.Color.Transparent
        Me.chkConfirmaRedencion.Checked = My.MySettings.Default.ConfirmaRedencion
        Me.chkConfirmaRedencion.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkConfirmaRedencion.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ConfirmaRedencion", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.chkConfirmaRedencion, "chkConfirmaRedencion")
        Me.chkConfirmaRedencion.Name = "chkConfirmaRedencion"
        Me.chkConfirmaRedencion.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkConfirmaRedencion.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmbListaPrecios
        '
        Me.cmbListaPrecios.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        resources.ApplyResources(Me.cmbListaPrecios, "cmbListaPrecios")
        Me.cmbListaPrecios.Name = "cmbListaPrecios"
        Me.cmbListaPrecios.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmbListaPrecios.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Name = "Label14"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Name = "Label19"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'txtCtaDinero
        '
        Me.txtCtaDinero.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "CtaDinero", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.txtCtaDinero, "txtCtaDinero")
        Me.txtCtaDinero.Name = "txtCtaDinero"
        Me.txtCtaDinero.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.txtCtaDinero.Text = My.MySettings.Default.CtaDinero
        Me.txtCtaDinero.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'numEstacion
        '
        Me.numEstacion.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "NumEstacion", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.numEstacion, "numEstacion")
        Me.numEstacion.Maximum = 10000
        Me.numEstacion.Name = "numEstacion"
        Me.numEstacion.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.numEstacion.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.numEstacion.Value = My.MySettings.Default.NumEstacion
        Me.numEstacion.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'grpPOSType
        '
        Me.grpPOSType.BackColor = System.Drawing.Color.Transparent
        Me.grpPOSType.Controls.Add(Me.Label17)
        Me.grpPOSType.Controls.Add(Me.cmdRefreshData)
        Me.grpPOSType.Controls.Add(Me.cmbSucursal)
        Me.grpPOSType.Controls.Add(Me.Label5)
        Me.grpPOSType.Controls.Add(Me.Label6)
        Me.grpPOSType.Controls.Add(Me.optFranquicia)
        Me.grpPOSType.Controls.Add(Me.optSucursal)
        Me.grpPOSType.Controls.Add(Me.txtFranchiseWebServiceURL)
        Me.grpPOSType.Controls.Add(Me.txtClienteGarnevik)
        Me.grpPOSType.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        resources.ApplyResources(Me.grpPOSType, "grpPOSType")
        Me.grpPOSType.Name = "grpPOSType"
        Me.grpPOSType.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.grpPOSType.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'cmdRefreshData
        '
        resources.ApplyResources(Me.cmdRefreshData, "cmdRefreshData")
        Me.cmdRefreshData.Name = "cmdRefreshData"
        Me.cmdRefreshData.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmdRefreshData.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmbSucursal
        '
        resources.ApplyResources(cmbSucursal_DesignTimeLayout, "cmbSucursal_DesignTimeLayout")
        Me.cmbSucursal.DesignTimeLayout = cmbSucursal_DesignTimeLayout
        resources.ApplyResources(Me.cmbSucursal, "cmbSucursal")
        Me.cmbSucursal.Name = "cmbSucursal"
        Me.cmbSucursal.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.cmbSucursal.SelectedIndex = -1
        Me.cmbSucursal.SelectedItem = Nothing
        Me.cmbSucursal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'optFranquicia
        '
        resources.ApplyResources(Me.optFranquicia, "optFranquicia")
        Me.optFranquicia.Name = "optFranquicia"
        Me.optFranquicia.TabStop = True
        '
        'optSucursal
        '
        resources.ApplyResources(Me.optSucursal, "optSucursal")
        Me.optSucursal.Name = "optSucursal"
        Me.optSucursal.TabStop = True
        '
        'txtFranchiseWebServiceURL
        '
        Me.txtFranchiseWebServiceURL.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "FranchiseWebServiceURL", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.txtFranchiseWebServiceURL, "txtFranchiseWebServiceURL")
        Me.txtFranchiseWebServiceURL.Name = "txtFranchiseWebServiceURL"
        Me.txtFranchiseWebServiceURL.Text = My.MySettings.Default.FranchiseWebServiceURL
        '
        'txtClienteGarnevik
        '
        Me.txtClienteGarnevik.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "ClienteGarnevik", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.txtClienteGarnevik, "txtClienteGarnevik")
        Me.txtClienteGarnevik.Name = "txtClienteGarnevik"
        Me.txtClienteGarnevik.Text = My.MySettings.Default.ClienteGarnevik
        '
        'tabBankIntegration
        '
        Me.tabBankIntegration.Controls.Add(Me.grpFirstData)
        Me.tabBankIntegration.Controls.Add(Me.UiGroupBox5)
        Me.tabBankIntegration.Controls.Add(Me.grpBancomer)
        Me.tabBankIntegration.Controls.Add(Me.grpVerifone)
        resources.ApplyResources(Me.tabBankIntegration, "tabBankIntegration")
        Me.tabBankIntegration.Name = "tabBankIntegration"
        Me.tabBankIntegration.TabStop = True
        '
        'grpFirstData
        '
        Me.grpFirstData.BackColor = System.Drawing.Color.Transparent
        Me.grpFirstData.Controls.Add(Me.lblTimeout)
        Me.grpFirstData.Controls.Add(Me.cmdFirstDataComponent)
        Me.grpFirstData.Controls.Add(Me.Label37)
        Me.grpFirstData.Controls.Add(Me.Label36)
        Me.grpFirstData.Controls.Add(Me.IntegerUpDown3)
        Me.grpFirstData.Controls.Add(Me.txtFDSComp)
        Me.grpFirstData.Controls.Add(Me.IntegerUpDown2)
        resources.ApplyResources(Me.grpFirstData, "grpFirstData")
        Me.grpFirstData.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        Me.grpFirstData.Name = "grpFirstData"
        Me.grpFirstData.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.grpFirstData.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'lblTimeout
        '
        resources.ApplyResources(Me.lblTimeout, "lblTimeout")
        Me.lblTimeout.BackColor = System.Drawing.Color.Transparent
        Me.lblTimeout.Name = "lblTimeout"
        '
        'cmdFirstDataComponent
        '
        Me.cmdFirstDataComponent.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.Text
        resources.ApplyResources(Me.cmdFirstDataComponent, "cmdFirstDataComponent")
        Me.cmdFirstDataComponent.Name = "cmdFirstDataComponent"
        Me.cmdFirstDataComponent.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmdFirstDataComponent.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.Name = "Label37"
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Name = "Label36"
        '
        'IntegerUpDown3
        '
        Me.IntegerUpDown3.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "FirstDataTimeout", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.IntegerUpDown3, "IntegerUpDown3")
        Me.IntegerUpDown3.Maximum = 150
        Me.IntegerUpDown3.Minimum = 1
        Me.IntegerUpDown3.Name = "IntegerUpDown3"
        Me.IntegerUpDown3.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.IntegerUpDown3.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.IntegerUpDown3.Value = My.MySettings.Default.FirstDataTimeout
        Me.IntegerUpDown3.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtFDSComp
        '
        Me.txtFDSComp.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "FirstDataComponent", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.txtFDSComp, "txtFDSComp")
        Me.txtFDSComp.Name = "txtFDSComp"
        Me.txtFDSComp.Text = My.MySettings.Default.FirstDataComponent
        '
        'IntegerUpDown2
        '
        Me.IntegerUpDown2.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "FirstCopiesVoucher", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.IntegerUpDown2, "IntegerUpDown2")
        Me.IntegerUpDown2.Maximum = 10
        Me.IntegerUpDown2.Minimum = 1
        Me.IntegerUpDown2.Name = "IntegerUpDown2"
        Me.IntegerUpDown2.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.IntegerUpDown2.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.IntegerUpDown2.Value = My.MySettings.Default.FirstCopiesVoucher
        Me.IntegerUpDown2.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'UiGroupBox5
        '
        Me.UiGroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.UiGroupBox5.Controls.Add(Me.cmbIntegracion)
        Me.UiGroupBox5.Controls.Add(Me.Label35)
        Me.UiGroupBox5.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        resources.ApplyResources(Me.UiGroupBox5, "UiGroupBox5")
        Me.UiGroupBox5.Name = "UiGroupBox5"
        Me.UiGroupBox5.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.UiGroupBox5.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'cmbIntegracion
        '
        Me.cmbIntegracion.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        resources.ApplyResources(Me.cmbIntegracion, "cmbIntegracion")
        Me.cmbIntegracion.Name = "cmbIntegracion"
        Me.cmbIntegracion.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmbIntegracion.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.Name = "Label35"
        '
        'grpBancomer
        '
        Me.grpBancomer.BackColor = System.Drawing.Color.Transparent
        Me.grpBancomer.Controls.Add(Me.Label34)
        Me.grpBancomer.Controls.Add(Me.lblKeysNoLoaded)
        Me.grpBancomer.Controls.Add(Me.Label32)
        Me.grpBancomer.Controls.Add(Me.cmdLoadKeys)
        Me.grpBancomer.Controls.Add(Me.IntegerUpDown1)
        Me.grpBancomer.Controls.Add(Me.lblKeysLoaded)
        resources.ApplyResources(Me.grpBancomer, "grpBancomer")
        Me.grpBancomer.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        Me.grpBancomer.Name = "grpBancomer"
        Me.grpBancomer.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.grpBancomer.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Name = "Label34"
        '
        'lblKeysNoLoaded
        '
        resources.ApplyResources(Me.lblKeysNoLoaded, "lblKeysNoLoaded")
        Me.lblKeysNoLoaded.BackColor = System.Drawing.Color.Transparent
        Me.lblKeysNoLoaded.Name = "lblKeysNoLoaded"
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Name = "Label32"
        '
        'cmdLoadKeys
        '
        resources.ApplyResources(Me.cmdLoadKeys, "cmdLoadKeys")
        Me.cmdLoadKeys.Name = "cmdLoadKeys"
        Me.cmdLoadKeys.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.cmdLoadKeys.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'IntegerUpDown1
        '
        Me.IntegerUpDown1.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "BancomerCopiesVoucher", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.IntegerUpDown1, "IntegerUpDown1")
        Me.IntegerUpDown1.Maximum = 10
        Me.IntegerUpDown1.Minimum = 1
        Me.IntegerUpDown1.Name = "IntegerUpDown1"
        Me.IntegerUpDown1.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.IntegerUpDown1.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.IntegerUpDown1.Value = My.MySettings.Default.BancomerCopiesVoucher
        Me.IntegerUpDown1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'lblKeysLoaded
        '
        resources.ApplyResources(Me.lblKeysLoaded, "lblKeysLoaded")
        Me.lblKeysLoaded.BackColor = System.Drawing.Color.Transparent
        Me.lblKeysLoaded.DataBindings.Add(New System.Windows.Forms.Binding("Visible", My.MySettings.Default, "BancomerKeysLoaded", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblKeysLoaded.Name = "lblKeysLoaded"
        Me.lblKeysLoaded.Visible = My.MySettings.Default.BancomerKeysLoaded
        '
        'grpVerifone
        '
        Me.grpVerifone.BackColor = System.Drawing.Color.Transparent
        Me.grpVerifone.Controls.Add(Me.Label33)
        Me.grpVerifone.Controls.Add(Me.lblPinpadInitialized)
        Me.grpVerifone.Controls.Add(Me.Label24)
        Me.grpVerifone.Controls.Add(Me.Label30)
        Me.grpVerifone.Controls.Add(Me.Label31)
        Me.grpVerifone.Controls.Add(Me.Label22)
        Me.grpVerifone.Controls.Add(Me.Label21)
        Me.grpVerifone.Controls.Add(Me.txtPaywarePCClientID)
        Me.grpVerifone.Controls.Add(Me.chkPinpadGift)
        Me.grpVerifone.Controls.Add(Me.txtPaywarePCPort)
        Me.grpVerifone.Controls.Add(Me.chkPinpadEBT)
        Me.grpVerifone.Controls.Add(Me.txtPaywarePCIP)
        Me.grpVerifone.Controls.Add(Me.chkPinpadDebit)
        Me.grpVerifone.Controls.Add(Me.chkPinPadCredit)
        Me.grpVerifone.Controls.Add(Me.txtPinpadPort)
        Me.grpVerifone.Controls.Add(Me.txtPinpadIP)
        resources.ApplyResources(Me.grpVerifone, "grpVerifone")
        Me.grpVerifone.FrameStyle = Janus.Windows.EditControls.FrameStyle.Top
        Me.grpVerifone.Name = "grpVerifone"
        Me.grpVerifone.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.grpVerifone.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Name = "Label33"
        '
        'lblPinpadInitialized
        '
        resources.ApplyResources(Me.lblPinpadInitialized, "lblPinpadInitialized")
        Me.lblPinpadInitialized.Name = "lblPinpadInitialized"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'txtPaywarePCClientID
        '
        resources.ApplyResources(Me.txtPaywarePCClientID, "txtPaywarePCClientID")
        Me.txtPaywarePCClientID.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "PaywarePCClientID", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPaywarePCClientID.Name = "txtPaywarePCClientID"
        Me.txtPaywarePCClientID.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.txtPaywarePCClientID.Text = My.MySettings.Default.PaywarePCClientID
        Me.txtPaywarePCClientID.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'chkPinpadGift
        '
        Me.chkPinpadGift.Checked = My.MySettings.Default.PinpadGift
        Me.chkPinpadGift.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "PinpadGift", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.chkPinpadGift, "chkPinpadGift")
        Me.chkPinpadGift.Name = "chkPinpadGift"
        Me.chkPinpadGift.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkPinpadGift.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'txtPaywarePCPort
        '
        Me.txtPaywarePCPort.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "PaywarePCPort", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.txtPaywarePCPort, "txtPaywarePCPort")
        Me.txtPaywarePCPort.Name = "txtPaywarePCPort"
        Me.txtPaywarePCPort.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.txtPaywarePCPort.Text = My.MySettings.Default.PaywarePCPort
        Me.txtPaywarePCPort.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'chkPinpadEBT
        '
        Me.chkPinpadEBT.Checked = My.MySettings.Default.PinpadEBT
        Me.chkPinpadEBT.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "PinpadEBT", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.chkPinpadEBT, "chkPinpadEBT")
        Me.chkPinpadEBT.Name = "chkPinpadEBT"
        Me.chkPinpadEBT.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkPinpadEBT.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'txtPaywarePCIP
        '
        Me.txtPaywarePCIP.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "PaywarePCIP", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.txtPaywarePCIP, "txtPaywarePCIP")
        Me.txtPaywarePCIP.Name = "txtPaywarePCIP"
        Me.txtPaywarePCIP.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.txtPaywarePCIP.Text = My.MySettings.Default.PaywarePCIP
        Me.txtPaywarePCIP.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'chkPinpadDebit
        '
        Me.chkPinpadDebit.Checked = My.MySettings.Default.PinpadDebit
        Me.chkPinpadDebit.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPinpadDebit.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "PinpadDebit", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.chkPinpadDebit, "chkPinpadDebit")
        Me.chkPinpadDebit.Name = "chkPinpadDebit"
        Me.chkPinpadDebit.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkPinpadDebit.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkPinPadCredit
        '
        Me.chkPinPadCredit.Checked = My.MySettings.Default.PinpadCredit
        Me.chkPinPadCredit.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPinPadCredit.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "PinpadCredit", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.chkPinPadCredit, "chkPinPadCredit")
        Me.chkPinPadCredit.Name = "chkPinPadCredit"
        Me.chkPinPadCredit.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.chkPinPadCredit.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'txtPinpadPort
        '
        Me.txtPinpadPort.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "PinpadPort", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.txtPinpadPort, "txtPinpadPort")
        Me.txtPinpadPort.Name = "txtPinpadPort"
        Me.txtPinpadPort.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.txtPinpadPort.Text = My.MySettings.Default.PinpadPort
        Me.txtPinpadPort.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtPinpadIP
        '
        Me.txtPinpadIP.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "PinpadIP", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.txtPinpadIP, "txtPinpadIP")
        Me.txtPinpadIP.Name = "txtPinpadIP"
        Me.txtPinpadIP.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.txtPinpadIP.Text = My.MySettings.Default.PinpadIP
        Me.txtPinpadIP.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'FirstDataDialog
        '
        Me.FirstDataDialog.DefaultExt = "exe"
        Me.FirstDataDialog.FileName = "FDSComp.exe"
        resources.ApplyResources(Me.FirstDataDialog, "FirstDataDialog")
        Me.FirstDataDialog.RestoreDirectory = True
        '
        'frmOptions
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.tabOptions)
        Me.Controls.Add(Me.buttonFrame)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.buttonFrame.ResumeLayout(False)
        CType(Me.tabOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabOptions.ResumeLayout(False)
        Me.tabConnection.ResumeLayout(False)
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox2.ResumeLayout(False)
        Me.UiGroupBox2.PerformLayout()
        CType(Me.grpError, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpError.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpVisualization, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpVisualization.ResumeLayout(False)
        CType(Me.grpPaths, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPaths.ResumeLayout(False)
        Me.grpPaths.PerformLayout()
        CType(Me.grpConnectionMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpConnectionMode.ResumeLayout(False)
        Me.grpConnectionMode.PerformLayout()
        Me.tabBehaivor.ResumeLayout(False)
        CType(Me.grpExportExcel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpExportExcel.ResumeLayout(False)
        CType(Me.grpDataForms, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDataForms.ResumeLayout(False)
        CType(Me.grpFilters, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFilters.ResumeLayout(False)
        Me.tabEmail.ResumeLayout(False)
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.UiGroupBox1.PerformLayout()
        Me.tabPos.ResumeLayout(False)
        CType(Me.grpFormats, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFormats.ResumeLayout(False)
        Me.grpFormats.PerformLayout()
        CType(Me.grpPrint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPrint.ResumeLayout(False)
        Me.grpPrint.PerformLayout()
        CType(Me.grpStation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpStation.ResumeLayout(False)
        Me.grpStation.PerformLayout()
        CType(Me.grpPOSType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPOSType.ResumeLayout(False)
        Me.grpPOSType.PerformLayout()
        CType(Me.cmbSucursal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBankIntegration.ResumeLayout(False)
        CType(Me.grpFirstData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFirstData.ResumeLayout(False)
        Me.grpFirstData.PerformLayout()
        CType(Me.UiGroupBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox5.ResumeLayout(False)
        Me.UiGroupBox5.PerformLayout()
        CType(Me.grpBancomer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBancomer.ResumeLayout(False)
        Me.grpBancomer.PerformLayout()
        CType(Me.grpVerifone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpVerifone.ResumeLayout(False)
        Me.grpVerifone.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
