''' <summary>
''' Validation contract: Boolean result and ByRef message, with Sucursal defaulting to 0 and
''' clv_usuario to -1.
''' </summary>
Public Interface IValidation

    Function Validate(ByVal ID As Integer, ByRef Mensaje As String, Optional ByVal Sucursal As Integer = 0, Optional ByVal clv_usuario As Long = -1) As Boolean

End Interface
