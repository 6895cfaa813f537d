Imports System.Runtime.Serialization.Json
Imports System.IO
Imports System.Text

Namespace Serialization
''' <summary>
''' Class to serialize and deserialize objects and JSON.
''' </summary>
''' <remarks></remarks>
Public Class [NET]

    ''' <summary>
    ''' Serialize an object.
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SerializeJSON(Of T)(obj As Object) As String

        ' T is unused; the contract comes from the runtime type of obj, so a null obj throws.
        Dim serializer As DataContractJsonSerializer = New DataContractJsonSerializer(obj.GetType)

        Dim ms As New MemoryStream()
        serializer.WriteObject(ms, obj)
        ' The serializer writes UTF-8, hence this decoding.
        Dim json As String = Encoding.UTF8.GetString(ms.ToArray())

        ms.Dispose()

        Return json

    End Function

    ''' <summary>
    ''' Deserialize a JSON.
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="json"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function DeserializeJSON(Of T)(ByVal json As String) As T

        ' T needs a public parameterless constructor; this instance only supplies the type and is
        ' replaced by the read result.
        Dim obj As T = Activator.CreateInstance(Of T)()
        Dim ms As MemoryStream = New MemoryStream(System.Text.Encoding.UTF8.GetBytes(json))
        Dim serializer As New DataContractJsonSerializer(obj.GetType)

        obj = CType(serializer.ReadObject(ms), T)
        ms.Close()
        ms.Dispose()

        Return obj

    End Function

End Class
End Namespace
