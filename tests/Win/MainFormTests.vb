Imports System.Windows.Forms
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Configuration
Imports Garnevik.PuntoVenta.Win
Imports Settings = Garnevik.PuntoVenta.Win.My.MySettings

Namespace Win
    ''' <summary>The program as its start joins it (ControlApp.Start, frmMain, the login folder), against the database
    ''' and, in remote mode, the SOAP server stand-in at the WebServiceURL of tests/App.config.</summary>
    Public Class MainFormTests

        ' ControlApp.Start: frmMain on the login folder; the tray item and the ribbon command hold one option.
        <Fact>
        Public Sub StartOpensTheLoginFolder()
            Ui.Run(Sub()
                       ' The Finally closes the form even when an assertion fails, so the next
                       ' test starts from a fresh frmMain.
                       Dim main As frmMain = Ui.Start()
                       Try
                           ' Before any login the login folder and its dashboard view are current
                           ' and the navigator pane is closed.
                           Assert.IsType(Of LoginFolder)(main.CurrentFolder)
                           Assert.IsType(Of LoginDashboardView)(main.CurrentContentView)
                           Assert.True(main.uipNavigator.Closed)
                           ' The tray icon is shown on start and its context menu holds the
                           ' hide-when-minimized item.
                           Assert.True(ControlApplication.iconTray.Visible)
                           Assert.Contains(ControlApplication.mnuHideMinimized, ControlApplication.iconTray.ContextMenuStrip.Items.Cast(Of Object)())
                           ' Clicking the tray item checks the ribbon command and turns the
                           ' setting on; clicking the ribbon command then clears both, so either
                           ' control drives the same state.
                           ControlApplication.mnuHideMinimized.PerformClick()
                           Assert.True(main.cmdHideMinimized.Checked AndAlso Settings.Default.HideWhenMinimized)
                           Ui.Click(main, "cmdHideMinimized")
                           ' False of an OrElse needs both parts false: the tray item unchecked
                           ' and the setting off.
                           Assert.False(ControlApplication.mnuHideMinimized.Checked OrElse Settings.Default.HideWhenMinimized)
                       Finally
                           main.Close()
                       End Try
                   End Sub)
        End Sub

        ' LoginDashboardView: empty fields are refused, a wrong password or an unknown login is marked, the right one
        ' builds the folder tree from the user's permission rows; the application menu's Close goes back to the login.
        <Theory>
        <InlineData(OperationMode.Local)>
        <InlineData(OperationMode.Remoto)>
        Public Sub LogInAndOut(mode As OperationMode)
            Ui.Run(Sub()
                       ' The mode is set before Ui.Start, so start and login use the local or
                       ' remote classes throughout this case.
                       Settings.Default.OperationMode = mode
                       Dim main As frmMain = Ui.Start()
                       Try
                           Dim view As LoginDashboardView = DirectCast(main.CurrentContentView, LoginDashboardView)
                           ' Empty login and password are refused before any check, with a balloon
                           ' rather than a field error.
                           Ui.LogIn(view, "", "")
                           Assert.Equal(Ui.Message("LoginRequired"), Ui.Balloon())
                           ' A wrong password puts the error on the password field.
                           Ui.LogIn(view, "admin", "otra")
                           Assert.Equal(Ui.Message("InvalidPassword"), view.ErrorProvider1.GetError(view.txtPassword))
                           ' An unknown login puts it on the login field instead; after three
                           ' refusals nobody is logged in.
                           Ui.LogIn(view, "nadie", "admin")
                           Assert.Equal(Ui.Message("InvalidLogin"), view.ErrorProvider1.GetError(view.txtLogin))
                           Assert.False(ControlApplication.isUserLogged)

                           Ui.LogIn(view, "admin", "admin")
                           Assert.True(ControlApplication.isUserLogged)
                           ' The status bar names the mode the login went through.
                           Assert.StartsWith(If(mode = OperationMode.Local, "Local", "Remoto"), main.sbConnected.Text)
                           ' The admin's permission rows give four root folders in this order, and
                           ' the configuration folder two sub-folders.
                           Assert.Equal({"LogisticsFolder", "InventoryFolder", "CatalogsFolder", "ConfigurationFolder"},
                                        ControlApp.RootFolder.Folders.Cast(Of ApplicationFolder)().Select(Function(f) f.GetType().Name))
                           Assert.Equal({"UsuariosFolder", "GruposUsuarioFolder"},
                                        ControlApp.RootFolder.ConfigurationFolder.Folders.Cast(Of ApplicationFolder)().Select(Function(f) f.GetType().Name))
                           Assert.IsType(Of LogisticsFolder)(main.CurrentFolder)

                           ' rcbClose logs out and returns to the login folder.
                           Ui.Click(main, "rcbClose")
                           Assert.False(ControlApplication.isUserLogged)
                           Assert.IsType(Of LoginFolder)(main.CurrentFolder)

                           ' Signing out of Máximos y mínimos with a minimum typed over the maximum: the edit can't be saved, yet
                           ' the login folder replaces that folder and its view.
                           Ui.LogIn(DirectCast(main.CurrentContentView, LoginDashboardView), "admin", "admin")
                           ' The articles folder is picked from the inventory folder by its type.
                           main.CurrentFolder = ControlApp.RootFolder.InventoryFolder.Folders(GetType(ArticulosFolder))
                           Dim maxmin As ArticulosGridEXView = DirectCast(main.CurrentContentView, ArticulosGridEXView)
                           ' Searching DES-001 loads its row into the grid.
                           maxmin.ArticulosFilterControl1.txtArticulo.Text = "DES-001"
                           maxmin.ArticulosFilterControl1.cmdSearch.PerformClick()
                           ' The GridEX control found by name holds a DataGridView, the first of
                           ' which is the grid edited.
                           Dim grid As DataGridView = maxmin.Controls.Find("GridEX", True).Single().Controls.OfType(Of DataGridView)().First()
                           grid.CurrentCell = grid.Rows(0).Cells("Minimo")
                           grid.BeginEdit(True)
                           ' 999999 goes into the first row's Minimo cell, and
                           ' NotifyCurrentCellDirty leaves it as an uncommitted change.
                           grid.EditingControl.Text = "999999"
                           grid.NotifyCurrentCellDirty(True)
                           Ui.Click(main, "rcbClose")
                           ' The SaveError balloon is the refused save of that pending Minimo.
                           Assert.Equal(Ui.Message("SaveError"), Ui.Balloon())
                           Assert.IsType(Of LoginFolder)(main.CurrentFolder)
                           Assert.IsType(Of LoginDashboardView)(main.CurrentContentView)
                       Finally
                           main.Close()
                           ' Puts the mode back to Remoto, the value every test in this file
                           ' restores, so a Local case does not carry into later tests.
                           Settings.Default.OperationMode = OperationMode.Remoto
                       End Try
                   End Sub)
        End Sub

        ' The application menu's help desk, without Resources\helpdesk.exe, opens HelpDeskURL: Mono's shell refuses a web
        ' address, so xdg-open (here one that writes down what it is given) opens it; where none can start, the message.
        <Fact>
        Public Sub HelpDeskOpensItsAddress()
            ' A new temporary directory per run holds the script and its output.
            Dim dir As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
            Dim opener As String = IO.Path.Combine(dir, "xdg-open"), path As String = Environment.GetEnvironmentVariable("PATH")
            ' The script writes its first argument to a file named a and then renames it to url,
            ' so url appears only once its content is complete and the wait below never reads it
            ' half written.
            IO.File.WriteAllText(opener, "#!/bin/sh" & vbLf & "echo ""$1"" > """ & dir & "/a"" && mv """ & dir & "/a"" """ & dir & "/url""" & vbLf)
            ' The script must be executable before the click; WaitForExit ensures chmod has
            ' finished.
            Process.Start("/bin/chmod", "+x " & opener).WaitForExit()
            Ui.Run(Sub()
                       Dim main As frmMain = Ui.Start()
                       Try
                           ' The directory goes first on PATH, so this xdg-open is found before
                           ' any other.
                           Environment.SetEnvironmentVariable("PATH", dir & ":" & path)
                           Ui.Click(main, "cmdHelpDesk")
                           ' The opener runs as a separate process, so the test waits for url
                           ' instead of reading it at once.
                           Ui.WaitFor(Function() IO.File.Exists(IO.Path.Combine(dir, "url")))
                           ' Trim removes the newline that echo adds.
                           Assert.Equal(Settings.Default.HelpDeskURL, IO.File.ReadAllText(IO.Path.Combine(dir, "url")).Trim())
                           IO.File.Delete(opener)
                           ' With the script deleted and PATH set to the directory alone, no
                           ' opener can start and the menu shows ErrorHelp.
                           Environment.SetEnvironmentVariable("PATH", dir)
                           Ui.Click(main, "cmdHelpDesk")
                           Assert.StartsWith(Ui.Message("ErrorHelp"), Ui.Balloon())
                       Finally
                           ' PATH is restored before the form closes and the directory is deleted
                           ' with all it holds.
                           Environment.SetEnvironmentVariable("PATH", path)
                           main.Close()
                           IO.Directory.Delete(dir, True)
                       End Try
                   End Sub)
        End Sub

        ' frmPassword from the application menu: the current password is checked, then the new one logs in.
        <Fact>
        Public Sub ChangeOwnPassword()
            ' A new login each run, clave plus 8 hex characters, so the user created here never
            ' collides with an earlier one.
            Dim login As String = "clave" & Guid.NewGuid().ToString("N").Substring(0, 8)
            Dim usuarios As IDataClass = UsuarioFactory.Create(OperationMode.Local, "")
            Dim ds As DataSet = usuarios.GetRecord("-1")
            Dim row As DataRow = ds.Tables("Usuarios").NewRow()
            row("clv_usuario") = -1
            row("nombre") = "Prueba " & login
            row("login") = login
            row("password") = "secreto"
            row("clv_grupousuario") = 1
            ' Enabled and in group 1 so it can log in; cambia_password is set True as well.
            row("habilitado") = True
            row("cambia_password") = True
            ds.Tables("Usuarios").Rows.Add(row)
            ' "-1" is the key of the new user record; the save must succeed before the screen part
            ' runs.
            Assert.True(usuarios.SaveRecord("-1", ds))

            Ui.Run(Sub()
                       ' Local mode, matching the classes the user was created through.
                       Settings.Default.OperationMode = OperationMode.Local
                       Dim main As frmMain = Ui.Start()
                       Try
                           Ui.LogIn(DirectCast(main.CurrentContentView, LoginDashboardView), login, "secreto")
                           ' The answer for frmPassword is registered before rcbPassword opens the
                           ' dialog; the callback fills and submits the form.
                           Ui.Answer(Of frmPassword)(Sub(f)
                                                         f.txtPassword.Text = "mala"
                                                         f.txtNewPassword.Text = "nueva"
                                                         f.txtConfirmPassword.Text = "nueva"
                                                         f.cmdOK.PerformClick()
                                                         ' A wrong current password leaves the dialog open
                                                         ' with the error on that field, so the second click
                                                         ' with the right one completes the change.
                                                         Assert.Equal(Ui.Message("PasswordChangePrevious"), f.ErrorProvider1.GetError(f.txtPassword))
                                                         f.txtPassword.Text = "secreto"
                                                         f.cmdOK.PerformClick()
                                                     End Sub)
                           Ui.Click(main, "rcbPassword")
                           ' Success is reported in a balloon once the dialog is done.
                           Assert.Equal(Ui.Message("PasswordChangeSuccess"), Ui.Balloon())
                       Finally
                           main.Close()
                           Settings.Default.OperationMode = OperationMode.Remoto
                       End Try
                   End Sub)
            ' Outside the screen, the new password logs in through the local factory, showing the
            ' change was stored.
            Assert.Equal(ValidateUserResult.Success, UsuarioFactory.Create(OperationMode.Local, login, "nueva", "").LoginResult)
        End Sub

        ' frmOptions from the application menu, logged in: the fields show the station's settings (mode, integration,
        ' price list, branch); choosing local mode, another integration and price list and OK saves them, and the next
        ' factory call is local. The save is seen and stopped, so the user's settings file stays as it was.
        <Fact>
        Public Sub OptionsSaveTheStationSettings()
            Ui.Run(Sub()
                       ' saved stays Nothing unless a settings save happens; the handler fills it
                       ' with the four values at that moment.
                       Dim saved As Object() = Nothing
                       Dim saving As System.Configuration.SettingsSavingEventHandler = Sub(s, e)
                                                                                          With Settings.Default
                                                                                              saved = {.OperationMode, .Integracion, .ListaPrecios, .Sucursal}
                                                                                          End With
                                                                                          ' Cancel stops the write to the settings file while
                                                                                          ' the values are still captured.
                                                                                          e.Cancel = True
                                                                                      End Sub
                       ' Set before Ui.Start so frmOptions opens with these as its current values.
                       Settings.Default.Integracion = TipoIntegracion.Bancomer
                       Settings.Default.ListaPrecios = ListaPrecios.Precio3
                       Dim main As frmMain = Ui.Start()
                       ' Attached only after start, so only saves made during the test are
                       ' captured.
                       AddHandler Settings.Default.SettingsSaving, saving
                       Try
                           Ui.LogIn(DirectCast(main.CurrentContentView, LoginDashboardView), "admin", "admin")
                           Ui.Answer(Of frmOptions)(Sub(f)
                                                        ' The station starts in remote mode, the value the
                                                        ' other tests restore.
                                                        Assert.True(f.optRemoto.Checked)
                                                        ' The integration list shows four options in this
                                                        ' order by their item text.
                                                        Assert.Equal({"NoIntegrado", "Bancomer", "Verifone", "FirstData"},
                                                                     f.cmbIntegracion.Items.Cast(Of Object).Select(Function(i) f.cmbIntegracion.GetItemText(i)))
                                                        ' Compares the three selections element by element:
                                                        ' integration, price list and branch 1.
                                                        Assert.Equal({TipoIntegracion.Bancomer, ListaPrecios.Precio3, 1},
                                                                     {f.cmbIntegracion.SelectedItem, f.cmbListaPrecios.SelectedItem, f.cmbSucursal.Value})
                                                        ' Local mode, another integration and price list 4,
                                                        ' then OK, which saves the settings.
                                                        f.optLocal.Checked = True
                                                        f.cmbIntegracion.SelectedItem = TipoIntegracion.FirstData
                                                        f.cmbListaPrecios.SelectedItem = ListaPrecios.Precio4
                                                        f.btnOK.PerformClick()
                                                    End Sub)
                           Ui.Click(main, "cmdOptions")
                           ' The handler saw the new values at save time, with the branch left at
                           ' 1.
                           Assert.Equal({OperationMode.Local, TipoIntegracion.FirstData, ListaPrecios.Precio4, 1}, saved)
                           ' The factory follows the saved mode at once and returns a local user
                           ' object.
                           Assert.IsType(Of LUsuario)(UsuarioFactory.Create(Settings.Default.OperationMode, "admin", "admin", Settings.Default.WebServiceURL))
                       Finally
                           ' The handler is removed and every changed setting restored even when
                           ' an assertion fails.
                           RemoveHandler Settings.Default.SettingsSaving, saving
                           main.Close()
                           Settings.Default.OperationMode = OperationMode.Remoto
                           Settings.Default.Integracion = TipoIntegracion.NoIntegrado
                           Settings.Default.ListaPrecios = ListaPrecios.Precio3
                       End Try
                   End Sub)
        End Sub

        ' Catálogos → Almacenes: the view lists the branch's warehouses; cmdAlmacenDefault makes the chosen row's
        ' warehouse the station's primary one.
        <Theory>
        <InlineData(OperationMode.Local)>
        <InlineData(OperationMode.Remoto)>
        Public Sub WarehousesSetThePrimaryOne(mode As OperationMode)
            Ui.Run(Sub()
                       ' A known primary warehouse first, so the change to ALM02 is visible.
                       Settings.Default.OperationMode = mode
                       Settings.Default.AlmacenPrimario = "ALM01"
                       Dim main As frmMain = Ui.Start()
                       Try
                           Ui.LogIn(DirectCast(main.CurrentContentView, LoginDashboardView), "admin", "admin")
                           ' The warehouses view of the catalogs folder, picked by its type.
                           main.CurrentFolder = ControlApp.RootFolder.CatalogsFolder.Folders(GetType(AlmacenesFolder))
                           Dim view As AlmacenesGridEXView = DirectCast(main.CurrentContentView, AlmacenesGridEXView)
                           Dim grid As Janus.Windows.GridEX.GridEX = DirectCast(view.Controls.Find("GridEX", True).Single(), Janus.Windows.GridEX.GridEX)
                           ' Sorted before comparing, so the grid's own row order does not matter:
                           ' the branch lists 01, ALM01 and ALM02.
                           Assert.Equal({"01", "ALM01", "ALM02"}, Enumerable.Range(0, grid.RowCount).Select(Function(i) CStr(grid.GetRow(i).Cells("Almacen").Value)).OrderBy(Function(a) a))
                           ' Selecting ALM02 and clicking the default button writes it to
                           ' AlmacenPrimario.
                           view.GridSelectedItem = "ALM02"
                           Ui.Click(view, "cmdAlmacenDefault")
                           Assert.Equal("ALM02", Settings.Default.AlmacenPrimario)
                       Finally
                           main.Close()
                           Settings.Default.OperationMode = OperationMode.Remoto
                           Settings.Default.AlmacenPrimario = ""
                       End Try
                   End Sub)
        End Sub

        ' GruposUsuarioDataForm from the list's New: a report ticked in its grid, left as the grid's pending edit when
        ' Save is clicked, is saved with the group.
        <Theory>
        <InlineData(OperationMode.Local)>
        <InlineData(OperationMode.Remoto)>
        Public Sub GroupSavedWithATickedReport(mode As OperationMode)
            ' A unique group name per run, used afterwards to find the saved group.
            Dim nombre As String = "Grupo " & Guid.NewGuid().ToString("N").Substring(0, 8)
            Ui.Run(Sub()
                       Settings.Default.OperationMode = mode
                       Dim main As frmMain = Ui.Start()
                       Try
                           Ui.LogIn(DirectCast(main.CurrentContentView, LoginDashboardView), "admin", "admin")
                           ' Choosing the folder shows its list; the New click below opens the
                           ' data form that the registered answer fills.
                           main.CurrentFolder = ControlApp.RootFolder.ConfigurationFolder.Folders(GetType(GruposUsuarioFolder))
                           Ui.Answer(Of GruposUsuarioDataForm)(
                               Sub(f)
                                   f.GruposUsuarioDataControl1.txtGrupoUsuario.Text = nombre
                                   Dim grid As DataGridView = f.GruposUsuarioDataControl1.grdReportesXGrupoUsuario.Controls.OfType(Of DataGridView)().First()
                                   ' The permiso column is found by its DataPropertyName rather
                                   ' than position, and the first report row's cell is edited.
                                   grid.CurrentCell = grid.Rows(0).Cells(grid.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.DataPropertyName = "permiso").Index)
                                   grid.BeginEdit(True)
                                   ' The check cell's editing value becomes True and
                                   ' NotifyCurrentCellDirty marks it changed without committing,
                                   ' so Save has to commit the pending edit itself.
                                   DirectCast(grid.CurrentCell, IDataGridViewEditingCell).EditingCellFormattedValue = True
                                   grid.NotifyCurrentCellDirty(True)
                                   Ui.Command(f, "commandManager", "cmdSave")
                                   ' If the form is still visible, the save did not close it: a No
                                   ' reply is queued and Cancel closes the form, so the test ends
                                   ' and the check below fails rather than the dialog staying
                                   ' open.
                                   If f.Visible Then Ui.Reply("No") : Ui.Command(f, "commandManager", "cmdCancel")
                               End Sub)
                           ' The list's New command opens the form and runs the answer above.
                           Ui.Click(main, "cmdRecordsNew")
                       Finally
                           main.Close()
                           Settings.Default.OperationMode = OperationMode.Remoto
                       End Try
                   End Sub)
            ' The group is read back through the local classes in both modes, as the server works
            ' on the same database.
            Dim grupos As IDataClass = GrupoUsuarioFactory.Create(OperationMode.Local, "")
            Dim clv As Object = grupos.GetDataSet("grupousuario = '" & nombre & "'").Tables("GruposUsuario").Rows(0)("clv_grupousuario")
            ' Exactly one report of the group must be saved with permiso true: the one ticked.
            Assert.Single(grupos.GetRecord(CStr(clv)).Tables("ReportesXGrupoUsuario").Select("permiso = true"))
        End Sub

        ' A grid view's status bar counts the rows a search of its filter panel gives (the customers' view).
        <Fact>
        Public Sub StatusBarCountsTheRowsOfASearch()
            Ui.Run(Sub()
                       ' Local mode for a customer search on the local database.
                       Settings.Default.OperationMode = OperationMode.Local
                       Dim main As frmMain = Ui.Start()
                       Try
                           Ui.LogIn(DirectCast(main.CurrentContentView, LoginDashboardView), "admin", "admin")
                           main.CurrentFolder = ControlApp.RootFolder.LogisticsFolder.Folders(GetType(ClientesFolder))
                           Dim view As ClientesGridEXView = DirectCast(main.CurrentContentView, ClientesGridEXView)
                           ' sbInfoText is a private field of frmMain, read by reflection on each
                           ' call; its Text is read late-bound through CObj.
                           Dim shown As Func(Of String) = Function() CObj(GetType(frmMain).GetField("sbInfoText", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(main)).Text
                           ' Before any search the view holds no rows, so the count is 0.
                           Assert.Equal("0 " & Ui.Message("Elements"), shown())
                           view.ClientesFilterControl1.txtCliente.Text = "1001"
                           view.ClientesFilterControl1.cmdSearch.PerformClick()
                           ' Filtering by 1001 gives one customer, and the status bar counts it.
                           Assert.Equal("1 " & Ui.Message("Elements"), shown())
                       Finally
                           main.Close()
                           Settings.Default.OperationMode = OperationMode.Remoto
                       End Try
                   End Sub)
        End Sub

    End Class
End Namespace
