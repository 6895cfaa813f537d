''' <summary>
''' Folder with a grid view backed by GruposUsuarioGridEXView and a creation dialog. The constructor
''' reads the new-item captions from resources and enables NewItem only when CanAdd finds an add
''' permission for this type; otherwise the features keep their default value. It then adds child
''' folders. The single view is named after the folder with layout "GruposUsuario".
''' </summary>
Public Class GruposUsuarioFolder
    Inherits ApplicationFolder
    Private cFolderName As String = ControlApp.ControlApplication.AppResources.GetString("FolderUserGroups")

    Public Sub New()
        MyBase.new()
        mFolderName = cFolderName
        mNewCaptionName = ControlApp.ControlApplication.AppResources.GetString("NewUserGroups")
        mNewCaptionDescription = ControlApp.ControlApplication.AppResources.GetString("CaptionDescriptionUserGroups")

        If Me.CanAdd Then
            mSupportedFeatures = FolderFeatures.NewItem
        End If
        ImageKey = "GruposUsuario"
        AddChildFolders()

    End Sub
    ''' <summary>
    ''' Opens a GruposUsuarioDataForm for a new record and returns whatever its Edit call reports.
    ''' </summary>
    Public Overrides Function AddNew() As Boolean
        Dim dialog As New GruposUsuarioDataForm
        Return dialog.Edit(String.Empty, True, False, False, True)
    End Function
    Protected Overrides Function GetTypeOfView(ByVal viewType As ContentViewType) As System.Type
        Select Case viewType
            Case ContentViewType.GridView
                Return GetType(GruposUsuarioGridEXView)
            Case Else
                Return MyBase.GetTypeOfView(viewType)
        End Select
    End Function

    Protected Overrides Sub LoadFolderViews()
        Views.Add(New FolderView(cFolderName, ContentViewType.GridView, "GruposUsuario", Me))
    End Sub
End Class
