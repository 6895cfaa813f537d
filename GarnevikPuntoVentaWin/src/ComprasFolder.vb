''' <summary>
''' Folder with a single grid view backed by ComprasGridEXView, with other content types left to the
''' base, which returns Nothing. The LoadFolderViews override names the view from the
''' "ViewnameGridView" resource with layout "Compras" and skips saved view settings. The constructor
''' builds child folders from permissions.
''' </summary>
Public Class ComprasFolder
    Inherits ApplicationFolder
    Private cFolderName As String = ControlApp.ControlApplication.AppResources.GetString("FolderAcquisitions")

    Public Sub New()
        MyBase.new()
        mFolderName = cFolderName
        mSupportedFeatures = FolderFeatures.None
        ImageKey = "Compras"
        AddChildFolders()
    End Sub

    Protected Overrides Function GetTypeOfView(ByVal viewType As ContentViewType) As System.Type
        Select Case viewType
            Case ContentViewType.GridView
                Return GetType(ComprasGridEXView)
            Case Else
                Return MyBase.GetTypeOfView(viewType)
        End Select
    End Function

    Protected Overrides Sub LoadFolderViews()
        Views.Add(New FolderView(ControlApp.ControlApplication.AppResources.GetString("ViewnameGridView"), ContentViewType.GridView, "Compras", Me))
    End Sub
End Class
