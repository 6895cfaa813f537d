' Runs a three-step wizard that lets an authorised user capture a client's fingerprint. In step 1
' the user logs in, in step 2 a finger is enrolled, and step 3 confirms the capture. The shared
' field intCurrentStep decides which panel is shown and what OnActionCommand checks when Next is
' pressed. The enrollment handler stores the template as Base64 and sets mEnroll, which lets step
' 2 advance. On close the caller gets DialogResult OK and can then read mTemplate and clv_usuario.
Imports DPFP.Gui.Enrollment
Imports DPFP

Public NotInheritable Class frmEnroll
    ''' <summary>
    ''' Current wizard step, kept between 1 and 3 by the Back and Next button states.
    ''' </summary>
    Private intCurrentStep As Integer = 1
    ''' <summary>
    ''' Base64 text of the serialized fingerprint template, written by the OnEnroll handler; it
    ''' stays empty until a finger is enrolled.
    ''' </summary>
    Private _mTemplate As String = String.Empty
    Public Property mTemplate() As String
        Get
            Return Me._mTemplate
        End Get
        Set(ByVal value As String)
            Me._mTemplate = value
        End Set
    End Property

    ''' <summary>
    ''' Key of the user who passed the step-1 login; it stays -1 until a login succeeds.
    ''' </summary>
    Private _clv_usuario As Integer = -1
    Public Property clv_usuario() As Integer
        Get
            Return _clv_usuario
        End Get
        Set(ByVal value As Integer)
            _clv_usuario = value
        End Set
    End Property

    ''' <summary>
    ''' Set once the enrollment control delivers a template; it gates leaving step 2 and returning
    ''' DialogResult OK.
    ''' </summary>
    Private mEnroll As Boolean = False
    ''' <summary>
    ''' Shows only the panel for the current step, disables Back on step 1 and Next on step 3, then
    ''' refreshes that step's texts.
    ''' </summary>
    Public Sub ShowCurrentStep()
        Panel1.Visible = intCurrentStep = 1
        Panel2.Visible = intCurrentStep = 2
        Panel3.Visible = intCurrentStep = 3

        Me.cmdBack.Enabled = (intCurrentStep > 1)
        Me.cmdNext.Enabled = (intCurrentStep < 3)

        OnShowCommand()
    End Sub

    Private Sub OnShowCommand()
        Select Case intCurrentStep
            Case 1
                ' Going back to step 1 clears the credentials and error text entered earlier.
                Me.txtLogin.Text = "" : Me.txtPassword.Text = "" : Me.lblError.Text = ""
            Case 3
                Me.lblMessage.Text = "Se obtuvo la huella digital del cliente de manera correcta"
        End Select
    End Sub

    ''' <summary>
    ''' Validates the current step before cmdNext advances; False keeps the wizard on the same step.
    ''' </summary>
    Private Function OnActionCommand() As Boolean
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Select Case intCurrentStep
            Case 1
                If Me.txtLogin.Text.Trim = "" OrElse Me.txtPassword.Text.Trim = "" Then
                    MessageBox.Show("Debe de establecer un usuario y un login para enrolar Clientes", "Asociados", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                Else
                    ' The security object is built from the configured operation mode and web
                    ' service URL; only the password is trimmed.
                    Dim mLogin As Library.Configuration.ISecurity = Library.Configuration.UsuarioFactory.Create(My.Settings.OperationMode, Me.txtLogin.Text, Me.txtPassword.Text.Trim, My.Settings.WebServiceURL)
                    Select Case mLogin.LoginResult
                        Case Library.Common.Utilities.ValidateUserResult.InvalidLogin
                            Me.ErrorProvider1.SetError(txtLogin, ControlApp.ControlApplication.AppResources.GetString("InvalidLogin"))
                            Me.txtLogin.Focus()
                            Return False
                        Case Library.Common.Utilities.ValidateUserResult.InvalidPassword
                            Me.ErrorProvider1.SetError(txtPassword, ControlApp.ControlApplication.AppResources.GetString("InvalidPassword"))
                            Me.txtPassword.Focus()
                            Return False
                        Case Library.Common.Utilities.ValidateUserResult.ValidPassword
                            ErrorProvider1.Clear()

                            ' Only user groups up to 3 may enroll: group 3 passes, while group 4
                            ' is refused with an error on the login box.
                            If mLogin.clv_grupousuario > 3 Then
                                Me.ErrorProvider1.SetError(txtLogin, "Usuario sin permisos para enrolar Asociados")
                                Me.txtLogin.Focus()
                                Return False
                            Else
                                Me.clv_usuario = CInt(mLogin.clv_usuario)
                                Return True
                            End If
                        Case Library.Common.Utilities.ValidateUserResult.PasswordExpired
                            Me.ErrorProvider1.SetError(txtLogin, ControlApp.ControlApplication.AppResources.GetString("LoginError"))
                            ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("LoginLongError"), "", ToolTipIcon.Error)
                            Me.txtLogin.Focus()
                            Return False
                    End Select
                End If
            Case 2
                ' Step 2 advances only after a fingerprint has been captured.
                Return Me.mEnroll
        End Select
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Return True
    End Function

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        If OnActionCommand() Then
            intCurrentStep += 1
            ShowCurrentStep()
        End If
    End Sub

    Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.Click
        intCurrentStep -= 1
        ShowCurrentStep()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        intCurrentStep = 1

        ' The form returns OK only when a template was captured; otherwise it closes with its
        ' default result.
        If Me.mEnroll Then
            DialogResult = DialogResult.OK
        End If

        Me.Close()
    End Sub

    Private Sub EnrollmentControl1_OnEnroll(ByVal Control As Object, ByVal FingerMask As Integer, ByVal Template As DPFP.Template, ByRef EventHandlerStatus As DPFP.Gui.EventHandlerStatus) Handles EnrollmentControl1.OnEnroll
        Dim mHuella As Byte() = Nothing
        ' Serialize fills the array passed by reference, and the array is then stored as Base64 so
        ' the template can be held as a string.
        Template.Serialize(mHuella)
        Me.mTemplate = Convert.ToBase64String(mHuella)
        Me.mEnroll = True

        ' Success tells the enrollment control that the template was accepted.
        EventHandlerStatus = DPFP.Gui.EventHandlerStatus.Success
    End Sub

    Private Sub frmEnroll_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowCurrentStep()
    End Sub
End Class
