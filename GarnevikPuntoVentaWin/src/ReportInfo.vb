' Serializable data contract naming a stored procedure and a table name, plus a list of
' DynamicControls.MyDbParameter values.
Imports System.Runtime.Serialization

<Serializable()>
<DataContract()>
Public Class ReportInfo
    <DataMember()>
    Public sp_name As String
    <DataMember()>
    Public tablename As String
    <DataMember()>
    Public params As List(Of DynamicControls.MyDbParameter)

    Public Sub New()
    End Sub
End Class
