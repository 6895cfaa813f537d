Imports Garnevik.PuntoVenta.Library
Imports System.IO
Imports Janus.Windows.Ribbon
Imports Janus.Windows.GridEX
Imports Garnevik.PuntoVenta.Library.Catalogs
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports Garnevik.PuntoVenta.Library.Common
Imports System.Text.RegularExpressions

Partial Public NotInheritable Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Ribbon Added Commands "

    ''' <summary>
    ''' Creates the ButtonCommands to go to each application folder.
    ''' </summary>
    ''' <param name="folder">Folder to create the command for.</param>
    ''' <remarks>
    ''' For each Folder in the root a RibbonCommand is created, and added to the
    ''' Ribbon Control Box Menu toolbar.
    ''' </remarks>
    Private Sub CreateGoToCommand(ByVal folder As ApplicationFolder)
        Dim cmd As ButtonCommand
        cmd = New ButtonCommand(folder.FolderName) With _
            {.Text = folder.FolderName, _
             .ImageKey = folder.ImageKey, _
             .Tag = folder.FolderName _
            }
        AddHandler cmd.Click, AddressOf GoToClick
        ribbon1.ControlBoxMenu.RightCommands.Add(cmd)
    End Sub

    ''' <summary>
    ''' Handles the Click event for the GoTo Ribbon command.
    ''' </summary>
    ''' <param name="sender">Command object on which the event was raised.</param>
    ''' <param name="e">Event arguments.</param>
    ''' <remarks>
    ''' Selects the application folder and show it's content.
    ''' </remarks>
    Private Sub GoToClick(ByVal sender As Object, ByVal e As CommandEventArgs)
        ' find the application folder.
        Dim folder As ApplicationFolder = ControlApp.RootFolder.Find(CStr(e.Command.Tag))
        If Not folder Is Nothing Then
            ' Repaints the form before the possibly slow folder load.
            Update()
            CurrentFolder = folder
        End If
    End Sub

    ''' <summary>
    ''' Creates the New Button Commands for each application folder.
    ''' </summary>
    Private Sub CreateAddNewCommands()
        ' Clearing first keeps repeated sign-ins from adding duplicate commands.
        rcbNew.Commands.Clear()

        Dim itm As SeparatorCommand
        ' Each top-level folder only adds a titled separator. Only its direct children that
        ' support NewItem get a New command.
        For Each newFolder As ApplicationFolder In ControlApp.RootFolder.Folders
            itm = New SeparatorCommand()
            itm.Title = newFolder.FolderName
            rcbNew.Commands.Add(itm)

            CreateAddNewCommands(newFolder)
        Next
    End Sub

    ''' <summary>
    ''' Creates the New Button Commands for each application folder.
    ''' </summary>
    ''' <param name="folder">Application parent folder</param>
    Private Sub CreateAddNewCommands(ByVal folder As ApplicationFolder)
        For Each newFolder As ApplicationFolder In folder.Folders
            If newFolder.Supports(FolderFeatures.NewItem) Then
                CreateAddNewCommand(newFolder)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Creates the New Button Command for a given application folder.
    ''' </summary>
    ''' <param name="folder">Application Folder to create the command for.</param>
    ''' <remarks>
    ''' The command name is built with the folder name prefixed with cmdAdd.
    ''' This makes easy the assignment of images from the Image composite list
    ''' control.
    ''' </remarks>
    Private Sub CreateAddNewCommand(ByVal folder As ApplicationFolder)
        Dim cmd As ButtonCommand
        ' The command key is built from the folder name, so two folders with the same name would
        ' give two commands with the same key.
        cmd = New ButtonCommand("cmdAdd" & folder.FolderName)
        cmd.ForegroundStyle.FontBold = True
        cmd.Text = folder.NewCaptionName
        cmd.Description = folder.NewCaptionDescription
        cmd.SizeStyle = CommandSizeStyle.ImageAndTextBelow
        cmd.LargeImageKey = folder.NewImageKey
        cmd.Tag = folder.FolderName
        AddHandler cmd.Click, AddressOf AddNewClick
        rcbNew.Commands.Add(cmd)
    End Sub

    ''' <summary>
    ''' Handles the Click Event for the New button.
    ''' </summary>
    ''' <param name="sender">Command object on which the event was raised.</param>
    ''' <param name="e">Event arguments.</param>
    ''' <remarks>
    ''' The tag property must be initialized with the item key.
    ''' </remarks>
    Private Sub AddNewClick(ByVal sender As Object, ByVal e As CommandEventArgs)
        Dim result As Boolean = True
        ' The Tag holds the folder name, set in CreateAddNewCommand.
        Dim folder As ApplicationFolder = ControlApp.RootFolder.Find(CStr(e.Command.Tag))
        If Not folder Is Nothing Then
            Dim addedItem As Boolean = folder.AddNew()
            If addedItem = result Then
                ' The view is refreshed only when the item was added to the folder being shown.
                If e.Command.Tag = mCurrentFolder.FolderName Then
                    CurrentContentView.RefreshData()
                End If
            Else
                'No se seleccionó un elemento.
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Get / Set the current ApplicationFolder displayed.
    ''' </summary>
    ''' <value>Application Folder to be loaded. Nothing to clear it.</value>
    ''' <remarks>
    ''' The Set operation will fail and exit if de UpdateCurrentFolder method
    ''' returns False.<br/>
    ''' It triggers the OnCurrentFolderChanged method.
    ''' </remarks>
    Public Property CurrentFolder() As ApplicationFolder
        Get
            Return mCurrentFolder
        End Get
        Set(ByVal value As ApplicationFolder)
            ' A folder whose pending data cannot be saved keeps the current folder, and the new
            ' folder is never loaded.
            If mCurrentFolder Is value Then Exit Property
            If Not UpdateCurrentFolder() Then
                ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("SaveError"), "", ToolTipIcon.Warning)
                Exit Property
            End If
            Cursor.Current = Cursors.WaitCursor
            ' The new folder loads before the old one unloads. The pager lets go of the old
            ' preview control first, so it never shows a control its folder has released.
            If Not value Is Nothing Then
                value.Load()
            End If
            If Not mCurrentFolder Is Nothing Then
                previewPager.ChildControl = Nothing
                mCurrentFolder.Unload()
            End If
            mCurrentFolder = value
            Me.OnCurrentFolderChanged()
            Me.ResetStatusBarInfo("")
            Cursor.Current = Cursors.Default
        End Set
    End Property

    ''' <summary>
    ''' Gets / Set a Content View to display.
    ''' </summary>
    ''' <value>Value to populate the content. Nothing to clear it.</value>
    ''' <remarks>
    ''' The set operation will perform if the value specified is not identical
    ''' to the content already being displayed.<br/>
    ''' If a previous content being displayed exists, it calls to SaveSettings
    ''' to preserve any change made by the user in the content.
    ''' </remarks>
    Public Property CurrentContentView() As ContentViewControl
        Get
            Return mCurrentContentView
        End Get
        Set(ByVal value As ContentViewControl)
            ' Assigning the same view again does nothing, so the view is not saved and disposed
            ' and then shown again.
            If mCurrentContentView Is value Then Exit Property
            If Not mCurrentContentView Is Nothing Then
                ' The outgoing view saves its settings and its merged ribbon is removed before it
                ' is disposed. Its handler is detached too, so a disposed view can never call back
                ' into this form.
                mCurrentContentView.SaveSettings()
                ribbon1.UnmergeRibbon()
                Me.uipContentContainer.Controls.Remove(mCurrentContentView)
                RemoveHandler mCurrentContentView.CurrentItemChanged, AddressOf CurrentItemChanged
                mCurrentContentView.Dispose()
                ControlApp.ControlApplication.ClearMemory()
            End If
            mCurrentContentView = value
            If Not mCurrentContentView Is Nothing Then
                mCurrentContentView.Dock = DockStyle.Fill
                mCurrentContentView.Bounds = Me.uipContentContainer.ClientRectangle
                ' The view stays hidden while it is docked, styled and has its ribbon merged, so
                ' that layout work is not shown step by step.
                mCurrentContentView.Visible = False
                Me.uipContentContainer.Controls.Add(mCurrentContentView)
                Me.VisualStyleManager1.AddControl(mCurrentContentView, True)
                If Not mCurrentContentView.RibbonControl Is Nothing Then
                    ribbon1.MergeRibbon(mCurrentContentView.RibbonControl)
                End If
                mCurrentContentView.Visible = True
                ' Command state is synced once by hand, before the handler is attached, so it
                ' holds even if the view never raises CurrentItemChanged.
                Me.OnCurrentItemChanged()
                AddHandler mCurrentContentView.CurrentItemChanged, AddressOf CurrentItemChanged
            End If
            Me.EnableCommands()
        End Set
    End Property

    ''' <summary>
    ''' Method to execute when the properties CurrentFolder changed.
    ''' </summary>
    ''' <remarks>
    ''' It updates the Navigation Panel by selecting the appropriate folder.<br/>
    ''' Then calls to the SetViews method to create needed radiobuttons for the
    ''' navigation menu.<br/>
    ''' It also configures the new buttons and preview content as required by the
    ''' new folder.<br/>
    ''' Selects the Home tab for the ribbon, in order to choose the menu.<br/>
    ''' Finally, calls to the EnableCommands method.
    ''' </remarks>
    Private Sub OnCurrentFolderChanged()
        If Not mCurrentFolder Is Nothing Then
            If Not mCurrentFolder.NavigatorPanel Is Nothing Then
                ' The tree selection is kept in step when the folder was chosen from the ribbon
                ' rather than from the tree.
                Dim tree As GridEX = Me.PanelTree(mCurrentFolder.NavigatorPanel)
                If Not tree Is Nothing Then
                    SelectFolderInTree(tree, mCurrentFolder)
                End If
                Me.uipNavigator.SelectedPanel = mCurrentFolder.NavigatorPanel
            End If
            ' Set the text and the image in the Content Group.
            Me.uipContentGroup.Text = mCurrentFolder.FolderName
            Me.uipContentGroup.ImageKey = mCurrentFolder.ImageKey
            ' Set the Navigation folders.
            Me.SetViews()

            ' Configure Reading Pane.
            If mCurrentFolder.Supports(FolderFeatures.ReadingPane) Then
                Me.previewPager.MinSize = mCurrentFolder.PreviewControl.FullSize
                Me.VisualStyleManager1.AddControl(mCurrentFolder.PreviewControl, True)
                Me.previewPager.ChildControl = mCurrentFolder.PreviewControl
                mCurrentFolder.PreviewControl.Visible = True
            End If

            ' Images for the commands
            cmdRecordsEdit.ImageKey = mCurrentFolder.EditImageKey
            cmdRecordsEdit.LargeImageKey = mCurrentFolder.EditImageKey
            cmdRecordsNew.ImageKey = mCurrentFolder.NewImageKey

            ' The Home tab is selected so that the folder's commands are visible.
            ribbon1.Tabs(0).Selected = True
        End If
        EnableCommands()
    End Sub

#Region " Views Options Handling "

    ''' <summary>
    ''' Build a UIRadioButton to represent a FolderView.
    ''' </summary>
    ''' <param name="view">Current view.</param>
    ''' <param name="width">Width to apply to the UIRadioButton.</param>
    ''' <returns>Resulting UIRadioButton</returns>
    Private Function CreateOptionForView(ByVal view As FolderView, ByVal width As Integer) As Janus.Windows.EditControls.UIRadioButton
        Dim newOption As Janus.Windows.EditControls.UIRadioButton
        newOption = New Janus.Windows.EditControls.UIRadioButton
        With newOption
            .Text = view.ViewName
            .Tag = view
            .BackColor = Color.Transparent
            .VisualStyleManager = Me.VisualStyleManager1
            .WordWrap = False
            ' The option is 15 px narrower than the pane, so a 200 px pane gives 185 px. It
            ' stretches with the pane through its anchors.
            .Size = New Size(width - 15, Me.Font.Height + 4)
            .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        End With
        Return newOption
    End Function

    ''' <summary>
    ''' Handles the CheckedChanged event for all the views options.
    ''' </summary>
    ''' <param name="sender">UIRadioButon causing the event.</param>
    ''' <param name="e">Event arguments</param>
    ''' <remarks>
    ''' Updates the CurrentFolder selected view, and calls to the
    ''' ShowCurrentFolderView method.
    ''' </remarks>
    Private Sub ViewOption_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim btnSender As Janus.Windows.EditControls.UIRadioButton
        btnSender = CType(sender, Janus.Windows.EditControls.UIRadioButton)
        If btnSender.Checked Then
            mCurrentFolder.CurrentView = CType(btnSender.Tag, FolderView)
            ShowCurrentFolderView()
        End If
    End Sub

    ''' <summary>
    ''' Build UIRadioButtons for each FolderView.
    ''' </summary>
    ''' <remarks>
    ''' If the current folder supports Multiple Views.<br/>
    ''' Each FolderView in the CurrentFolder is converted in a UIRadioButton.<br/>
    ''' then it gets added to the Right Reading Pane Category.
    ''' </remarks>
    Private Sub SetViews()
        Dim views As Integer, newOption As Janus.Windows.EditControls.UIRadioButton
        Dim pnlView As Janus.Windows.UI.Dock.UIPanel = Nothing

        ' Buscar el panel
        If Me.uipNavigator.SelectedPanel Is uipLogistics Then
            pnlView = uipLogisticsFolderView
        ElseIf Me.uipNavigator.SelectedPanel Is uipInventory Then
            pnlView = uipInventoryFolderView
        ElseIf Me.uipNavigator.SelectedPanel Is uipCatalogs Then
            pnlView = uipCatalogsFolderView
        ElseIf Me.uipNavigator.SelectedPanel Is uipConfiguration Then
            pnlView = uipConfigurationFolderView
        End If
        If Not pnlView Is Nothing Then

            ' Only folders that support multiple views get a view pane. Otherwise the pane is
            ' closed, but the content is still shown below.
            If mCurrentFolder.Supports(FolderFeatures.MultipleViews) Then
                newOption = Nothing
                ' Options are stacked from y = 4 down. Each option is Font.Height + 4 high, so
                ' with a 13 px font they sit at 4, 21, 38 and so on.
                views = 4
                pnlView.InnerContainer.Controls.Clear()
                Dim pager As New Janus.Windows.UI.Dock.UIPager()
                pager.Dock = DockStyle.Fill
                pager.VisualStyleManager = Me.VisualStyleManager1

                Dim grpbox As New Janus.Windows.EditControls.UIGroupBox()
                grpbox.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.ControlPanel
                grpbox.BackColor = SystemColors.Window
                grpbox.BorderColor = Color.Transparent
                grpbox.Height = 0

                For Each view As FolderView In mCurrentFolder.Views
                    newOption = Me.CreateOptionForView(view, pnlView.InnerContainer.Width)
                    If view Is mCurrentFolder.CurrentView Then
                        ' The option is checked before its handler is attached, so this does not
                        ' fire ShowCurrentFolderView. That runs once at the end instead.
                        newOption.Checked = True

                    End If
                    newOption.Location = New Point(8, views)
                    views += newOption.Height
                    AddHandler newOption.CheckedChanged, AddressOf Me.ViewOption_CheckedChanged
                    grpbox.Controls.Add(newOption)
                Next
                ' The group box is exactly as tall as its options. The pager's MinSize then lets
                ' it scroll when the panel is shorter.
                grpbox.Height = newOption.Bounds.Bottom
                grpbox.Width = pnlView.InnerContainer.Width
                pager.MinSize = New Size(0, grpbox.Height)
                pager.ScrollMode = Janus.Windows.UI.Dock.ScrollMode.Excessive
                pager.ChildControl = grpbox

                pnlView.InnerContainer.Controls.Add(pager)
                pnlView.Closed = False
            Else
                pnlView.Closed = True
            End If
            Me.VisualStyleManager1.AddControl(pnlView, True)
        End If
        ShowCurrentFolderView()
    End Sub

    ''' <summary>
    ''' Create / show the content for the current folder view.
    ''' </summary>
    ''' <remarks>
    ''' Gets the new CurrentContentView value.<br/>
    ''' If the folder view has a reading preview location, updates the content
    ''' group behavior accordingly.<br/>
    ''' If the current folder supports ReadingPane updates the BindingContext
    ''' and DataSource of the PreviewControl.<br/>
    ''' If the folder view has no content defined sets CurrentContentView to
    ''' Nothing.<br/>
    ''' Finally it calls to the EnableCommands method.
    ''' </remarks>
    Private Sub ShowCurrentFolderView()
        If Not mCurrentFolder Is Nothing Then
            ' Get the Content based on the selected view. The selected view
            ' could be Nothing, in this case gets the a content.
            Dim newContent As ContentViewControl = mCurrentFolder.CurrentContentView
            If Not newContent Is Nothing Then
                ' The view is told its FolderView before it becomes the current view, so it is set
                ' when the view is added and shown.
                newContent.FolderView = mCurrentFolder.CurrentView
                Me.CurrentContentView = newContent
                mCurrentContentView.Focus()

                ' Update Content Horizontal Preview. CurrentView is set
                ' already during the first SetViews call.
                Select Case mCurrentFolder.CurrentView.ReadingPaneLocation
                    Case ReadingPaneLocation.Off
                        Me.uipContentPreview.Closed = True
                    Case ReadingPaneLocation.Right
                        Me.uipContentGroup.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.Tabbed
                        Me.uipContentPreview.Closed = False
                    Case ReadingPaneLocation.Bottom
                        Me.uipContentGroup.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalFlow
                        Me.uipContentPreview.Closed = False
                End Select
                If mCurrentFolder.Supports(FolderFeatures.ReadingPane) Then
                    ' Sharing the view's BindingContext gives the preview the same currency
                    ' manager, so it follows the selected row.
                    mCurrentFolder.PreviewControl.BindingContext = CurrentContentView.BindingContext
                    mCurrentFolder.PreviewControl.DataSource = CurrentContentView.DataSource
                    previewPager.ChildControl = mCurrentFolder.PreviewControl
                End If
            Else
                Me.CurrentContentView = Nothing
            End If
        End If
        Me.ResetStatusBarInfo("")
        Me.EnableCommands()
    End Sub

#End Region

    ''' <summary>
    ''' Save preserved settings on the folder views, items being edited
    ''' and thing that require to do before a folder is updated or unloaded.
    ''' </summary>
    ''' <returns>False if the update failed, True otherwise.</returns>
    ''' <remarks>
    ''' The CurrentFolder.UpdateData method is called.
    ''' </remarks>
    Private Function UpdateCurrentFolder() As Boolean
        ' With no folder loaded, there is nothing to save, so the update counts as a success.
        If CurrentFolder IsNot Nothing Then
            Return CurrentFolder.UpdateData()
        End If
        Return True
    End Function

    ''' <summary>
    ''' Set the Enabled state for those commands depending on the folder feature
    ''' and item capabilities.
    ''' </summary>
    ''' <remarks>
    ''' Toggles the data related commad based in the CurrentFolder definition<br/>
    ''' method and the CurrentContentView.
    ''' </remarks>
    Private Sub EnableCommands()
        ' Recordds related commands.
        If (mCurrentContentView Is Nothing) OrElse Not mCurrentContentView.Printable Then
            rcmdPrint.Enabled = False
            rcmdPrintPreview.Enabled = False
        Else
            rcmdPrint.Enabled = True
            rcmdPrintPreview.Enabled = True
        End If
        ' The reading pane check box follows the current view's stored location.
        If Not Me.CurrentFolder Is Nothing AndAlso mCurrentFolder.Supports(FolderFeatures.ReadingPane) Then
            Me.rbngReadingPane.Visible = True
            Me.rcmdReadingPaneRight.Enabled = True
            Me.rcmdReadingPaneOff.Enabled = True
            Me.rcmdReadingPaneBottom.Enabled = True
            Select Case CurrentFolder.CurrentView.ReadingPaneLocation
                Case ReadingPaneLocation.Off : rcmdReadingPaneOff.Checked = True
                Case ReadingPaneLocation.Bottom : rcmdReadingPaneBottom.Checked = True
                Case ReadingPaneLocation.Right : rcmdReadingPaneRight.Checked = True
            End Select
        Else
            Me.rbngReadingPane.Visible = False
            Me.rcmdReadingPaneRight.Enabled = False
            Me.rcmdReadingPaneOff.Enabled = False
            Me.rcmdReadingPaneBottom.Enabled = False
        End If
        If mCurrentFolder IsNot Nothing Then
            ' The folder must both allow adding and support NewItem.
            Me.cmdRecordsNew.Enabled = mCurrentFolder.CanAdd AndAlso mCurrentFolder.Supports(FolderFeatures.NewItem)
        Else
            Me.cmdRecordsNew.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Method to execute when the properties mCurrentContentView.SelectedItem changed.
    ''' </summary>
    ''' <remarks>
    ''' Shows or hides the reading preview as the current folder requires.<br/>
    ''' Updates the Record related operations to be enabled as required by the
    ''' CurrentContentView capabilities.
    ''' </remarks>
    Private Sub OnCurrentItemChanged()
        If CurrentContentView Is Nothing Then
            previewPager.Visible = False
        Else
            ' The pager shows only when the folder has a reading pane and the preview panel is
            ' open.
            If CurrentFolder.Supports(FolderFeatures.ReadingPane) Then
                If Not Me.uipContentPreview.Closed Then
                    Me.previewPager.Visible = True
                End If
            Else
                Me.previewPager.Visible = False
            End If
        End If

        If CurrentContentView IsNot Nothing Then
            ' The view settles these once at load and again on each item change.
            Me.cmdRecordsDelete.Enabled = CurrentContentView.CanDelete
            Me.cmdRecordsEdit.Enabled = CurrentContentView.CanEdit
        End If
    End Sub

    ''' <summary>
    ''' Synchronously handles the ItemChanged event from the CurrentContentView.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' Calls the OnCurrentItemChanged method at the end of the CurrentItemChanged
    ''' event scope.
    ''' </remarks>
    Private Sub CurrentItemChanged(ByVal sender As Object, ByVal e As EventArgs)
        OnCurrentItemChanged()
    End Sub

    ''' <summary>
    ''' Configures and updates MainForm layout with user / application settings.
    ''' </summary>
    ''' <remarks>
    ''' If the ReadSettingsFromDS property is enabled (True) the main form is
    ''' initialized using the defaults form user settings or values found in the
    ''' application settings database, otherwise, the main form defaults are used.<br/>
    ''' Then it creates the dynamics colors to use in the main form based upon
    ''' the current VisualStyleManager definition.<br/>
    ''' It also configures a number of command properties to match the application
    ''' configuration settings.
    ''' </remarks>
    Public Sub InitializeMainForm()
        If ControlApp.ReadSettingsFromDS Then
            ' read settings from the database.
            Dim drows As ConfigDataSet.ApplicationSettingsRow
            drows = ControlApp.AppSettings()

            ' Manual start position is required for the stored Left and Top values to take effect.
            Me.StartPosition = FormStartPosition.Manual
            Me.WindowState = CType(drows.FormWindowState, System.Windows.Forms.FormWindowState)
            Try
                Me.Left = drows.FormLeft
                Me.Top = drows.FormTop
                Me.Width = drows.FormWidth
                Me.Height = drows.FormHeight
            Catch ex As Exception
                Me.Left = 0
                Me.Top = 0
                Me.Width = 1064
                Me.Height = 800
            End Try
            Dim buffer As Byte() = Nothing
            Dim ms As MemoryStream = Nothing

            ' Layouts are stored as Base64 text of the layout stream. They load only when the
            ' column is not null and the matching user setting allows it.
            If Not drows.IsPanelLayoutNull Then
                If My.Settings.LoadPanelManagerSettings Then
                    buffer = Convert.FromBase64String(drows.PanelLayout)
                    ms = New MemoryStream(buffer)
                    Me.panelManager.LoadLayoutFile(ms)
                    ms.Close()
                End If
            End If
            If Not drows.IsCommandsLayoutNull Then
                If My.Settings.LoadCommandManagerSettings Then
                    buffer = Convert.FromBase64String(drows.CommandsLayout)
                    ms = New MemoryStream(buffer)
                    Me.ribbon1.LoadLayoutFile(ms)
                    ms.Close()
                End If
            End If
        End If
        Me.CreateVisualStyleColors()
        cmdHideMinimized.Checked = My.Settings.HideWhenMinimized
        ' The tray menu item mirrors the ribbon command so both show the same state.
        ControlApp.ControlApplication.mnuHideMinimized.Checked = Me.cmdHideMinimized.Checked
        HelpProvider1.HelpNamespace = My.Settings.HelpPath
        SetVersionStatusBar()
        ConfigureLoggedUser()
        ' This is set last, after layout, colors and the signed-in user have all been configured.
        initialized = True
    End Sub

    Public Sub CloseSession()
        CurrentContentView.Visible = False
        ControlApp.ControlApplication.isUserLogged = False
        ControlApp.ControlApplication.UserLogged = Nothing
        ribbon1.UnmergeRibbon()
        ConfigureLoggedUser()

    End Sub

    Private Sub LoadCatalogs()
        ResetStatusBarInfo(ControlApp.ControlApplication.AppResources.GetString("CatalogsLoading"))
        ControlApp.ControlApplication.Catalogos = Library.Catalogs.CatalogosFactory.Create(My.Settings.OperationMode, My.Settings.Sucursal, My.Settings.WebServiceURL)

        ' Image index 0 means the catalogs loaded and 1 means they failed. The tooltip uses the
        ' matching message.
        Me.stbEstatusCatalogos.ImageIndex = CInt(IIf(ControlApp.ControlApplication.Catalogos.IsLoaded, 0, 1))
        Me.stbEstatusCatalogos.SuperTipSettings.Text = CStr(IIf(ControlApp.ControlApplication.Catalogos.IsLoaded, ControlApp.ControlApplication.AppResources.GetString("CatalogsLoaded"), ControlApp.ControlApplication.AppResources.GetString("CatalogsError")))

    End Sub

    Public Sub ConfigureLoggedUser()
        Dim configured As Boolean = ControlApp.ControlApplication.isUserLogged

        ' Clearing the current folder first saves and unloads it before the root folder list is
        ' cleared and rebuilt. It also removes the view and its merged ribbon.
        Me.CurrentFolder = Nothing
        If Not mCurrentFolder Is Nothing Then
            ' The folder could not save its pending data, but it belongs to the previous session.
            previewPager.ChildControl = Nothing
            mCurrentFolder.Unload()
            mCurrentFolder = Nothing
            Me.OnCurrentFolderChanged()
        End If

        cmdNavigationPanel.Enabled = configured
        uipNavigator.Closed = Not configured

        Me.rtabHome.Visible = configured
        Me.rcbNew.Visible = configured
        Me.rcbPrint.Visible = configured
        Me.rcbPrintPreview.Visible = configured
        Me.rcbPassword.Visible = configured
        Me.rcbClose.Visible = configured
        ' Sync is offered only on this POS type.
        Me.cmdSync.Visible = configured AndAlso My.Settings.PosType = Utilities.PosType.MiniPu
        Me.cmdCatalogs.Visible = configured
        SetConnectionStatusBar()

        ' The folders are rebuilt from scratch on every sign-in and sign-out, so folders from the
        ' previous user never survive.
        ControlApp.RootFolder.Folders.Clear()

        If configured Then
            LoadCatalogs()
            Select Case My.Settings.Integracion
                Case Utilities.TipoIntegracion.Bancomer
                    Try
                        Dim content As String
                        Dim configPath As String = Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "PinPadConfig.txt")
                        Dim reader As New StreamReader(configPath)
                        content = reader.ReadToEnd()
                        reader.Close()
                        ' The key load runs only when the terminal config file next to the
                        ' executable has CARGALLAVE set to 1, with any spaces after the colon.
                        Dim patternLoadKey As String = "CARGALLAVE:\s*1"
                        Dim replaceLoadKey As String = "CARGALLAVE:0"
                        If Regex.IsMatch(content, patternLoadKey) Then
                            ResetStatusBarInfo(ControlApp.ControlApplication.AppResources.GetString("PinPadLoading"))
                            'Pedir llave
                            Dim bancomer As New BancomerIntegration()
                            If bancomer.SendRequest() Then
                                My.Settings.BancomerKeysLoaded = True
                            Else
                                ControlApp.ControlApplication.BallonMsg(bancomer.Message, "Bancomer Applinet", ToolTipIcon.Warning)
                            End If
                            ' The flag is rewritten to 0 whether or not the request succeeded, so
                            ' a load is tried only once per flag. If an exception is thrown before
                            ' the write, the file is left unchanged and the load is tried again at
                            ' the next sign-in.
                            bancomer.SaveRequest()
                            content = Regex.Replace(content, patternLoadKey, replaceLoadKey)
                            Dim writer As New StreamWriter(configPath)
                            writer.Write(content)
                            writer.Close()
                        End If
                    Catch ex As Exception
                        ControlApp.ControlApplication.BallonMsg("Ocurrió un error al intentar cargar las llaves al PinPad" _
                                        & vbCrLf _
                                        & ex.Message _
                                        , "", ToolTipIcon.Error)
                    End Try

                Case Utilities.TipoIntegracion.FirstData
                    Try
                        ResetStatusBarInfo(ControlApp.ControlApplication.AppResources.GetString("PinPadLoading"))
                    Catch ex As Exception
                        ResetStatusBarInfo(ex.Message)
                    End Try
            End Select
            ribbon1.Minimized = False

            ' Child folders must exist before the permission checks below give each allowed folder
            ' its navigator panel and tree.
            ControlApp.RootFolder.AddChildFolders()

            ' NotNavigatorFolders processing
            With ControlApp.RootFolder
                If ControlApp.ControlApplication.UserLogged.CanLogisticsFolder Then

                    .LogisticsFolder.NavigatorPanel = uipLogistics
                    CreateTreeNode(treeLogistics, .LogisticsFolder)

                    uipLogistics.Closed = False
                    uipLogistics.Enabled = True
                Else
                    Me.treeLogistics.DataSource = Nothing

                    Me.uipLogistics.Closed = True
                    Me.uipLogistics.Enabled = False
                End If
                If ControlApp.ControlApplication.UserLogged.CanInventoryFolder Then
                    .InventoryFolder.NavigatorPanel = uipInventory
                    CreateTreeNode(treeInventory, .InventoryFolder)

                    uipInventory.Closed = False
                    uipInventory.Enabled = True
                Else
                    Me.treeInventory.DataSource = Nothing

                    Me.uipInventory.Closed = True
                    Me.uipInventory.Enabled = False
                End If
                If ControlApp.ControlApplication.UserLogged.CanCatalogsFolder Then
                    .CatalogsFolder.NavigatorPanel = uipCatalogs
                    CreateTreeNode(treeCatalogs, .CatalogsFolder)

                    uipCatalogs.Closed = False
                    uipCatalogs.Enabled = True
                Else
                    Me.treeCatalogs.DataSource = Nothing

                    Me.uipCatalogs.Closed = True
                    Me.uipCatalogs.Enabled = False
                End If
                If ControlApp.ControlApplication.UserLogged.CanConfigurationFolder Then
                    .ConfigurationFolder.NavigatorPanel = uipConfiguration
                    CreateTreeNode(treeConfiguration, .ConfigurationFolder)

                    uipConfiguration.Closed = False
                    uipConfiguration.Enabled = True
                Else
                    Me.treeConfiguration.DataSource = Nothing

                    Me.uipConfiguration.Closed = True
                    Me.uipConfiguration.Enabled = False
                End If
            End With

            ' These commands are built from the folder list, so they must come after
            ' AddChildFolders. Otherwise the New and Go To menus would miss folders.
            Me.CreateAddNewCommands()
            Me.CreateGoToCommands()

            ' Select the first folder, or show the no permission message if
            ' there are no folders.
            If ControlApp.RootFolder.Folders.Count = 0 Then
                ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("NoPermission"), "", ToolTipIcon.Warning)
                Me.CurrentFolder = Nothing
                ribbon1.Minimized = True
                uipNavigator.Closed = True
                cmdNavigationPanel.Enabled = False
            Else
                ribbon1.Minimized = False
                ribbon1.SelectedTab = Me.rtabHome
                Me.CurrentFolder = ControlApp.RootFolder.Folders.Item(0)
            End If
        Else
            ' manage not configured ui.
            Me.ribbon1.Minimized = True
            ' When no one is signed in, the login folder is the only root folder, so index 0 is
            ' always it.
            ControlApp.RootFolder.AddLoginFolder()
            ' An index of -1 shows no image, so the catalog status icon is cleared until the next
            ' sign-in.
            stbEstatusCatalogos.ImageIndex = -1
            Me.CurrentFolder = ControlApp.RootFolder.Folders(0)
            ' The Go To commands belonged to the previous user's folders.
            Me.ribbon1.ControlBoxMenu.RightCommands.Clear()
        End If
        ControlApp.ControlApplication.ClearMemory()
        Me.CurrentContentView.Focus()
    End Sub

    ''' <summary>
    ''' Sets the main form properties and handlers needed.
    ''' </summary>
    ''' <remarks>
    ''' Calls the SetGridEXTreeProperties method for each GridEX Tree used
    ''' in the navigational pane.
    ''' </remarks>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        Me.VisualStyleManager1.AddControl(Me, True)
        SetGridEXTreeProperties(treeLogistics)
        SetGridEXTreeProperties(treeInventory)
        SetGridEXTreeProperties(treeCatalogs)
        SetGridEXTreeProperties(treeConfiguration)
    End Sub

    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Select Case Me.WindowState
            Case FormWindowState.Minimized
                ' The window goes to the tray only when the hide-when-minimized option is checked.
                If cmdHideMinimized.Checked Then
                    Me.Hide()
                End If
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Load dynamic colors based upon the current VisualStyleManager definition.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' Clears the existing ColorSchemes one.<br/>
    ''' Creates a new ColorScheme with:<br/>
    ''' <ul>
    ''' <li>VisualStyle = Vista.</li>
    '''  <li>UseThemes = True</li>
    ''' <li>Office2007ColorScheme = Black.</li>
    ''' </ul>
    ''' Set the ColorScheme as the default one.
    ''' </remarks>
    Private Sub frmMainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The default scheme name is cleared before the schemes are removed, so it never names a
        ' scheme that no longer exists. It is set again only after the new scheme is added.
        Me.VisualStyleManager1.DefaultColorScheme = String.Empty
        Me.VisualStyleManager1.ColorSchemes.Clear()
        Dim csVista As Janus.Windows.Common.JanusColorScheme
        csVista = New Janus.Windows.Common.JanusColorScheme("Default")
        csVista.VisualStyle = Janus.Windows.Common.VisualStyle.Vista
        csVista.UseThemes = True
        csVista.Office2007ColorScheme = Janus.Windows.Common.Office2007ColorScheme.Black
        Janus.Windows.Common.VisualStyleManager.DefaultOffice2007ColorScheme =
        Janus.Windows.Common.Office2007ColorScheme.Black
        VisualStyleManager1.ColorSchemes.Add(csVista)
        VisualStyleManager1.DefaultColorScheme = "Default"
    End Sub

    ''' <summary>
    ''' Hides the tray icon, saves the settings and releases the current content
    ''' before the form closes.
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub OnClosing(ByVal e As CancelEventArgs)
        ' The tray icon is hidden first so it does not stay in the notification area after exit.
        ControlApp.ControlApplication.iconTray.Visible = False
        Try
            Try
                ' Setting the view to Nothing makes the view save its own settings and be
                ' disposed.
                SaveSettings()
                Me.CurrentContentView = Nothing
                ControlApp.ControlApplication.ClearMemory()
            Catch ex As Exception
                ' Nothing to do here.
            End Try
        Finally
            ' The base call is in a Finally block, so a failure while saving never blocks closing.
            ' Any exception while saving is swallowed.
            MyBase.OnClosing(e)
        End Try
    End Sub

    ''' <summary>
    ''' Save main form persistent settings.
    ''' </summary>
    ''' <remarks>
    ''' The user settings are saved in the application settings object and stored
    ''' in the dataset.<br/>
    ''' <ul>
    ''' <li>General Form geometry settings.</li>
    ''' <li>CurrentFolder name.</li>
    ''' <li>Panel Manager current location for panels.</li>
    ''' <li>Ribbon commands manager settings.</li>
    ''' </ul>
    ''' </remarks>
    Public Sub SaveSettings()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Try
            ControlApp.AppSettings().BeginEdit()

            'Save Panel properties
            Dim ms As New MemoryStream
            Me.panelManager.SaveLayoutFile(ms)
            ControlApp.AppSettings().PanelLayout = Convert.ToBase64String(ms.ToArray)
            ms.Close()
            'Save Ribbon and RibbonControl properties
            ms = New MemoryStream
            ' Commands added at run time are removed first, so the saved ribbon layout never
            ' contains per-session or per-folder commands.
            RemoveRibbonDynamicCommands()
            Me.ribbon1.SaveLayoutFile(ms)
            ControlApp.AppSettings().CommandsLayout = Convert.ToBase64String(ms.ToArray)
            ms.Close()

            ' The bounds are stored only in the Normal state. A maximized or minimized window
            ' would otherwise overwrite the restored size, while WindowState itself is always
            ' saved.
            If Me.WindowState = FormWindowState.Normal Then
                ControlApp.AppSettings().FormLeft = Me.Left
                ControlApp.AppSettings().FormTop = Me.Top
                ControlApp.AppSettings().FormWidth = Me.Width
                ControlApp.AppSettings().FormHeight = Me.Height
            End If
            ControlApp.AppSettings().FormWindowState = CInt(Me.WindowState)
            ' Any exception here is swallowed by the catch below. In that case SaveAppSettings
            ' is skipped.
            If Not Me.CurrentFolder Is Nothing Then
                ControlApp.AppSettings().CurrentFolderName = Me.CurrentFolder.FolderName
            End If
            ControlApp.SaveAppSettings()

        Catch ex As Exception
            ' Nothing to do here.
        End Try
        Cursor.Current = Cursors.Default
    End Sub

End Class
