''' <summary>
''' Shows a caller-supplied string on its label through a write-only property, repainting as soon as
''' the text is set.
''' </summary>
Public Class frmDetail

    Public WriteOnly Property Data() As String
        Set(ByVal Value As String)
            lblData.Text = Value
            ' Forces an immediate repaint so the new text shows even while the caller keeps the UI
            ' thread busy.
            Refresh()
        End Set
    End Property

End Class
