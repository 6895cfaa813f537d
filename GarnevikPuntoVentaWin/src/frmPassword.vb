''' <summary>
''' Changes the signed-in user's password (ISecurity.ChangePassword). It closes with OK only when the
''' change succeeded; a wrong current password or a failed change is marked on the form.
''' </summary>
Public Class frmPassword

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ErrorProvider1.Clear()
        If txtNewPassword.Text <> txtConfirmPassword.Text Then
            ErrorProvider1.SetError(txtConfirmPassword, ControlApp.ControlApplication.AppResources.GetString("PasswordChangeCompare"))
            Exit Sub
        End If

        Select Case ControlApp.ControlApplication.UserLogged.ChangePassword(txtPassword.Text, txtNewPassword.Text)
            Case ChangePasswordResult.ChangeSucced
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Case ChangePasswordResult.WrongPassword
                ErrorProvider1.SetError(txtPassword, ControlApp.ControlApplication.AppResources.GetString("PasswordChangePrevious"))
            Case Else
                ErrorProvider1.SetError(cmdOK, ControlApp.ControlApplication.AppResources.GetString("PasswordChangeError"))
        End Select
    End Sub

End Class
