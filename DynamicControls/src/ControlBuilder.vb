' Builds Windows Forms controls from a type name by reflection, and reads a named property from
' any object, returning a given default when the property is missing or reading it throws.
Imports System.Windows.Forms
Imports System.Reflection

Public Class ControlBuilder

    ''' <summary>
    ''' Crea un control con la referencia completa indicada
    ''' </summary>
    ''' <param name="FullReference">Ej.: System.Windows.Forms.TextBox</param>
    ''' <param name="Name">Nombre del control</param>
    Public Shared Function Create(ByVal FullReference As String, _
                                  ByVal Name As String) As Windows.Forms.Control
        Dim ret As Control
        Dim objType As Type = Type.GetType(FullReference)
        ' Type.GetType without an assembly-qualified name only searches the calling assembly and
        ' mscorlib, so a name such as System.Windows.Forms.TextBox is retried in the assembly that
        ' defines Control.
        If objType Is Nothing Then objType = GetType(Control).Assembly.GetType(FullReference)
        ret = Assembly.GetAssembly(objType).CreateInstance(objType.FullName())
        ret.Name = Name
        Return ret
    End Function

    Shared Function GetProperty(ByVal obj As Object, ByVal propertyName As String, ByVal defaultValue As Object) As Object
        Try
            Dim oProperty As PropertyInfo = obj.GetType.GetProperty(propertyName)
            If Not oProperty Is Nothing Then
                Return oProperty.GetValue(obj, Nothing)
            End If

        Catch ex As Exception

        End Try
        Return defaultValue
    End Function


End Class
