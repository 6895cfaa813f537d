Imports Newtonsoft.Json
Imports System.IO
Imports System.Text

Namespace Serialization
''' <summary>
''' Class to serialize and deserialize objects and JSON using Newtonsoft library.
''' </summary>
''' <remarks></remarks>
Public Class Newtonsoft

    ''' <summary>
    ''' Serializes an object.
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SerializeJSON(Of T)(obj As Object) As String

        Dim serializerNew As New JsonSerializer
        ' Loops are written instead of raising the default error, so callers must pass acyclic
        ' graphs.
        serializerNew.ReferenceLoopHandling = ReferenceLoopHandling.Serialize
        serializerNew.NullValueHandling = NullValueHandling.Include
        ' Dates are written as ISO 8601 strings.
        serializerNew.Converters.Add(New Global.Newtonsoft.Json.Converters.IsoDateTimeConverter())

        Dim sb As StringBuilder = New StringBuilder()

        Dim sw As StringWriter = New StringWriter(sb)

        Using jsonWriter As JsonTextWriter = New JsonTextWriter(sw)
            ' The cast throws InvalidCastException when obj is not a T.
            serializerNew.Serialize(jsonWriter, CType(obj, T))
        End Using

        ' Disposing the writer above flushes its output into sb first.
        Return sb.ToString()

    End Function

    ''' <summary>
    ''' Deserializes a JSON.
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="json"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function DeserializeJSON(Of T)(ByVal json As String) As T

        Return JsonConvert.DeserializeObject(json, GetType(T))

    End Function

End Class
End Namespace
