' Serializable data contract that holds a text filter, show-all and inclusive-search flags, and a
' list of tag/value pairs. SerializeFilter turns the whole object into JSON.
Imports System.Runtime.Serialization
Imports Garnevik.PuntoVenta.Library.Common

<Serializable()> _
<DataContract()> _
Public Class BaseFilters

#Region "Properties"
    <DataMember()> _
    Public Filter As String = String.Empty
    <DataMember()> _
    Public ShowAll As Boolean = False
    <DataMember()> _
    Public InclusiveSearch As Boolean = False
    <DataMember()> _
    Public ControlValuesCollection As New List(Of ControlValues)
#End Region


#Region "Methods"
    Public Function SerializeFilter() As String
        Return Serialization.Newtonsoft.SerializeJSON(Of BaseFilters)(Me)
    End Function
#End Region

End Class
