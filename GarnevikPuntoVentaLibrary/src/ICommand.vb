''' <summary>
''' Declares a copy by ID returning success, a ByRef message and NewID.
''' </summary>
Public Interface ICommand

    Function Copiar(ByVal ID As Integer, ByRef Mensaje As String, ByRef NewID As Integer) As Boolean

End Interface
