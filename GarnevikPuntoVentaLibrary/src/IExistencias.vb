''' <summary>
''' Declares two DataSet queries keyed by Articulo: GetExistencias by Sucursal and Cantidad, and
''' GetKardex by Almacen.
''' </summary>
Public Interface IExistencias
    Function GetExistencias(Articulo As String, Sucursal As Integer, Cantidad As Integer) As DataSet

    Function GetKardex(Articulo As String, Almacen As String) As DataSet
End Interface
