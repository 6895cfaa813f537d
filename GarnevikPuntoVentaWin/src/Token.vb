''' <summary>
''' Label and value pair of strings, both empty until set.
''' </summary>
Public Class Token
    Public Sub New()

    End Sub
    Public Property Label As String = String.Empty
    Public Property Value As String = String.Empty
End Class
