''' <summary>
''' Declares a single mapping from an Integer key to an Integer.
''' </summary>
Public Interface ITipo

    Function GetTipo(ByVal PrimaryKey As Integer) As Integer

End Interface
