''' <summary>
''' Folder with a grid view backed by UsuariosGridEXView and a creation dialog. The constructor
''' loads the new-item captions from resources and grants NewItem only when CanAdd finds an add
''' permission for this type, then adds child folders. The single view takes the folder's name and
''' the layout "Usuarios", with saved view settings bypassed.
''' </summary>
Public Class UsuariosFolder
    Inherits ApplicationFolder
    Private cFolderName As String = ControlApp.ControlApplication.AppResources.GetString("FolderUsers")

    Public Sub New()
        MyBase.new()
        mFolderName = cFolderName
        mNewCaptionName = ControlApp.ControlApplication.AppResources.GetString("NewUsers")
        mNewCaptionDescription = ControlApp.ControlApplication.AppResources.GetString("CaptionDescriptionUsers")

        If Me.CanAdd Then
            mSupportedFeatures = FolderFeatures.NewItem
        End If
        ImageKey = "Usuarios"
        AddChildFolders()

    End Sub
    ''' <summary>
    ''' Opens a UsuariosDataForm for a new record and returns the result of its Edit call.
    ''' </summary>
    Public Overrides Function AddNew() As Boolean
        Dim dialog As New UsuariosDataForm
        Return dialog.Edit(String.Empty, True, False, False, True)
    End Function
    Protected Overrides Function GetTypeOfView(ByVal viewType As ContentViewType) As System.Type
        Select Case viewType
            Case ContentViewType.GridView
                Return GetType(UsuariosGridEXView)
            Case Else
                Return MyBase.GetTypeOfView(viewType)
        End Select
    End Function

    Protected Overrides Sub LoadFolderViews()
        Views.Add(New FolderView(cFolderName, ContentViewType.GridView, "Usuarios", Me))
    End Sub
End Class
