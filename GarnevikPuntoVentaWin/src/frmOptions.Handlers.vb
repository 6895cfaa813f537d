' Runs the options dialog: it fills its lists, reads database names and the default database from
' the application's config file, and writes the choices back to user settings and to that file.
' Load binds the combos and then loads the config XML into the shared doc field, which
' SaveDatabase later edits and writes, so GetDatabaseList must run before SaveDatabase. The mode
' and POS type buttons write settings as they are checked. OK copies the combo choices, saves
' settings, and then rewrites the config file when blnReboot is set.
Imports System.Xml
Imports Janus.Windows
Imports System.IO

Partial Public NotInheritable Class frmOptions
    Inherits System.Windows.Forms.Form

#Region "Methods"

    Private Sub LoadCombos()
        ' Binding the array of enum values makes SelectedItem a boxed enum value, so Load can
        ' select an item by assigning the stored setting and OK can read it back directly.
        cmbListaPrecios.DataSource = [Enum].GetValues(GetType(Library.Common.Utilities.ListaPrecios))
        cmbIntegracion.DataSource = [Enum].GetValues(GetType(Library.Common.Utilities.TipoIntegracion))
        ' Without a logged-in user the branch combo stays unbound, and btnOK_Click then leaves the
        ' stored branch alone when no value is selected.
        If ControlApp.ControlApplication.isUserLogged Then
            LoadCombo(cmbSucursal, ControlApp.ControlApplication.Catalogos.GetCatalog(Library.Common.Utilities.CatalogoEnum.SucursalesMatriz), Library.Common.Catalogs.Sucursales.ValueMember, Library.Common.Catalogs.Sucursales.DisplayMember)
        End If

    End Sub

    Private Sub GetDatabaseList()
        Try
            doc = New XmlDocument
            ' The file name resolves against the application's base directory. An assembly
            ' named App reads App.exe.config.
            doc.Load(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & ".exe.config"))
            Dim tmpStCollection As New System.Collections.Specialized.StringCollection
            Dim connectionStrings As XmlNodeList = doc.SelectNodes("//connectionStrings/add")
            ' An add element with no name attribute throws here; the Catch below then disables the
            ' combo.
            For Each node1 As XmlNode In connectionStrings
                tmpStCollection.Add(node1.Attributes("name").Value)
            Next

            cmbDatabase.DataSource = tmpStCollection
            Dim dataConfig As XmlNodeList = doc.SelectNodes("//dataConfiguration")

            ' Only the first dataConfiguration element is read; without one, the combo shows the
            ' first connection name bound above.
            If dataConfig.Count > 0 Then
                defaultdatabase = dataConfig.Item(0).Attributes("defaultDatabase").Value
                cmbDatabase.Text = defaultdatabase
            End If

            'if user Logged desable data combo
            If ControlApp.ControlApplication.isUserLogged Then
                ' A logged-in session cannot switch the database from this dialog.
                cmbDatabase.Enabled = False
            End If
        Catch ex As Exception
            ' A missing file, malformed XML or a missing attribute disables the combo instead of
            ' failing the form load.
            cmbDatabase.Enabled = False
        End Try
    End Sub

    ''' <summary>
    ''' blnReboot is a field, so a True value set before this call also causes the write, even when
    ''' the database is unchanged or the mode is remote.
    ''' </summary>
    Private Sub SaveDatabase()

        If optLocal.Checked Then
            'Get config file
            Dim dataConfig As XmlNodeList = doc.SelectNodes("//dataConfiguration")
            If dataConfig.Count > 0 Then
                ' Example: the file holds "Main" and the combo shows "Test", so the attribute
                ' becomes "Test" and the file is written; if both read "Main", nothing is written.
                If cmbDatabase.Text <> dataConfig.Item(0).Attributes("defaultDatabase").Value Then
                    'Set value on xml file
                    dataConfig.Item(0).Attributes("defaultDatabase").Value = cmbDatabase.Text
                    'Flag to reboot
                    blnReboot = True
                End If
            End If
        End If

        'Save File
        If blnReboot Then
            ' Overwrites the config file at the same path, with a UTF-8 byte order mark.
            ' Indented formatting re-lays out the whole file, not just the changed attribute.
            Dim writer As New Xml.XmlTextWriter(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & ".exe.config"), System.Text.Encoding.UTF8)
            writer.Formatting = Xml.Formatting.Indented
            doc.WriteTo(writer)
            ' Closing flushes the output and releases the file.
            writer.Close()
        End If
    End Sub

#End Region

