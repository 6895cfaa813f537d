''' <summary>
''' Builds ApplicationFolder instances by reflection, either from a Type or from a type name that
''' Type.GetType resolves before delegating to the Type overload.
''' </summary>
Public Class ObjectBuilder

    Public Shared Function CreateFolder(ByVal mType As System.Type) As ApplicationFolder

        Try
            Dim c As Reflection.ConstructorInfo = mType.GetConstructor(System.Type.EmptyTypes)

            Dim o As Object = c.Invoke(Nothing)

            Dim m As ApplicationFolder = CType(o, ApplicationFolder)

            Return m

        Catch ex As System.Exception

            ' A missing parameterless constructor, a throwing constructor or a failed cast all end
            ' up as one exception: a resource message plus the type name.
            Throw New System.Exception(ControlApp.ControlApplication.AppResources.GetString("FolderExisting") & mType.FullName)

        End Try

    End Function

    Public Shared Function CreateFolder(ByVal FolderName As String) As ApplicationFolder

        Dim mType As Type = System.Type.GetType(FolderName)
        If mType Is Nothing Then Throw New System.Exception(ControlApp.ControlApplication.AppResources.GetString("FolderExisting") & FolderName)

        Return CreateFolder(mType)

    End Function

End Class
