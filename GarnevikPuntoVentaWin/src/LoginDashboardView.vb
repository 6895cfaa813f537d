' Sign-in panel: the user name box is refilled from the last successful login whenever the folder
' view changes. Enter moves from user name to password and from password starts a sign-in, and F9
' toggles password masking. A sign-in disables the inputs and builds the user on a background
' worker, storing it in the shared application state. The completion handler re-enables the inputs
' and branches on that user's login result: it flags the offending field, or on success saves the
' name and has the main form configure the logged user.
Imports Janus.Windows.ExplorerBar
Imports System.ComponentModel
Imports Garnevik.PuntoVenta.Library.Configuration
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library

Public NotInheritable Class LoginDashboardView

    Public Overrides ReadOnly Property StatusBarInfo() As String
        Get
            Return ControlApp.ControlApplication.AppResources.GetString("InitSession")
        End Get
    End Property

    Public Overrides Function UpdateChanges() As Boolean
        Return MyBase.UpdateChanges()
    End Function

    Protected Overrides Sub OnFolderViewChanged()
        MyBase.OnFolderViewChanged()
        ' Refilling here means the saved name reappears each time the panel is shown again.
        InitializeDashboard()
    End Sub

    Public Sub InitializeDashboard()
        txtLogin.Text = My.Settings.LastUserNameLogged
    End Sub

    Private Sub cmdLogin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLogin.Click
        InitSession()
    End Sub

    Private Sub txtLogin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLogin.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                txtPassword.Focus()
        End Select
    End Sub

    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                InitSession()
            Case Keys.F9
                ' Masking is on when the character is "●"; pressing F9 then clears it so the text
                ' shows, and pressing it again restores the dot.
                txtPassword.PasswordChar = IIf(txtPassword.PasswordChar = "●", String.Empty, "●")
        End Select
    End Sub

    Private Sub InitSession()
        ' The warning appears only when both boxes are blank, so a single filled box is enough to
        ' start the background check.
        If Trim(txtLogin.Text) = String.Empty AndAlso Trim(txtPassword.Text) = String.Empty Then
            cmdLogin.Enabled = True
            txtLogin.Enabled = True
            txtPassword.Enabled = True
            ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("LoginRequired"), ControlApp.ControlApplication.AppResources.GetString("RequiredField"), ToolTipIcon.Warning)
            txtLogin.Focus()
        Else
            cmdLogin.Enabled = False
            txtLogin.Enabled = False
            txtPassword.Enabled = False
            Cursor.Current = Cursors.WaitCursor
            ' The button and both boxes are disabled beforehand, so a second click or Enter cannot
            ' restart the busy worker, which RunWorkerAsync would reject with an exception.
            BackgroundWorker1.RunWorkerAsync()
            picProgress.Visible = True
        End If
    End Sub


#Region "Login Validation"

    ''' <summary>
    ''' e.Cancel is never set, so an empty box only shows an error marker and focus can still leave
    ''' it.
    ''' </summary>
    Private Sub txtLogin_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtLogin.Validating
        If txtLogin.Text.Trim() = String.Empty Then
            Me.ErrorProvider1.SetError(txtLogin, ControlApp.ControlApplication.AppResources.GetString("RequiredLogin"))
        Else
            Me.ErrorProvider1.SetError(txtLogin, String.Empty)
        End If
    End Sub

    Private Sub txtPassword_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPassword.Validating
        If txtPassword.Text.Trim() = String.Empty Then
            Me.ErrorProvider1.SetError(txtPassword, ControlApp.ControlApplication.AppResources.GetString("RequiredPassword"))
        Else
            Me.ErrorProvider1.SetError(txtPassword, String.Empty)
        End If
    End Sub

#End Region

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' The worker reads the boxes directly; the password is passed trimmed and the user name
        ' exactly as typed.
        ControlApp.ControlApplication.UserLogged = UsuarioFactory.Create(My.Settings.OperationMode, txtLogin.Text, txtPassword.Text.Trim(), My.Settings.WebServiceURL)
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' The inputs are re-enabled before branching, so every outcome leaves the form usable
        ' again.
        cmdLogin.Enabled = True
        txtLogin.Enabled = True
        txtPassword.Enabled = True
        Cursor.Current = Cursors.Default

        ' A result other than the four cases below changes nothing beyond restoring the inputs and
        ' hiding the progress picture.
        Select Case ControlApp.ControlApplication.UserLogged.LoginResult
            Case ValidateUserResult.IncorrectLogin
                Me.ErrorProvider1.SetError(txtLogin, ControlApp.ControlApplication.AppResources.GetString("InvalidLogin"))
                txtLogin.Focus()
            Case ValidateUserResult.IncorrectPassword
                Me.ErrorProvider1.SetError(txtPassword, ControlApp.ControlApplication.AppResources.GetString("InvalidPassword"))
                txtPassword.Focus()
            Case ValidateUserResult.Success
                ErrorProvider1.Clear()
                ' The trimmed name stored here is what InitializeDashboard puts back in the box
                ' next time.
                My.Settings.LastUserNameLogged = txtLogin.Text.Trim()
                ControlApp.ControlApplication.isUserLogged = True
                ControlApp.MainForm.ConfigureLoggedUser()
            Case ValidateUserResult.WebServiceFailed
                ' The marker is attached to the button rather than a text box because neither
                ' credential is known to be wrong.
                Me.ErrorProvider1.SetError(cmdLogin, ControlApp.ControlApplication.AppResources.GetString("LoginError"))
                ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("LoginLongError"), "", ToolTipIcon.Error)
                txtLogin.Focus()
        End Select
        picProgress.Visible = False
    End Sub
End Class
