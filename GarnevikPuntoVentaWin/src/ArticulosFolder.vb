''' <summary>
''' Folder with a single grid view backed by ArticulosGridEXView; other content types fall back to
''' the base, which returns Nothing. The LoadFolderViews override names its one view from the
''' "ViewnameMaximum" resource with layout "Articulos" and ignores saved view settings. The
''' constructor then adds child folders from permissions.
''' </summary>
Public Class ArticulosFolder
    Inherits ApplicationFolder
    Private cFolderName As String = ControlApp.ControlApplication.AppResources.GetString("FolderProducts")


    Public Sub New()
        MyBase.new()
        mFolderName = cFolderName
        mSupportedFeatures = FolderFeatures.None
        ImageKey = "Products"
        AddChildFolders()
    End Sub

    Protected Overrides Function GetTypeOfView(ByVal viewType As ContentViewType) As System.Type
        Select Case viewType
            Case ContentViewType.GridView
                Return GetType(ArticulosGridEXView)
            Case Else
                Return MyBase.GetTypeOfView(viewType)
        End Select
    End Function

    Protected Overrides Sub LoadFolderViews()
        Views.Add(New FolderView(ControlApp.ControlApplication.AppResources.GetString("ViewnameMaximum"), ContentViewType.GridView, "Articulos", Me))
    End Sub
End Class