#Region "Control Events"

    ''' <summary>
    ''' Fills the lists and shows the operation mode, the POS type, the integration, the price list and
    ''' the branch of the settings.
    ''' </summary>
    Private Sub frmOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combos are bound before the settings are selected, so SelectedItem and Value can
        ' find the stored entries.
        LoadCombos()
        GetDatabaseList()
        optLocal.Checked = (My.Settings.OperationMode = Library.Common.Utilities.OperationMode.Local)
        ' Setting Checked fires the CheckedChanged handlers, so a stored mode other than Local is
        ' shown as remote and written back as Remoto in memory.
        optRemoto.Checked = Not optLocal.Checked
        optSucursal.Checked = (My.Settings.PosType = Library.Common.Utilities.PosType.Sucursal)
        ' A PosType matching neither value leaves both buttons unchecked.
        optFranquicia.Checked = (My.Settings.PosType = Library.Common.Utilities.PosType.Franquicia)
        lblKeysNoLoaded.Visible = Not My.Settings.BancomerKeysLoaded
        cmbIntegracion.SelectedItem = My.Settings.Integracion
        cmbListaPrecios.SelectedItem = My.Settings.ListaPrecios
        cmbSucursal.Value = My.Settings.Sucursal
    End Sub

    Private Sub optLocal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLocal.CheckedChanged
        ' The event fires on both check and uncheck; only the checked button writes, and the value
        ' reaches disk when My.Settings.Save runs.
        If optLocal.Checked Then My.Settings.OperationMode = Library.Common.Utilities.OperationMode.Local
    End Sub

    Private Sub optRemoto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRemoto.CheckedChanged
        If optRemoto.Checked Then My.Settings.OperationMode = Library.Common.Utilities.OperationMode.Remoto
    End Sub

    Private Sub optSucursal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSucursal.CheckedChanged
        If optSucursal.Checked Then My.Settings.PosType = Library.Common.Utilities.PosType.Sucursal
    End Sub

    Private Sub optFranquicia_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFranquicia.CheckedChanged
        If optFranquicia.Checked Then My.Settings.PosType = Library.Common.Utilities.PosType.Franquicia
    End Sub

    ''' <summary>
    ''' Keeps the settings, which the fields change as they are edited, the integration, the price list
    ''' and the branch chosen (the branch list is empty unless a user is logged in), and the database
    ''' chosen for the local mode.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        My.Settings.Integracion = cmbIntegracion.SelectedItem
        My.Settings.ListaPrecios = cmbListaPrecios.SelectedItem
        If cmbSucursal.Value IsNot Nothing Then My.Settings.Sucursal = cmbSucursal.Value
        ' Settings are saved before the config file is written, so they are kept even if that
        ' write throws.
        My.Settings.Save()
        SaveDatabase()
        ' Assigning DialogResult closes the modal dialog and returns OK to its caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdFirstDataComponent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirstDataComponent.Click
        If FirstDataDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtFDSComp.Text = FirstDataDialog.FileName
        End If
    End Sub

    ''' <summary>
    ''' Loads the pin pad keys as the sales list does; the request is saved whatever its result.
    ''' </summary>
    Private Sub cmdLoadKeys_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoadKeys.Click
        Try
            Dim bancomer As New BancomerIntegration()
            ' On failure the flag stays as it was and the integration's message is shown.
            If bancomer.SendRequest() Then
                My.Settings.BancomerKeysLoaded = True
                lblKeysNoLoaded.Visible = False
            Else
                ControlApp.ControlApplication.BallonMsg(bancomer.Message, "Bancomer Applinet", ToolTipIcon.Warning)
            End If
            ' An exception from SendRequest skips SaveRequest and goes to the Catch.
            bancomer.SaveRequest()
        Catch ex As Exception
            ControlApp.ControlApplication.BallonMsg("Ocurrió un error al intentar cargar las llaves de manera manual" & vbCrLf & ex.Message, "", ToolTipIcon.Error)
        End Try
    End Sub

    Private Sub cmdReportPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReportPath.Click
        ' The default Reports folder is proposed only when the box is empty; otherwise the dialog
        ' keeps its last selected path.
        If txtReportsPath.Text = String.Empty Then
            mReportsBrowserDialog.SelectedPath = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Reports")
        End If
        If mReportsBrowserDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtReportsPath.Text = mReportsBrowserDialog.SelectedPath
        End If
    End Sub

    Private Sub cmdHelpPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelpPath.Click

        If mHelpFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtHelpPath.Text = mHelpFileDialog.FileName
            ' The trimmed path takes effect on the main form's help provider at once, before OK is
            ' pressed.
            ControlApp.MainForm.HelpProvider1.HelpNamespace = Trim(txtHelpPath.Text)
        End If

    End Sub

#End Region

End Class
