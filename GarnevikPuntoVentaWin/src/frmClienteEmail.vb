''' <summary>
''' Declares the form class, with an empty body and no members of its own.
''' </summary>
Public Class frmClienteEmail

End Class
