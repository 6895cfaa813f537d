''' <summary>
''' Shows a progress dialog whose label text can be changed from any thread. The Caption setter
''' calls SetText, which re-calls itself on the UI thread through Invoke when Label1 reports
''' InvokeRequired, and otherwise writes the text directly. Closing the form sets the dialog result
''' to Cancel.
''' </summary>
Public NotInheritable Class frmProcessing

#Region "Delegates"

    Delegate Sub SetTextCallBack(ByVal [text] As String)

#End Region

#Region "Properties"

    Public WriteOnly Property Caption() As String
        Set(ByVal value As String)
            SetText(value)
        End Set
    End Property

#End Region

#Region "Private Functions"

    Private Sub SetText(ByVal Text As String)
        If Me.Label1.InvokeRequired Then
            Dim d As New SetTextCallBack(AddressOf SetText)
            Me.Invoke(d, New Object() {[Text]})
        Else
            Me.Label1.Text = [Text]
        End If

    End Sub
#End Region

#Region "Form Events"

    Private Sub frmProcessing_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub frmProcessing_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

End Class
