''' <summary>
''' Declares applying and cancelling a coupon against a record key, each returning a Boolean plus a
''' ByRef Message.
''' </summary>
Public Interface IPromociones

    Function AplicarCupon(ByVal clv_cupon As Long, ByVal PrimaryKey As Integer, ByRef Message As String) As Boolean

    Function CancelarCupon(ByVal clv_cupon As Long, ByVal PrimaryKey As Integer, ByRef Message As String) As Boolean

End Interface
