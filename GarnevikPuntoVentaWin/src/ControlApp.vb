Imports System.IO
Imports System.Resources
Imports Janus.Windows.GridEX.EditControls
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Logistics

''' <summary>
''' What the whole application shares: the main form, the folder tree, the stored window and view
''' settings, and the helpers every screen calls.
''' </summary>
Public Module ControlApp

    ''' <summary>
    ''' The state of the running session: the signed-in user, the catalogs, the tray icon and the
    ''' messages.
    ''' </summary>
    Public Class ControlApplication

        ''' <summary>
        ''' The application's messages (My/Resources/ApplicationMessages).
        ''' </summary>
        Public Shared ReadOnly AppResources As ResourceManager = My.Resources.ApplicationMessages.ResourceManager

        ''' <summary>
        ''' Set by the start; its context menu holds mnuHideMinimized.
        ''' </summary>
        Public Shared iconTray As NotifyIcon
        Public Shared mnuHideMinimized As ToolStripMenuItem

        ''' <summary>
        ''' Set by the login; isUserLogged says whether it succeeded.
        ''' </summary>
        Public Shared UserLogged As Configuration.ISecurity
        Public Shared isUserLogged As Boolean
        Private Shared mCatalogos As Catalogs.ICatalogos
        ''' <summary>
        ''' True once the pin pad keys were requested in this session.
        ''' </summary>
        Public Shared KeysLoaded As Boolean
        ''' <summary>
        ''' The serialized filter of each screen, keyed by the screen's full type name.
        ''' </summary>
        Public Shared UserFilters As New Hashtable

        Public Shared Property Catalogos() As Catalogs.ICatalogos
            Get
                Return mCatalogos
            End Get
            Set(ByVal value As Catalogs.ICatalogos)
                mCatalogos = value
            End Set
        End Property

        Public Shared ReadOnly Property BuildVersion() As Integer
            Get
                Return My.Application.Info.Version.Revision
            End Get
        End Property

        ''' <summary>
        ''' Shows a message as a balloon on the tray icon when the ShowBalloonMessages setting is on
        ''' and the icon is shown, and in a message box otherwise.
        ''' </summary>
        Public Shared Sub BallonMsg(ByVal text As String, Optional ByVal title As String = "", Optional ByVal icon As ToolTipIcon = ToolTipIcon.Info)
            If title = String.Empty Then title = MessageCaption
            If My.Settings.ShowBalloonMessages AndAlso iconTray IsNot Nothing AndAlso iconTray.Visible Then
                iconTray.ShowBalloonTip(5000, title, text, icon)
            Else
                Dim boxIcon As MessageBoxIcon = MessageBoxIcon.Information
                Select Case icon
                    Case ToolTipIcon.Warning : boxIcon = MessageBoxIcon.Warning
                    Case ToolTipIcon.Error : boxIcon = MessageBoxIcon.Error
                    Case ToolTipIcon.None : boxIcon = MessageBoxIcon.None
                End Select
                MessageBox.Show(text, title, MessageBoxButtons.OK, boxIcon)
            End If
        End Sub

        ''' <summary>
        ''' Releases the memory of the views and data just let go.
        ''' </summary>
        Public Shared Sub ClearMemory()
            GC.Collect()
            GC.WaitForPendingFinalizers()
        End Sub
    End Class

    Public MainForm As frmMain
    Public RootFolder As New RootFolder
    Public MessageCaption As String = My.Application.Info.Title

    Public ReadOnly Property AppResources() As ResourceManager
        Get
            Return ControlApplication.AppResources
        End Get
    End Property

    Public Sub BallonMsg(ByVal text As String, Optional ByVal title As String = "", Optional ByVal icon As ToolTipIcon = ToolTipIcon.Info)
        ControlApplication.BallonMsg(text, title, icon)
    End Sub

    ''' <summary>
    ''' Opens a web address in the browser through the shell or, where the shell refuses it (Mono's),
    ''' through the system's URL opener, xdg-open. Where neither can start, the help message says so.
    ''' </summary>
    Public Sub OpenURL(ByVal url As String)
        Try
            Try
                Process.Start(New ProcessStartInfo(url))
            Catch ex As ComponentModel.Win32Exception
                Process.Start(New ProcessStartInfo("xdg-open", ControlChars.Quote & url & ControlChars.Quote) With {.UseShellExecute = False})
            End Try
        Catch ex As Exception
            BallonMsg(AppResources.GetString("ErrorHelp") & " - " & ex.Message, "", ToolTipIcon.Error)
        End Try
    End Sub

#Region " Start "

    ''' <summary>
    ''' The program's start: the main form, the tray icon with its hide-when-minimized item, then the
    ''' main form's settings and the login folder.
    ''' </summary>
    Public Sub Start()
        MainForm = New frmMain
        ControlApplication.mnuHideMinimized = New ToolStripMenuItem(MainForm.cmdHideMinimized.Text) With {.CheckOnClick = True}
        AddHandler ControlApplication.mnuHideMinimized.Click, AddressOf mnuHideMinimized_Click
        ControlApplication.iconTray = New NotifyIcon With {.Icon = MainForm.Icon, .Text = MessageCaption, .ContextMenuStrip = New ContextMenuStrip}
        ControlApplication.iconTray.ContextMenuStrip.Items.Add(ControlApplication.mnuHideMinimized)
        AddHandler ControlApplication.iconTray.DoubleClick, AddressOf iconTray_DoubleClick
        MainForm.InitializeMainForm()
        ControlApplication.iconTray.Visible = True
    End Sub

    ''' <summary>
    ''' The tray item and the ribbon command hold the same option.
    ''' </summary>
    Private Sub mnuHideMinimized_Click(ByVal sender As Object, ByVal e As EventArgs)
        MainForm.cmdHideMinimized.Checked = ControlApplication.mnuHideMinimized.Checked
        My.Settings.HideWhenMinimized = ControlApplication.mnuHideMinimized.Checked
    End Sub

    ''' <summary>
    ''' Brings back the main form that was hidden when minimized.
    ''' </summary>
    Private Sub iconTray_DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        MainForm.Show()
        MainForm.WindowState = FormWindowState.Normal
        MainForm.Activate()
    End Sub

#End Region

#Region " Stored settings "

    Private mConfigDataSet As Global.Garnevik.PuntoVenta.Win.ConfigDataSet
    Private mReadSettingsFromDS As Boolean

    ''' <summary>
    ''' The window, view and layout settings of this user, read from ConfigFile on first use.
    ''' </summary>
    Public ReadOnly Property ConfigDataSet() As Global.Garnevik.PuntoVenta.Win.ConfigDataSet
        Get
            If mConfigDataSet Is Nothing Then
                mConfigDataSet = New Global.Garnevik.PuntoVenta.Win.ConfigDataSet
                If File.Exists(ConfigFile) Then
                    mConfigDataSet.ReadXml(ConfigFile)
                    mReadSettingsFromDS = True
                End If
            End If
            Return mConfigDataSet
        End Get
    End Property

    ''' <summary>
    ''' True when settings were saved by an earlier session, so they replace the defaults.
    ''' </summary>
    Public ReadOnly Property ReadSettingsFromDS() As Boolean
        Get
            Return ConfigDataSet IsNot Nothing AndAlso mReadSettingsFromDS
        End Get
    End Property

    Public ReadOnly Property ConfigFile() As String
        Get
            Return Path.Combine(Application.LocalUserAppDataPath, "ConfigDataSet.xml")
        End Get
    End Property

    ''' <summary>
    ''' The one row of the main form's settings; created with the defaults when there is none.
    ''' </summary>
    Public Function AppSettings() As ConfigDataSet.ApplicationSettingsRow
        With ConfigDataSet.ApplicationSettings
            If .Rows.Count = 0 Then .AddApplicationSettingsRow(.NewApplicationSettingsRow())
            Return .Item(0)
        End With
    End Function

    ''' <summary>
    ''' Stores the views of the folder tree and writes all the settings to ConfigFile.
    ''' </summary>
    Public Sub SaveAppSettings()
        RootFolder.SaveViewSettings(ConfigDataSet.FolderViews)
        ConfigDataSet.AcceptChanges()
        ConfigDataSet.WriteXml(ConfigFile)
    End Sub

#End Region

    ''' <summary>
    ''' Fills a combo with a catalog table or view.
    ''' </summary>
    Public Sub LoadCombo(ByVal combo As MultiColumnCombo, ByVal dataSource As Object, ByVal valueMember As String, ByVal displayMember As String)
        combo.ValueMember = valueMember
        combo.DisplayMember = displayMember
        combo.DataSource = dataSource
    End Sub

    ''' <summary>
    ''' Fills the address fields from the settlements of a postal code. With soloVacios only the
    ''' empty fields are filled; a colonia already typed is kept when it belongs to the postal code.
    ''' An unknown postal code changes nothing.
    ''' </summary>
    Public Sub AutoCompletaCodigoPostal(ByVal codigoPostal As String, ByVal data As IPostalCode, ByRef colonia As Object, ByRef delegacion As Object, Optional ByRef poblacion As Object = Nothing, Optional ByRef estado As Object = Nothing, Optional ByVal soloVacios As Boolean = True)
        Dim table As DataTable = data.GetCodigoPostal(codigoPostal).Tables(0)
        If table.Rows.Count = 0 Then Exit Sub
        Dim row As DataRow = table.Rows(0)
        For Each r As DataRow In table.Rows
            If String.Compare(CStr(r("Colonia")), Convert.ToString(colonia).Trim, True) = 0 Then row = r
        Next
        If Not soloVacios OrElse IsEmpty(colonia) Then colonia = row("Colonia")
        If Not soloVacios OrElse IsEmpty(delegacion) Then delegacion = row("Delegacion")
        If Not soloVacios OrElse IsEmpty(poblacion) Then poblacion = row("Poblacion")
        If Not soloVacios OrElse IsEmpty(estado) Then estado = row("Estado")
    End Sub

    Private Function IsEmpty(ByVal value As Object) As Boolean
        Return Convert.ToString(value).Trim = String.Empty
    End Function

End Module

Namespace My

    ''' <summary>
    ''' The compiler's Main runs My.Application, which saves My.Settings on exit and whose main form
    ''' is the one that ControlApp.Start creates.
    ''' </summary>
    Partial Friend Class MyApplication

        Public Sub New()
            MyBase.New(ApplicationServices.AuthenticationMode.Windows)
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            ControlApp.Start()
            Me.MainForm = ControlApp.MainForm
        End Sub

    End Class

End Namespace
