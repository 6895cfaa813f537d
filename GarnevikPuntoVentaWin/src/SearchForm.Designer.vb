Imports Janus.Windows.UI.CommandBars
Imports Janus.Windows.GridEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SearchForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SearchForm))
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.pnlSearch = New System.Windows.Forms.Panel
        Me.txtSearch = New Janus.Windows.GridEX.EditControls.EditBox
        Me.lblSearch = New System.Windows.Forms.Label
        Me.commandManager = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.tbSearch = New Janus.Windows.UI.CommandBars.UICommandBar
        Me.cmdSearch1 = New Janus.Windows.UI.CommandBars.UICommand("cmdSearch")
        Me.cmdClose1 = New Janus.Windows.UI.CommandBars.UICommand("cmdClose")
        Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdSelect1 = New Janus.Windows.UI.CommandBars.UICommand("cmdSelect")
        Me.cmdNew1 = New Janus.Windows.UI.CommandBars.UICommand("cmdNew")
        Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdHelp1 = New Janus.Windows.UI.CommandBars.UICommand("cmdHelp")
        Me.cmdSearch = New Janus.Windows.UI.CommandBars.UICommand("cmdSearch")
        Me.cmdClose = New Janus.Windows.UI.CommandBars.UICommand("cmdClose")
        Me.cmdSelect = New Janus.Windows.UI.CommandBars.UICommand("cmdSelect")
        Me.cmdNew = New Janus.Windows.UI.CommandBars.UICommand("cmdNew")
        Me.cmdHelp = New Janus.Windows.UI.CommandBars.UICommand("cmdHelp")
        Me.GridEX = New Janus.Windows.GridEX.GridEX
        Me.imlIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.FilterEditor1 = New Janus.Windows.FilterEditor.FilterEditor
        Me.stbSearchForm = New Janus.Windows.Ribbon.RibbonStatusBar
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSearch.SuspendLayout()
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridEX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.[Default]
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'pnlSearch
        '
        Me.pnlSearch.Controls.Add(Me.txtSearch)
        Me.pnlSearch.Controls.Add(Me.lblSearch)
        resources.ApplyResources(Me.pnlSearch, "pnlSearch")
        Me.pnlSearch.Name = "pnlSearch"
        '
        'txtSearch
        '
        resources.ApplyResources(Me.txtSearch, "txtSearch")
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.[Default]
        Me.txtSearch.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'lblSearch
        '
        resources.ApplyResources(Me.lblSearch, "lblSearch")
        Me.lblSearch.Name = "lblSearch"
        '
        'commandManager
        '
        Me.commandManager.BottomRebar = Me.BottomRebar1
        Me.commandManager.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.tbSearch})
        Me.commandManager.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdSearch, Me.cmdClose, Me.cmdSelect, Me.cmdNew, Me.cmdHelp})
        Me.commandManager.ContainerControl = Me
        Me.commandManager.EditContextMenu.SetUseJanusEditMenu(Me.GridEX, True)
        Me.commandManager.Id = New System.Guid("e05025a0-1253-49d7-89ac-451a7cdbd959")
        Me.commandManager.ImageList = Me.imlIcons
        Me.commandManager.LeftRebar = Me.LeftRebar1
        Me.commandManager.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.[Default]
        Me.commandManager.RightRebar = Me.RightRebar1
        Me.commandManager.TopRebar = Me.TopRebar1
        Me.commandManager.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.commandManager
        resources.ApplyResources(Me.BottomRebar1, "BottomRebar1")
        Me.BottomRebar1.Name = "BottomRebar1"
        '
        'tbSearch
        '
        Me.tbSearch.CommandManager = Me.commandManager
        Me.tbSearch.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdSearch1, Me.cmdClose1, Me.Separator1, Me.cmdSelect1, Me.cmdNew1, Me.Separator2, Me.cmdHelp1})
        resources.ApplyResources(Me.tbSearch, "tbSearch")
        Me.tbSearch.Name = "tbSearch"
        '
        'cmdSearch1
        '
        resources.ApplyResources(Me.cmdSearch1, "cmdSearch1")
        Me.cmdSearch1.Name = "cmdSearch1"
        '
        'cmdClose1
        '
        resources.ApplyResources(Me.cmdClose1, "cmdClose1")
        Me.cmdClose1.Name = "cmdClose1"
        '
        'Separator1
        '
        Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        resources.ApplyResources(Me.Separator1, "Separator1")
        Me.Separator1.Name = "Separator1"
        '
        'cmdSelect1
        '
        resources.ApplyResources(Me.cmdSelect1, "cmdSelect1")
        Me.cmdSelect1.Name = "cmdSelect1"
        '
        'cmdNew1
        '
        resources.ApplyResources(Me.cmdNew1, "cmdNew1")
        Me.cmdNew1.Name = "cmdNew1"
        '
        'Separator2
        '
        Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        resources.ApplyResources(Me.Separator2, "Separator2")
        Me.Separator2.Name = "Separator2"
        '
        'cmdHelp1
        '
        resources.ApplyResources(Me.cmdHelp1, "cmdHelp1")
        Me.cmdHelp1.Name = "cmdHelp1"
        '
        'cmdSearch
        '
        resources.ApplyResources(Me.cmdSearch, "cmdSearch")
        Me.cmdSearch.Name = "cmdSearch"
        '
        'cmdClose
        '
        resources.ApplyResources(Me.cmdClose, "cmdClose")
        Me.cmdClose.Name = "cmdClose"
        '
        'cmdSelect
        '
        resources.ApplyResources(Me.cmdSelect, "cmdSelect")
        Me.cmdSelect.Name = "cmdSelect"
        '
        'cmdNew
        '
        resources.ApplyResources(Me.cmdNew, "cmdNew")
        Me.cmdNew.Name = "cmdNew"
        '
        'cmdHelp
        '
        resources.ApplyResources(Me.cmdHelp, "cmdHelp")
        Me.cmdHelp.Name = "cmdHelp"
        '
        'GridEX
        '
        Me.GridEX.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEX.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        resources.ApplyResources(Me.GridEX, "GridEX")
        Me.GridEX.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridEX.GroupByBoxVisible = False
        Me.GridEX.GroupRowVisualStyle = Janus.Windows.GridEX.GroupRowVisualStyle.UseFormatStyle
        Me.GridEX.HeaderFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[True]
        Me.GridEX.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.GridEX.HideColumnsWhenGrouped = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridEX.Name = "GridEX"
        Me.GridEX.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.[Default]
        Me.GridEX.RecordNavigator = True
        Me.GridEX.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridEX.ScrollBarWidth = 17
        Me.GridEX.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.GridEX.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed
        Me.GridEX.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'imlIcons
        '
        Me.imlIcons.ImageStream = CType(resources.GetObject("imlIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.imlIcons.Images.SetKeyName(0, "New")
        Me.imlIcons.Images.SetKeyName(1, "Search")
        Me.imlIcons.Images.SetKeyName(2, "Select")
        Me.imlIcons.Images.SetKeyName(3, "Help")
        Me.imlIcons.Images.SetKeyName(4, "0102 - Start Find.ico")
        Me.imlIcons.Images.SetKeyName(5, "C&M 06.ico")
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
        Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.tbSearch})
        Me.TopRebar1.CommandManager = Me.commandManager
        Me.TopRebar1.Controls.Add(Me.tbSearch)
        resources.ApplyResources(Me.TopRebar1, "TopRebar1")
        Me.TopRebar1.Name = "TopRebar1"
        '
        'FilterEditor1
        '
        Me.FilterEditor1.AutoApply = True
        Me.FilterEditor1.AutomaticHeightResize = True
        Me.FilterEditor1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.FilterEditor1, "FilterEditor1")
        Me.FilterEditor1.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.System
        Me.FilterEditor1.MinSize = New System.Drawing.Size(0, 0)
        Me.FilterEditor1.Name = "FilterEditor1"
        Me.FilterEditor1.Office2007ColorScheme = Janus.Windows.Common.Office2007ColorScheme.[Default]
        Me.FilterEditor1.ScrollMode = Janus.Windows.UI.Dock.ScrollMode.Direct
        Me.FilterEditor1.ScrollStep = 15
        Me.FilterEditor1.SourceControl = Me.GridEX
        Me.FilterEditor1.VisualStyle = Janus.Windows.Common.VisualStyle.Office2007
        '
        'stbSearchForm
        '
        resources.ApplyResources(Me.stbSearchForm, "stbSearchForm")
        Me.stbSearchForm.Name = "stbSearchForm"
        Me.stbSearchForm.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.[Default]
        Me.stbSearchForm.Office2007CustomColor = System.Drawing.Color.Empty
        Me.stbSearchForm.SuperTipComponent.AutoPopDelay = 2000
        Me.stbSearchForm.SuperTipComponent.ImageList = Nothing
        Me.stbSearchForm.UseCompatibleTextRendering = False
        '
        'SearchForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GridEX)
        Me.Controls.Add(Me.stbSearchForm)
        Me.Controls.Add(Me.FilterEditor1)
        Me.Controls.Add(Me.pnlSearch)
        Me.Controls.Add(Me.LeftRebar1)
        Me.Controls.Add(Me.RightRebar1)
        Me.Controls.Add(Me.TopRebar1)
        Me.Controls.Add(Me.BottomRebar1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SearchForm"
        Me.ShowInTaskbar = False
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSearch.ResumeLayout(False)
        Me.pnlSearch.PerformLayout()
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridEX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRebar1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents tbSearch As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents cmdSearch1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdClose1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdSelect1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdNew1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdHelp1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdSearch As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdClose As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdSelect As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdNew As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdHelp As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents imlIcons As System.Windows.Forms.ImageList
    Protected WithEvents pnlSearch As System.Windows.Forms.Panel
    Protected WithEvents commandManager As Janus.Windows.UI.CommandBars.UICommandManager
    Protected WithEvents lblSearch As System.Windows.Forms.Label
    Protected WithEvents txtSearch As Janus.Windows.GridEX.EditControls.EditBox
    Protected WithEvents FilterEditor1 As Janus.Windows.FilterEditor.FilterEditor
    Protected WithEvents GridEX As Janus.Windows.GridEX.GridEX
    Protected WithEvents stbSearchForm As Janus.Windows.Ribbon.RibbonStatusBar
    Protected WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
End Class
