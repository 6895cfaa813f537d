' Serializable data contract holding a parameter name, a DbType and a value.
Imports System.Runtime.Serialization

<Serializable()>
<DataContract()>
Public Class MyDbParameter
    <DataMember()>
    Public param_name As String
    <DataMember()>
    Public [type] As DbType
    <DataMember()>
    Public value As Object

    Public Sub New()
    End Sub
End Class
