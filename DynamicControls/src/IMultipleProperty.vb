''' <summary>
''' Interface para retornar un valor a partir de varias propiedades. Por ejemplo si se tiene un control de seleccion de fecha, 
''' se debe retornar un valor entero para el año y otro para el mes. 
''' </summary>
Public Interface IMultipleProperty
    ''' <summary>
    ''' The returned String becomes the parameter value as is; tag is the row's tag cell.
    ''' </summary>
    Function RetrieveProperty(ByVal prop As Object, ByVal tag As String) As String
End Interface
