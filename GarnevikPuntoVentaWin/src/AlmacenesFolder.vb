''' <summary>
''' Folder with a single grid view. GetTypeOfView maps GridView to AlmacenesGridEXView and passes
''' every other type to the base, which returns Nothing. The LoadFolderViews override adds one view
''' named after the folder with layout "Almacenes", so saved view settings are never read here. The
''' constructor then adds child folders from the user's permissions.
''' </summary>
Public Class AlmacenesFolder
    Inherits ApplicationFolder
    Private cFolderName As String = ControlApp.ControlApplication.AppResources.GetString("FolderWarehouses")

    Public Sub New()
        MyBase.new()
        mFolderName = cFolderName
        mSupportedFeatures = FolderFeatures.None
        ImageKey = "Almacenes"
        AddChildFolders()
    End Sub

    Protected Overrides Function GetTypeOfView(ByVal viewType As ContentViewType) As System.Type
        Select Case viewType
            Case ContentViewType.GridView
                Return GetType(AlmacenesGridEXView)
            Case Else
                Return MyBase.GetTypeOfView(viewType)
        End Select
    End Function

    Protected Overrides Sub LoadFolderViews()
        Views.Add(New FolderView(cFolderName, ContentViewType.GridView, "Almacenes", Me))
    End Sub
End Class
