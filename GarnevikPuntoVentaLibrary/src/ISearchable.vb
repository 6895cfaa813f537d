''' <summary>
''' Search returns matches. Exists also returns the found ID and a message ByRef. Sucursal defaults
''' to 0.
''' </summary>
Public Interface ISearchable

    Function Search(ByVal Criteria As String, Optional ByVal Sucursal As Integer = 0) As DataSet

    Function Exists(ByVal Criteria As String, ByRef ID As String, ByRef Mensaje As String, Optional ByVal Sucursal As Integer = 0) As Boolean

End Interface
