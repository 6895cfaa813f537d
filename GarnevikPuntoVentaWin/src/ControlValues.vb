' Serializable string tag/value pair, listed in BaseFilters.ControlValuesCollection. One
' constructor leaves both empty, and the other sets both.
Imports System.Runtime.Serialization

<Serializable()> _
<DataContract()> _
Public Class ControlValues

#Region "Properties"
    <DataMember()> _
    Public Tag As String = String.Empty
    <DataMember()> _
    Public Value As String = String.Empty

#End Region

#Region "Constructor"
    Public Sub New()
    End Sub

    Public Sub New(ByVal _Tag As String, ByVal _Value As String)
        Me.Tag = _Tag
        Me.Value = _Value
    End Sub
#End Region

End Class
