' Shows a dialog where a second user authorizes an operation by entering a login, a password and a
' reason. The caller sets id, TipoAutorizacion and the Autorizacion label text before showing it.
' On OK the fields are checked, a user is built through UsuarioFactory, and only a successful
' login goes on to call Autorizacion. The dialog closes with OK when that call succeeds.
' Afterwards the caller can read Motivo and Usuario.
Imports Garnevik.PuntoVenta.Library.Business
Imports Garnevik.PuntoVenta.Library.Common

Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Common.ConcurrentDictionaries
Imports Garnevik.PuntoVenta.Library.Security


Imports Garnevik.Common.DataAccess
Imports Garnevik.Common.Exceptions

Imports Garnevik.PuntoVenta.Library.Common.Language

Imports Janus.Windows.GridEX
Imports Janus.Windows.EditControls
Imports Janus.Windows.UI.CalendarCombo
Imports Janus.Windows.UI
Imports Janus.Windows.UI.Dock
Imports Janus.Windows.EditControls.UIMaskEdit


Imports System.CodeDom.Compiler


Public NotInheritable Class frmAuthorize

#Region " Campos "

    ''' <summary>
    ''' Replaced on every OK attempt that passes the empty-field checks, so Usuario returns the last
    ''' user tried, even when that login failed.
    ''' </summary>
    Private IUsuario As Library.Configuration.ISecurity
    Public Property Usuario() As Library.Configuration.ISecurity
        Get
            Return Me.IUsuario
        End Get
        Set(ByVal value As Library.Configuration.ISecurity)
            Me.IUsuario = value
        End Set
    End Property

    ''' <summary>
    ''' If the caller leaves these unset, the defaults Otro and -1 are passed unchanged to
    ''' Autorizacion.
    ''' </summary>
    Public Property TipoAutorizacion As Utilities.TipoOperacion = Utilities.TipoOperacion.Otro
    Public Property id As Long = -1


    ''' <summary>
    ''' Write-only, because it only sets the text of the label shown on the dialog.
    ''' </summary>
    Public WriteOnly Property Autorizacion As String
        Set(ByVal value As String)
            lblAutorizacion.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Trimmed, so it matches the value sent to Autorizacion.
    ''' </summary>
    Public ReadOnly Property Motivo As String
        Get
            Return txtMotivo.Text.Trim
        End Get
    End Property

    Private _Mensaje As String = String.Empty
    Public ReadOnly Property Mensaje As String
        Get
            Return _Mensaje
        End Get
    End Property

#End Region

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Checks run in the order login, password, reason. The first empty field shows a warning, and
    ''' the dialog stays open. The login text is passed to Create untrimmed, while the password is
    ''' trimmed.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim valor As Boolean = False
        If txtLogin.Text.Trim = String.Empty Then
            ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("RequieredLoginAuthorization"), "", Windows.Forms.ToolTipIcon.Warning)
        ElseIf txtPassword.Text.Trim = String.Empty Then
            ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("RequiredPasswordAuthorization"), "", Windows.Forms.ToolTipIcon.Warning)
        ElseIf txtMotivo.Text.Trim = String.Empty Then
            ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("RequiredJustificationAuthorization"), "", Windows.Forms.ToolTipIcon.Warning)
        Else
            IUsuario = Library.Configuration.UsuarioFactory.Create(My.Settings.OperationMode, txtLogin.Text, txtPassword.Text.Trim, My.Settings.WebServiceURL)
            Select Case IUsuario.LoginResult
                Case Utilities.ValidateUserResult.InvalidLogin
                    ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("InvalidLogin"), "", Windows.Forms.ToolTipIcon.Warning)
                    txtLogin.Focus()
                Case Utilities.ValidateUserResult.InvalidPassword
                    ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("InvalidPassword"), "", Windows.Forms.ToolTipIcon.Warning)
                    txtPassword.Focus()
                Case Utilities.ValidateUserResult.Success
                    Dim msg As String = String.Empty
                    ' Authorization is requested with the key of the user who just logged in,
                    ' along with the branch from settings and the trimmed reason. When the call
                    ' returns False, msg is shown as the error text.
                    If IUsuario.Autorizacion(IUsuario.clv_usuario, id, TipoAutorizacion, CStr(My.Settings.Sucursal), txtMotivo.Text.Trim, msg) Then
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    Else
                        ControlApp.ControlApplication.BallonMsg(msg, "", Windows.Forms.ToolTipIcon.Error)
                        ' A refused authorization closes the dialog with Cancel, while login
                        ' errors keep it open so the user can try again.
                        Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    End If
                ' Any other login result only shows a warning and leaves the dialog open.
                Case Else
                    ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("LoginLongError"), "", Windows.Forms.ToolTipIcon.Warning)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Enter in the login box moves focus to the password box.
    ''' </summary>
    Private Sub txtLogin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLogin.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Me.txtPassword.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter in the password box runs the same validation and authorization as clicking OK.
    ''' </summary>
    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Me.cmdOK_Click(sender, New System.EventArgs)
        End Select
    End Sub
End Class
