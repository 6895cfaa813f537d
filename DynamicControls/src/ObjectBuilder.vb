Imports System.Reflection

Public Class ObjectBuilder
    ''' <summary>
    ''' Crea un objeto con la referencia completa indicada
    ''' </summary>
    ''' <param name="FullReference">Ej.: System.Object</param>
    Shared Function Create(ByVal FullReference As String) As Object
        Dim ret As Object
        ' The type must resolve by this name and have a public parameterless constructor.
        Dim objType As Type = Type.GetType(FullReference)
        ret = Assembly.GetAssembly(objType).CreateInstance(objType.FullName())
        Return ret
    End Function
End Class
