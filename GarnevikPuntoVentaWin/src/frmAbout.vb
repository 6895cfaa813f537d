''' <summary>
''' The program's name, version, copyright and description, from the assembly's information.
''' </summary>
Public Class frmAbout
    Inherits System.Windows.Forms.Form

    Private WithEvents cmdOK As New Janus.Windows.EditControls.UIButton

    Public Sub New()
        With My.Application.Info
            Me.Text = "Acerca de " & .Title
            Dim lblInfo As New System.Windows.Forms.Label
            ' Five values, each on its own line, in a label 110 px high.
            lblInfo.Text = String.Join(vbCrLf, .ProductName, "Versión " & .Version.ToString, .Copyright, .CompanyName, .Description)
            lblInfo.SetBounds(12, 12, 360, 110)
            Me.Controls.Add(lblInfo)
        End With
        cmdOK.Text = "Aceptar"
        cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        cmdOK.SetBounds(297, 130, 75, 23)
        Me.Controls.Add(cmdOK)
        ' Being both AcceptButton and CancelButton, the button closes the modal dialog as OK on
        ' Enter or Esc.
        Me.AcceptButton = cmdOK
        Me.CancelButton = cmdOK
        ' Label and button both end at x = 372 (12 + 360, 297 + 75), leaving a 12 px right margin
        ' in the 384 px width.
        Me.ClientSize = New System.Drawing.Size(384, 165)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    End Sub

End Class
