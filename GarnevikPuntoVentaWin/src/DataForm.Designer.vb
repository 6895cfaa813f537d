<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If (components IsNot Nothing) Then
                components.Dispose()
            End If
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DataForm))
        Me.buttonFrame = New Janus.Windows.EditControls.UIGroupBox
        Me.btnHelp = New Janus.Windows.EditControls.UIButton
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.btnOK = New Janus.Windows.EditControls.UIButton
        Me.btnDelete = New Janus.Windows.EditControls.UIButton
        Me.uiBackground = New Janus.Windows.EditControls.UIGroupBox
        Me.commandManager = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.tbStandard = New Janus.Windows.UI.CommandBars.UICommandBar
        Me.cmdProcess1 = New Janus.Windows.UI.CommandBars.UICommand("cmdProcess")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdSave1 = New Janus.Windows.UI.CommandBars.UICommand("cmdSave")
        Me.cmdCancel1 = New Janus.Windows.UI.CommandBars.UICommand("cmdCancel")
        Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdDelete1 = New Janus.Windows.UI.CommandBars.UICommand("cmdDelete")
        Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdPrint1 = New Janus.Windows.UI.CommandBars.UICommand("cmdPrint")
        Me.Separator3 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdHelp1 = New Janus.Windows.UI.CommandBars.UICommand("cmdHelp")
        Me.cmdProcess = New Janus.Windows.UI.CommandBars.UICommand("cmdProcess")
        Me.cmdSave = New Janus.Windows.UI.CommandBars.UICommand("cmdSave")
        Me.cmdCancel = New Janus.Windows.UI.CommandBars.UICommand("cmdCancel")
        Me.cmdDelete = New Janus.Windows.UI.CommandBars.UICommand("cmdDelete")
        Me.cmdHelp = New Janus.Windows.UI.CommandBars.UICommand("cmdHelp")
        Me.cmdPrint = New Janus.Windows.UI.CommandBars.UICommand("cmdPrint")
        Me.imgToolbars = New System.Windows.Forms.ImageList(Me.components)
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.buttonFrame.SuspendLayout()
        CType(Me.uiBackground, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbStandard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'buttonFrame
        '
        Me.buttonFrame.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.ControlContainer
        Me.buttonFrame.Controls.Add(Me.btnHelp)
        Me.buttonFrame.Controls.Add(Me.btnCancel)
        Me.buttonFrame.Controls.Add(Me.btnOK)
        Me.buttonFrame.Controls.Add(Me.btnDelete)
        resources.ApplyResources(Me.buttonFrame, "buttonFrame")
        Me.buttonFrame.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
        Me.buttonFrame.Name = "buttonFrame"
        Me.buttonFrame.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Default
        Me.buttonFrame.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Default
        Me.btnHelp.TabStop = False
        Me.btnHelp.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Default
        Me.btnCancel.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Default
        Me.btnOK.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'btnDelete
        '
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Default
        Me.btnDelete.TabStop = False
        Me.btnDelete.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'uiBackground
        '
        Me.uiBackground.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.ControlContainer
        resources.ApplyResources(Me.uiBackground, "uiBackground")
        Me.uiBackground.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
        Me.uiBackground.Name = "uiBackground"
        Me.uiBackground.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Default
        Me.uiBackground.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'commandManager
        '
        Me.commandManager.BottomRebar = Me.BottomRebar1
        Me.commandManager.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.tbStandard})
        Me.commandManager.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdProcess, Me.cmdSave, Me.cmdCancel, Me.cmdDelete, Me.cmdHelp, Me.cmdPrint})
        Me.commandManager.ContainerControl = Me
        Me.commandManager.EditContextMenu.Key = resources.GetString("commandManager.EditContextMenu.Key")
        Me.commandManager.Id = New System.Guid("9f6bf09d-18c1-4eae-87ac-4038f6712d6f")
        Me.commandManager.ImageList = Me.imgToolbars
        Me.commandManager.LeftRebar = Me.LeftRebar1
        Me.commandManager.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Default
        Me.commandManager.RightRebar = Me.RightRebar1
        Me.commandManager.SettingsKey = "commandManager"
        Me.commandManager.TopRebar = Me.TopRebar1
        Me.commandManager.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.commandManager
        resources.ApplyResources(Me.BottomRebar1, "BottomRebar1")
        Me.BottomRebar1.Name = "BottomRebar1"
        '
        'tbStandard
        '
        Me.tbStandard.CommandManager = Me.commandManager
        Me.tbStandard.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdProcess1, Me.Separator4, Me.cmdSave1, Me.cmdCancel1, Me.Separator1, Me.cmdDelete1, Me.Separator2, Me.cmdPrint1, Me.Separator3, Me.cmdHelp1})
        resources.ApplyResources(Me.tbStandard, "tbStandard")
        Me.tbStandard.Name = "tbStandard"
        '
        'cmdProcess1
        '
        resources.ApplyResources(Me.cmdProcess1, "cmdProcess1")
        Me.cmdProcess1.Name = "cmdProcess1"
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        resources.ApplyResources(Me.Separator4, "Separator4")
        Me.Separator4.Name = "Separator4"
        '
        'cmdSave1
        '
        resources.ApplyResources(Me.cmdSave1, "cmdSave1")
        Me.cmdSave1.Name = "cmdSave1"
        '
        'cmdCancel1
        '
        resources.ApplyResources(Me.cmdCancel1, "cmdCancel1")
        Me.cmdCancel1.Name = "cmdCancel1"
        '
        'Separator1
        '
        Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        resources.ApplyResources(Me.Separator1, "Separator1")
        Me.Separator1.Name = "Separator1"
        '
        'cmdDelete1
        '
        resources.ApplyResources(Me.cmdDelete1, "cmdDelete1")
        Me.cmdDelete1.Name = "cmdDelete1"
        '
        'Separator2
        '
        Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        resources.ApplyResources(Me.Separator2, "Separator2")
        Me.Separator2.Name = "Separator2"
        '
        'cmdPrint1
        '
        resources.ApplyResources(Me.cmdPrint1, "cmdPrint1")
        Me.cmdPrint1.Name = "cmdPrint1"
        '
        'Separator3
        '
        Me.Separator3.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        resources.ApplyResources(Me.Separator3, "Separator3")
        Me.Separator3.Name = "Separator3"
        '
        'cmdHelp1
        '
        resources.ApplyResources(Me.cmdHelp1, "cmdHelp1")
        Me.cmdHelp1.Name = "cmdHelp1"
        '
        'cmdProcess
        '
        Me.cmdProcess.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.ImageAndText
        resources.ApplyResources(Me.cmdProcess, "cmdProcess")
        Me.cmdProcess.Name = "cmdProcess"
        '
        'cmdSave
        '
        Me.cmdSave.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.ImageAndText
        resources.ApplyResources(Me.cmdSave, "cmdSave")
        Me.cmdSave.Name = "cmdSave"
        '
        'cmdCancel
        '
        Me.cmdCancel.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.ImageAndText
        resources.ApplyResources(Me.cmdCancel, "cmdCancel")
        Me.cmdCancel.Name = "cmdCancel"
        '
        'cmdDelete
        '
        resources.ApplyResources(Me.cmdDelete, "cmdDelete")
        Me.cmdDelete.Name = "cmdDelete"
        '
        'cmdHelp
        '
        resources.ApplyResources(Me.cmdHelp, "cmdHelp")
        Me.cmdHelp.Name = "cmdHelp"
        '
        'cmdPrint
        '
        resources.ApplyResources(Me.cmdPrint, "cmdPrint")
        Me.cmdPrint.Name = "cmdPrint"
        '
        'imgToolbars
        '
        Me.imgToolbars.ImageStream = CType(resources.GetObject("imgToolbars.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgToolbars.TransparentColor = System.Drawing.Color.Transparent
        Me.imgToolbars.Images.SetKeyName(0, "")
        Me.imgToolbars.Images.SetKeyName(1, "")
        Me.imgToolbars.Images.SetKeyName(2, "")
        Me.imgToolbars.Images.SetKeyName(3, "")
        Me.imgToolbars.Images.SetKeyName(4, "")
        Me.imgToolbars.Images.SetKeyName(5, "")
        Me.imgToolbars.Images.SetKeyName(6, "")
        Me.imgToolbars.Images.SetKeyName(7, "")
        Me.imgToolbars.Images.SetKeyName(8, "")
        Me.imgToolbars.Images.SetKeyName(9, "")
        Me.imgToolbars.Images.SetKeyName(10, "")
        Me.imgToolbars.Images.SetKeyName(11, "")
        Me.imgToolbars.Images.SetKeyName(12, "")
        Me.imgToolbars.Images.SetKeyName(13, "")
        Me.imgToolbars.Images.SetKeyName(14, "")
        Me.imgToolbars.Images.SetKeyName(15, "")
        Me.imgToolbars.Images.SetKeyName(16, "")
        Me.imgToolbars.Images.SetKeyName(17, "")
        Me.imgToolbars.Images.SetKeyName(18, "")
        Me.imgToolbars.Images.SetKeyName(19, "")
        Me.imgToolbars.Images.SetKeyName(20, "")
        Me.imgToolbars.Images.SetKeyName(21, "")
        Me.imgToolbars.Images.SetKeyName(22, "")
        Me.imgToolbars.Images.SetKeyName(23, "")
        Me.imgToolbars.Images.SetKeyName(24, "")
        Me.imgToolbars.Images.SetKeyName(25, "")
        Me.imgToolbars.Images.SetKeyName(26, "")
        Me.imgToolbars.Images.SetKeyName(27, "")
        Me.imgToolbars.Images.SetKeyName(28, "")
        Me.imgToolbars.Images.SetKeyName(29, "")
        Me.imgToolbars.Images.SetKeyName(30, "")
        Me.imgToolbars.Images.SetKeyName(31, "")
        Me.imgToolbars.Images.SetKeyName(32, "")
        Me.imgToolbars.Images.SetKeyName(33, "")
        Me.imgToolbars.Images.SetKeyName(34, "")
        Me.imgToolbars.Images.SetKeyName(35, "Home2.ico")
        Me.imgToolbars.Images.SetKeyName(36, "lock.ico")
        Me.imgToolbars.Images.SetKeyName(37, "shutdown.ico")
        Me.imgToolbars.Images.SetKeyName(38, "new.ico")
        Me.imgToolbars.Images.SetKeyName(39, "Delete2.ico")
        Me.imgToolbars.Images.SetKeyName(40, "Refresh2.ico")
        Me.imgToolbars.Images.SetKeyName(41, "Save3.ico")
        Me.imgToolbars.Images.SetKeyName(42, "print.ico")
        Me.imgToolbars.Images.SetKeyName(43, "Print Preview.ico")
        Me.imgToolbars.Images.SetKeyName(44, "NetHelp.ico")
        Me.imgToolbars.Images.SetKeyName(45, "find.ico")
        Me.imgToolbars.Images.SetKeyName(46, "icon1.ico")
        Me.imgToolbars.Images.SetKeyName(47, "logistics.ico")
        Me.imgToolbars.Images.SetKeyName(48, "finance.ico")
        Me.imgToolbars.Images.SetKeyName(49, "maintenance.ico")
        Me.imgToolbars.Images.SetKeyName(50, "catalogs.ico")
        Me.imgToolbars.Images.SetKeyName(51, "configuration.ico")
        Me.imgToolbars.Images.SetKeyName(52, "sql1.ico")
        Me.imgToolbars.Images.SetKeyName(53, "sql2.ico")
        Me.imgToolbars.Images.SetKeyName(54, "0140 - Users.ico")
        Me.imgToolbars.Images.SetKeyName(55, "User.ico")
        Me.imgToolbars.Images.SetKeyName(56, "0056 - NetMetting.ico")
        Me.imgToolbars.Images.SetKeyName(57, "devenv03.ico")
        Me.imgToolbars.Images.SetKeyName(58, "0150 - Administrative Tools.ico")
        Me.imgToolbars.Images.SetKeyName(59, "89.bmp")
        Me.imgToolbars.Images.SetKeyName(60, "12.bmp")
        Me.imgToolbars.Images.SetKeyName(61, "14.bmp")
        Me.imgToolbars.Images.SetKeyName(62, "15.bmp")
        Me.imgToolbars.Images.SetKeyName(63, "30.bmp")
        Me.imgToolbars.Images.SetKeyName(64, "31.bmp")
        Me.imgToolbars.Images.SetKeyName(65, "32.bmp")
        Me.imgToolbars.Images.SetKeyName(66, "33.bmp")
        Me.imgToolbars.Images.SetKeyName(67, "34.bmp")
        Me.imgToolbars.Images.SetKeyName(68, "37.bmp")
        Me.imgToolbars.Images.SetKeyName(69, "39.bmp")
        Me.imgToolbars.Images.SetKeyName(70, "41.bmp")
        Me.imgToolbars.Images.SetKeyName(71, "42.bmp")
        Me.imgToolbars.Images.SetKeyName(72, "43.bmp")
        Me.imgToolbars.Images.SetKeyName(73, "44.bmp")
        Me.imgToolbars.Images.SetKeyName(74, "48.bmp")
        Me.imgToolbars.Images.SetKeyName(75, "75.bmp")
        Me.imgToolbars.Images.SetKeyName(76, "76.bmp")
        Me.imgToolbars.Images.SetKeyName(77, "77.bmp")
        Me.imgToolbars.Images.SetKeyName(78, "78.bmp")
        Me.imgToolbars.Images.SetKeyName(79, "79.bmp")
        Me.imgToolbars.Images.SetKeyName(80, "80.bmp")
        Me.imgToolbars.Images.SetKeyName(81, "81.bmp")
        Me.imgToolbars.Images.SetKeyName(82, "82.bmp")
        Me.imgToolbars.Images.SetKeyName(83, "84.bmp")
        Me.imgToolbars.Images.SetKeyName(84, "Folder 071.ico")
        Me.imgToolbars.Images.SetKeyName(85, "Folder 007.ico")
        Me.imgToolbars.Images.SetKeyName(86, "Folder 017.ico")
        Me.imgToolbars.Images.SetKeyName(87, "Folder 039.ico")
        Me.imgToolbars.Images.SetKeyName(88, "Folder 047.ico")
        Me.imgToolbars.Images.SetKeyName(89, "17.bmp")
        Me.imgToolbars.Images.SetKeyName(90, "App 40.ico")
        Me.imgToolbars.Images.SetKeyName(91, "Cupon.ico")
        Me.imgToolbars.Images.SetKeyName(92, "iconfinder_card_inserting_309029.ico")
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.commandManager
        resources.ApplyResources(Me.LeftRebar1, "LeftRebar1")
        Me.LeftRebar1.Name = "LeftRebar1"
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.commandManager
        resources.ApplyResources(Me.RightRebar1, "RightRebar1")
        Me.RightRebar1.Name = "RightRebar1"
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.tbStandard})
        Me.TopRebar1.CommandManager = Me.commandManager
        Me.TopRebar1.Controls.Add(Me.tbStandard)
        resources.ApplyResources(Me.TopRebar1, "TopRebar1")
        Me.TopRebar1.Name = "TopRebar1"
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Default
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'DataForm
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.uiBackground)
        Me.Controls.Add(Me.buttonFrame)
        Me.Controls.Add(Me.TopRebar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DataForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        CType(Me.buttonFrame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.buttonFrame.ResumeLayout(False)
        CType(Me.uiBackground, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbStandard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRebar1.ResumeLayout(False)
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents uiBackground As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents buttonFrame As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents btnDelete As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnOK As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnHelp As Janus.Windows.EditControls.UIButton
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents cmdSave As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdCancel As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdDelete As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents imgToolbars As System.Windows.Forms.ImageList
    Friend WithEvents cmdSave1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdCancel1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdDelete1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdHelp1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdHelp As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdPrint1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdPrint As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents commandManager As Janus.Windows.UI.CommandBars.UICommandManager
    Protected WithEvents tbStandard As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents cmdProcess1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdProcess As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner

End Class
