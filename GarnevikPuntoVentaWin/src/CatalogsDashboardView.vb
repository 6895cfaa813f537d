' Dashboard view for catalogs: a refresh shows the logged-in user's name and group, and explorer
' bar clicks either reload the shared catalogs, with the result shown on the main form's status
' button, or start the help desk tool.
Imports Garnevik.PuntoVenta.Library
Public NotInheritable Class CatalogsDashboardView

    Public Overrides ReadOnly Property StatusBarInfo() As String
        Get
            Return "Catalogos"
        End Get

    End Property

    ''' <summary>
    ''' The base refresh runs first; the labels are then filled from the user held in
    ''' ControlApplication.
    ''' </summary>
    Public Overrides Sub RefreshData()
        '*** Call base method
        MyBase.RefreshData()


        lblUsuario.Text = ControlApplication.UserLogged.nombre
        lblGrupo.Text = ControlApplication.UserLogged.grupousuario
    End Sub

    Protected Overrides Sub explorerBar_ItemClick(ByVal sender As Object, ByVal e As Janus.Windows.ExplorerBar.ItemEventArgs)

        ' Execute base implementation
        MyBase.explorerBar_ItemClick(sender, e)

        Select Case e.Item.Key
            Case "cmdCatalogos"
                Dim frmMain As frmMain = DirectCast(ControlApp.MainForm, frmMain)

                frmMain.ResetStatusBarInfo(ControlApplication.AppResources.GetString("CatalogsLoading"))
                Cursor.Current = Cursors.WaitCursor

                ' Replaces the shared catalog object with one built from the operation mode,
                ' branch and web service settings.
                ControlApplication.Catalogos = Catalogs.CatalogosFactory.Create(My.Settings.OperationMode, My.Settings.Sucursal, My.Settings.WebServiceURL)

                ' Image 0 means the catalogs loaded and 1 means an error; IIf evaluates both
                ' branches, so both resource strings are read.
                DirectCast(frmMain.stbEstatusCatalogos, Janus.Windows.Ribbon.ButtonCommand).ImageIndex = CInt(IIf(ControlApplication.Catalogos.IsLoaded, 0, 1))
                DirectCast(frmMain.stbEstatusCatalogos, Janus.Windows.Ribbon.ButtonCommand).SuperTipSettings.Text = CStr(IIf(ControlApplication.Catalogos.IsLoaded, ControlApplication.AppResources.GetString("CatalogsLoaded"), ControlApplication.AppResources.GetString("CatalogsError")))

                frmMain.ResetStatusBarInfo("")
                Cursor.Current = Cursors.Default

                frmMain = Nothing
            Case "cmdHelpDesk"
                Dim appPath As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Resources\helpdesk.exe")

                ' A bundled helpdesk.exe under Resources is used if present; without it, the
                ' configured help desk URL opens.
                If IO.File.Exists(appPath) Then
                    Shell(appPath, AppWinStyle.MinimizedFocus)
                Else
                    OpenURL(My.Settings.HelpDeskURL)
                End If
        End Select
    End Sub



End Class
