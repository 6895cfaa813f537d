''' <summary>
''' Dashboard folder backed by LoginDashboardView, with other types left to the base, which returns
''' Nothing. Unlike the other folders it sets ImageIndex rather than ImageKey. Its one view carries
''' the folder's name and an empty layout name. The constructor adds child folders from permissions.
''' </summary>
Public Class LoginFolder
    Inherits ApplicationFolder
    Private cFolderName As String = ControlApp.ControlApplication.AppResources.GetString("FolderLogin")

    Public Sub New()
        MyBase.new()
        mFolderName = cFolderName
        mSupportedFeatures = FolderFeatures.None
        ImageIndex = 47
        Me.AddChildFolders()
    End Sub

    Protected Overrides Function GetTypeOfView(ByVal viewType As ContentViewType) As System.Type
        Select Case viewType
            Case ContentViewType.DashBoard
                Return GetType(LoginDashboardView)
            Case Else
                Return MyBase.GetTypeOfView(viewType)
        End Select
    End Function

    Protected Overrides Sub LoadFolderViews()
        Views.Add(New FolderView(cFolderName, ContentViewType.DashBoard, String.Empty, Me))
    End Sub
End Class
