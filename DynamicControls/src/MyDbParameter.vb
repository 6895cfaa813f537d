''' <summary>
''' Carries one SQL parameter's name, DbType and value as plain public fields.
''' </summary>
Public Class MyDbParameter
    Public param_name As String
    Public type As DbType
    Public value As Object
End Class
