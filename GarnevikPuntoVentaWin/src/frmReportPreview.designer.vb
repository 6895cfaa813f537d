Partial Public NotInheritable Class frmReportPreview
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerStepThrough()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents imlSmall As System.Windows.Forms.ImageList

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportPreview))
        Me.imlSmall = New System.Windows.Forms.ImageList(components)
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.ribbon1 = New Janus.Windows.Ribbon.Ribbon
        Me.imlLarge = New System.Windows.Forms.ImageList(components)
        Me.rtabPrintPreview = New Janus.Windows.Ribbon.RibbonTab
        Me.r = New Janus.Windows.Ribbon.RibbonGroup
        Me.rcmdPrint = New Janus.Windows.Ribbon.ButtonCommand
        Me.rbngView = New Janus.Windows.Ribbon.RibbonGroup
        Me.rcmdActualSize = New Janus.Windows.Ribbon.ButtonCommand
        Me.rcmdOnePage = New Janus.Windows.Ribbon.ButtonCommand
        Me.rbngPreview = New Janus.Windows.Ribbon.RibbonGroup
        Me.rcmdNextPage = New Janus.Windows.Ribbon.ButtonCommand
        Me.rcmdPreviousPage = New Janus.Windows.Ribbon.ButtonCommand
        Me.rcmdGroupTree = New Janus.Windows.Ribbon.ButtonCommand
        Me.separatorCommand1 = New Janus.Windows.Ribbon.SeparatorCommand
        Me.rcmdTextSearch = New Janus.Windows.Ribbon.ButtonCommand
        Me.rcmdExport = New Janus.Windows.Ribbon.ButtonCommand
        Me.SeparatorCommand2 = New Janus.Windows.Ribbon.SeparatorCommand
        Me.rcmdClose = New Janus.Windows.Ribbon.ButtonCommand
        Me.crViewer = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        CType(Me.ribbon1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imlSmall
        '
        Me.imlSmall.ImageStream = CType(resources.GetObject("imlSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.imlSmall.Images.SetKeyName(0, "NextPage.ico")
        Me.imlSmall.Images.SetKeyName(1, "PreviousPage.ico")
        Me.imlSmall.Images.SetKeyName(2, "icon1.ico")
        Me.imlSmall.Images.SetKeyName(3, "binoc.ico")
        '
        'ribbon1
        '
        resources.ApplyResources(Me.ribbon1, "ribbon1")
        Me.ribbon1.ControlBoxMenu.SuperTipSettings.FooterText = resources.GetString("ribbon1.ControlBoxMenu.SuperTipSettings.FooterText")
        Me.ribbon1.ControlBoxMenu.SuperTipSettings.HeaderText = resources.GetString("ribbon1.ControlBoxMenu.SuperTipSettings.HeaderText")
        Me.ribbon1.ControlBoxMenu.SuperTipSettings.ImageListProvider = Me.ribbon1.ControlBoxMenu
        Me.ribbon1.ControlBoxMenu.SuperTipSettings.Text = resources.GetString("ribbon1.ControlBoxMenu.SuperTipSettings.Text")
        Me.ribbon1.ImageList = Me.imlSmall
        Me.ribbon1.LargeImageList = Me.imlLarge
        Me.ribbon1.Name = "ribbon1"
        Me.ribbon1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.ribbon1.ShowCustomizeButton = False
        Me.ribbon1.SuperTipComponent.AutoPopDelay = 2000
        Me.ribbon1.SuperTipComponent.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ribbon1.SuperTipComponent.ImageList = Me.imlSmall
        Me.ribbon1.Tabs.AddRange(New Janus.Windows.Ribbon.RibbonTab() {Me.rtabPrintPreview})
        '
        'imlLarge
        '
        Me.imlLarge.ImageStream = CType(resources.GetObject("imlLarge.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlLarge.TransparentColor = System.Drawing.Color.Transparent
        Me.imlLarge.Images.SetKeyName(0, "Printing.ico")
        Me.imlLarge.Images.SetKeyName(1, "Page Setup.ico")
        Me.imlLarge.Images.SetKeyName(2, "Actual Size.ico")
        Me.imlLarge.Images.SetKeyName(3, "One Page.ico")
        Me.imlLarge.Images.SetKeyName(4, "Two Pages.ico")
        Me.imlLarge.Images.SetKeyName(5, "Close.ico")
        Me.imlLarge.Images.SetKeyName(6, "XSLTFileLarge.ico")
        '
        'rtabPrintPreview
        '
        Me.rtabPrintPreview.Groups.AddRange(New Janus.Windows.Ribbon.RibbonGroup() {Me.r, Me.rbngView, Me.rbngPreview})
        resources.ApplyResources(Me.rtabPrintPreview, "rtabPrintPreview")
        Me.rtabPrintPreview.Key = "rtabPrintPreview"
        Me.rtabPrintPreview.Name = "rtabPrintPreview"
        '
        'r
        '
        Me.r.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.rcmdPrint})
        Me.r.DialogButtonSuperTipSettings.FooterText = resources.GetString("r.DialogButtonSuperTipSettings.FooterText")
        Me.r.DialogButtonSuperTipSettings.HeaderText = resources.GetString("r.DialogButtonSuperTipSettings.HeaderText")
        Me.r.DialogButtonSuperTipSettings.ImageListProvider = Me.r
        Me.r.DialogButtonSuperTipSettings.Text = resources.GetString("r.DialogButtonSuperTipSettings.Text")
        resources.ApplyResources(Me.r, "r")
        Me.r.Key = "ribbonGroup1"
        Me.r.Name = "r"
        Me.r.SuperTipSettings.FooterText = resources.GetString("r.SuperTipSettings.FooterText")
        Me.r.SuperTipSettings.HeaderText = resources.GetString("r.SuperTipSettings.HeaderText")
        Me.r.SuperTipSettings.ImageListProvider = Me.r
        Me.r.SuperTipSettings.Text = resources.GetString("r.SuperTipSettings.Text")
        '
        'rcmdPrint
        '
        resources.ApplyResources(Me.rcmdPrint, "rcmdPrint")
        Me.rcmdPrint.Key = "rcmdPrint"
        Me.rcmdPrint.Name = "rcmdPrint"
        Me.rcmdPrint.SuperTipSettings.FooterText = resources.GetString("rcmdPrint.SuperTipSettings.FooterText")
        Me.rcmdPrint.SuperTipSettings.HeaderText = resources.GetString("rcmdPrint.SuperTipSettings.HeaderText")
        Me.rcmdPrint.SuperTipSettings.ImageListProvider = Me.rcmdPrint
        Me.rcmdPrint.SuperTipSettings.Text = resources.GetString("rcmdPrint.SuperTipSettings.Text")
        '
        'rbngView
        '
        Me.rbngView.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.rcmdActualSize, Me.rcmdOnePage})
        Me.rbngView.DialogButtonSuperTipSettings.FooterText = resources.GetString("rbngView.DialogButtonSuperTipSettings.FooterText")
        Me.rbngView.DialogButtonSuperTipSettings.HeaderText = resources.GetString("rbngView.DialogButtonSuperTipSettings.HeaderText")
        Me.rbngView.DialogButtonSuperTipSettings.ImageListProvider = Me.rbngView
        Me.rbngView.DialogButtonSuperTipSettings.Text = resources.GetString("rbngView.DialogButtonSuperTipSettings.Text")
        resources.ApplyResources(Me.rbngView, "rbngView")
        Me.rbngView.Key = "rbngView"
        Me.rbngView.Name = "rbngView"
        Me.rbngView.SuperTipSettings.FooterText = resources.GetString("rbngView.SuperTipSettings.FooterText")
        Me.rbngView.SuperTipSettings.HeaderText = resources.GetString("rbngView.SuperTipSettings.HeaderText")
        Me.rbngView.SuperTipSettings.ImageListProvider = Me.rbngView
        Me.rbngView.SuperTipSettings.Text = resources.GetString("rbngView.SuperTipSettings.Text")
        '
        'rcmdActualSize
        '
        Me.rcmdActualSize.CheckOnClick = True
        resources.ApplyResources(Me.rcmdActualSize, "rcmdActualSize")
        Me.rcmdActualSize.Key = "rcmdActualSize"
        Me.rcmdActualSize.Name = "rcmdActualSize"
        Me.rcmdActualSize.SuperTipSettings.FooterText = resources.GetString("rcmdActualSize.SuperTipSettings.FooterText")
        Me.rcmdActualSize.SuperTipSettings.HeaderText = resources.GetString("rcmdActualSize.SuperTipSettings.HeaderText")
        Me.rcmdActualSize.SuperTipSettings.ImageListProvider = Me.rcmdActualSize
        Me.rcmdActualSize.SuperTipSettings.Text = resources.GetString("rcmdActualSize.SuperTipSettings.Text")
        '
        'rcmdOnePage
        '
        Me.rcmdOnePage.Checked = True
        Me.rcmdOnePage.CheckOnClick = True
        resources.ApplyResources(Me.rcmdOnePage, "rcmdOnePage")
        Me.rcmdOnePage.Key = "rcmdOnePage"
        Me.rcmdOnePage.Name = "rcmdOnePage"
        Me.rcmdOnePage.SuperTipSettings.FooterText = resources.GetString("rcmdOnePage.SuperTipSettings.FooterText")
        Me.rcmdOnePage.SuperTipSettings.HeaderText = resources.GetString("rcmdOnePage.SuperTipSettings.HeaderText")
        Me.rcmdOnePage.SuperTipSettings.ImageListProvider = Me.rcmdOnePage
        Me.rcmdOnePage.SuperTipSettings.Text = resources.GetString("rcmdOnePage.SuperTipSettings.Text")
        '
        'rbngPreview
        '
        Me.rbngPreview.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.rcmdNextPage, Me.rcmdPreviousPage, Me.rcmdGroupTree, Me.separatorCommand1, Me.rcmdTextSearch, Me.rcmdExport, Me.SeparatorCommand2, Me.rcmdClose})
        Me.rbngPreview.DialogButtonSuperTipSettings.FooterText = resources.GetString("rbngPreview.DialogButtonSuperTipSettings.FooterText")
        Me.rbngPreview.DialogButtonSuperTipSettings.HeaderText = resources.GetString("rbngPreview.DialogButtonSuperTipSettings.HeaderText")
        Me.rbngPreview.DialogButtonSuperTipSettings.ImageListProvider = Me.rbngPreview
        Me.rbngPreview.DialogButtonSuperTipSettings.Text = resources.GetString("rbngPreview.DialogButtonSuperTipSettings.Text")
        resources.ApplyResources(Me.rbngPreview, "rbngPreview")
        Me.rbngPreview.Key = "rbngPreview"
        Me.rbngPreview.Name = "rbngPreview"
        Me.rbngPreview.SuperTipSettings.FooterText = resources.GetString("rbngPreview.SuperTipSettings.FooterText")
        Me.rbngPreview.SuperTipSettings.HeaderText = resources.GetString("rbngPreview.SuperTipSettings.HeaderText")
        Me.rbngPreview.SuperTipSettings.ImageListProvider = Me.rbngPreview
        Me.rbngPreview.SuperTipSettings.Text = resources.GetString("rbngPreview.SuperTipSettings.Text")
        '
        'rcmdNextPage
        '
        resources.ApplyResources(Me.rcmdNextPage, "rcmdNextPage")
        Me.rcmdNextPage.Key = "rcmdNextPage"
        Me.rcmdNextPage.Name = "rcmdNextPage"
        Me.rcmdNextPage.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.Small
        Me.rcmdNextPage.SuperTipSettings.FooterText = resources.GetString("rcmdNextPage.SuperTipSettings.FooterText")
        Me.rcmdNextPage.SuperTipSettings.HeaderText = resources.GetString("rcmdNextPage.SuperTipSettings.HeaderText")
        Me.rcmdNextPage.SuperTipSettings.ImageListProvider = Me.rcmdNextPage
        Me.rcmdNextPage.SuperTipSettings.Text = resources.GetString("rcmdNextPage.SuperTipSettings.Text")
        '
        'rcmdPreviousPage
        '
        resources.ApplyResources(Me.rcmdPreviousPage, "rcmdPreviousPage")
        Me.rcmdPreviousPage.Key = "rcmdPreviousPage"
        Me.rcmdPreviousPage.Name = "rcmdPreviousPage"
        Me.rcmdPreviousPage.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.Small
        Me.rcmdPreviousPage.SuperTipSettings.FooterText = resources.GetString("rcmdPreviousPage.SuperTipSettings.FooterText")
        Me.rcmdPreviousPage.SuperTipSettings.HeaderText = resources.GetString("rcmdPreviousPage.SuperTipSettings.HeaderText")
        Me.rcmdPreviousPage.SuperTipSettings.ImageListProvider = Me.rcmdPreviousPage
        Me.rcmdPreviousPage.SuperTipSettings.Text = resources.GetString("rcmdPreviousPage.SuperTipSettings.Text")
        '
        'rcmdGroupTree
        '
        Me.rcmdGroupTree.CheckOnClick = True
        resources.ApplyResources(Me.rcmdGroupTree, "rcmdGroupTree")
        Me.rcmdGroupTree.Key = "rcmdGroupTree"
        Me.rcmdGroupTree.Name = "rcmdGroupTree"
        Me.rcmdGroupTree.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.Small
        Me.rcmdGroupTree.SuperTipSettings.FooterText = resources.GetString("rcmdGroupTree.SuperTipSettings.FooterText")
        Me.rcmdGroupTree.SuperTipSettings.HeaderText = resources.GetString("rcmdGroupTree.SuperTipSettings.HeaderText")
        Me.rcmdGroupTree.SuperTipSettings.ImageListProvider = Me.rcmdGroupTree
        Me.rcmdGroupTree.SuperTipSettings.Text = resources.GetString("rcmdGroupTree.SuperTipSettings.Text")
        '
        'separatorCommand1
        '
        Me.separatorCommand1.Key = "separatorCommand1"
        resources.ApplyResources(Me.separatorCommand1, "separatorCommand1")
        Me.separatorCommand1.Name = "separatorCommand1"
        '
        'rcmdTextSearch
        '
        resources.ApplyResources(Me.rcmdTextSearch, "rcmdTextSearch")
        Me.rcmdTextSearch.Key = "rcmdTextSearch"
        Me.rcmdTextSearch.Name = "rcmdTextSearch"
        Me.rcmdTextSearch.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.Small
        Me.rcmdTextSearch.SuperTipSettings.FooterText = resources.GetString("rcmdTextSearch.SuperTipSettings.FooterText")
        Me.rcmdTextSearch.SuperTipSettings.HeaderText = resources.GetString("rcmdTextSearch.SuperTipSettings.HeaderText")
        Me.rcmdTextSearch.SuperTipSettings.ImageListProvider = Me.rcmdTextSearch
        Me.rcmdTextSearch.SuperTipSettings.Text = resources.GetString("rcmdTextSearch.SuperTipSettings.Text")
        '
        'rcmdExport
        '
        resources.ApplyResources(Me.rcmdExport, "rcmdExport")
        Me.rcmdExport.Key = "rcmdExport"
        Me.rcmdExport.Name = "rcmdExport"
        Me.rcmdExport.SuperTipSettings.FooterText = resources.GetString("rcmdExport.SuperTipSettings.FooterText")
        Me.rcmdExport.SuperTipSettings.HeaderText = resources.GetString("rcmdExport.SuperTipSettings.HeaderText")
        Me.rcmdExport.SuperTipSettings.ImageListProvider = Me.rcmdExport
        Me.rcmdExport.SuperTipSettings.Text = resources.GetString("rcmdExport.SuperTipSettings.Text")
        '
        'SeparatorCommand2
        '
        Me.SeparatorCommand2.Key = "SeparatorCommand2"
        resources.ApplyResources(Me.SeparatorCommand2, "SeparatorCommand2")
        Me.SeparatorCommand2.Name = "SeparatorCommand2"
        '
        'rcmdClose
        '
        resources.ApplyResources(Me.rcmdClose, "rcmdClose")
        Me.rcmdClose.Key = "rcmdClose"
        Me.rcmdClose.Name = "rcmdClose"
        Me.rcmdClose.SuperTipSettings.FooterText = resources.GetString("rcmdClose.SuperTipSettings.FooterText")
        Me.rcmdClose.SuperTipSettings.HeaderText = resources.GetString("rcmdClose.SuperTipSettings.HeaderText")
        Me.rcmdClose.SuperTipSettings.ImageListProvider = Me.rcmdClose
        Me.rcmdClose.SuperTipSettings.Text = resources.GetString("rcmdClose.SuperTipSettings.Text")
        '
        'crViewer
        '
        resources.ApplyResources(Me.crViewer, "crViewer")
        Me.crViewer.ActiveViewIndex = -1
        Me.crViewer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crViewer.Cursor = System.Windows.Forms.Cursors.Default
        Me.crViewer.Name = "crViewer"
        '
        'frmReportPreview
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.crViewer)
        Me.Controls.Add(Me.ribbon1)
        Me.Name = "frmReportPreview"
        Me.ShowInTaskbar = False
        CType(Me.ribbon1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents ribbon1 As Janus.Windows.Ribbon.Ribbon
    Private rtabPrintPreview As Janus.Windows.Ribbon.RibbonTab
    Private r As Janus.Windows.Ribbon.RibbonGroup
    Private rcmdPrint As Janus.Windows.Ribbon.ButtonCommand
    Private rbngView As Janus.Windows.Ribbon.RibbonGroup
    Private rcmdActualSize As Janus.Windows.Ribbon.ButtonCommand
    Private rcmdOnePage As Janus.Windows.Ribbon.ButtonCommand
    Private rbngPreview As Janus.Windows.Ribbon.RibbonGroup
    Private rcmdNextPage As Janus.Windows.Ribbon.ButtonCommand
    Private rcmdPreviousPage As Janus.Windows.Ribbon.ButtonCommand
    Private separatorCommand1 As Janus.Windows.Ribbon.SeparatorCommand
    Private rcmdClose As Janus.Windows.Ribbon.ButtonCommand
    Private imlLarge As System.Windows.Forms.ImageList
    Friend WithEvents rcmdGroupTree As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents rcmdExport As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents rcmdTextSearch As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents SeparatorCommand2 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents crViewer As CrystalDecisions.Windows.Forms.CrystalReportViewer
End Class
