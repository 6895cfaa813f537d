Imports System.Xml
Imports Janus.Windows
Imports System.IO

Partial Public NotInheritable Class frmOptions
    Inherits System.Windows.Forms.Form

#Region "Methods"

    ''' <summary>
    ''' The branch list is only filled when a user is logged in. Otherwise it stays empty.
    ''' </summary>
    Private Sub LoadCombos()
        cmbListaPrecios.DataSource = [Enum].GetValues(GetType(Library.Common.Utilities.ListaPrecios))
        cmbIntegracion.DataSource = [Enum].GetValues(GetType(Library.Common.Utilities.TipoIntegracion))
        If ControlApp.ControlApplication.isUserLogged Then
            LoadCombo(cmbSucursal, ControlApp.ControlApplication.Catalogos.GetCatalog(Library.Common.Utilities.CatalogoEnum.SucursalesMatriz), Library.Common.Catalogs.Sucursales.ValueMember, Library.Common.Catalogs.Sucursales.DisplayMember)
        End If

    End Sub

    ''' <summary>
    ''' Fills the database list from the connection strings in the application's config file and
    ''' preselects the current default database. Any failure leaves the list disabled.
    ''' </summary>
    Private Sub GetDatabaseList()
        Try
            doc = New XmlDocument
            ' The bare file name resolves against the current working directory, not the
            ' executable's folder. An assembly named App reads App.exe.config.
            doc.Load(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & ".exe.config")
            Dim tmpStCollection As New System.Collections.Specialized.StringCollection
            Dim connectionStrings As XmlNodeList = doc.SelectNodes("//connectionStrings/add")
            For Each node1 As XmlNode In connectionStrings
                ' A connection string entry without a name attribute throws here, and the handler
                ' below then disables the whole list.
                tmpStCollection.Add(node1.Attributes("name").Value)
            Next

            cmbDatabase.DataSource = tmpStCollection
            Dim dataConfig As XmlNodeList = doc.SelectNodes("//dataConfiguration")

            ' Only the first dataConfiguration element is read. If there is none, defaultdatabase
            ' keeps its previous value.
            If dataConfig.Count > 0 Then
                defaultdatabase = dataConfig.Item(0).Attributes("defaultDatabase").Value
                cmbDatabase.Text = defaultdatabase
            End If

            'if user Logged desable data combo
            If ControlApp.ControlApplication.isUserLogged Then
                cmbDatabase.Enabled = False
            End If
        Catch ex As Exception
            ' If Load fails, doc is still the new empty document, so SaveDatabase later finds no
            ' dataConfiguration and changes nothing.
            cmbDatabase.Enabled = False
        End Try
    End Sub

    ''' <summary>
    ''' Relies on doc having been loaded by GetDatabaseList. The file is rewritten whenever
    ''' blnReboot is True, even if something else set the flag and optLocal is unchecked.
    ''' </summary>
    Private Sub SaveDatabase()

        If optLocal.Checked Then
            'Get config file
            Dim dataConfig As XmlNodeList = doc.SelectNodes("//dataConfiguration")
            If dataConfig.Count > 0 Then
                ' This is a binary string comparison, so a change only in letter case still counts
                ' as a change and flags a restart.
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
            ' Overwrites the config file at the same relative path, with a UTF-8 byte order mark.
            ' Indented formatting re-lays out the whole file, not just the changed attribute.
            Dim writer As New Xml.XmlTextWriter(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & ".exe.config", System.Text.Encoding.UTF8)
            writer.Formatting = Xml.Formatting.Indented
            doc.WriteTo(writer)
            writer.Close()
        End If
    End Sub

#End Region

#Region "Control Events"

    Private Sub cmdReportPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReportPath.Click
        ' The default folder is only set when the box is empty. Otherwise the dialog opens at
        ' whatever path it held before. For a base directory of C:\App\, it opens at
        ' C:\App\Reports.
        If txtReportsPath.Text = String.Empty Then
            mReportsBrowserDialog.SelectedPath = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Reports")
        End If
        If mReportsBrowserDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtReportsPath.Text = mReportsBrowserDialog.SelectedPath
        End If
    End Sub

    Private Sub cmdHelpPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelpPath.Click

        ' Cancelling leaves both the text box and the current help file unchanged.
        If mHelpFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtHelpPath.Text = mHelpFileDialog.FileName
            ' The main form's help file switches right away, before the options are saved. Trim
            ' drops leading and trailing spaces.
            ControlApp.MainForm.HelpProvider1.HelpNamespace = Trim(txtHelpPath.Text)
        End If

    End Sub

#End Region

End Class
