''' <summary>
''' Declares one DataSet query by Articulo and Sucursal.
''' </summary>
Public Interface ITradeIn

    Function GetTradeIn(ByVal Articulo As String, ByVal Sucursal As Integer) As DataSet

End Interface
