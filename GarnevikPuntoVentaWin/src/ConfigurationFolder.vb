''' <summary>
''' Dashboard folder: DashBoard maps to ConfigurationDashboardView and other types fall back to the
''' base, which returns Nothing. The single view carries the folder's name and an empty layout name,
''' and saved view settings are bypassed. The constructor adds the child folders that the user's
''' permission rows place under this type.
''' </summary>
Public Class ConfigurationFolder
    Inherits ApplicationFolder
    Private cFolderName As String = ControlApp.ControlApplication.AppResources.GetString("DashboardConfiguration")

    Public Sub New()
        MyBase.new()
        mFolderName = cFolderName
        mSupportedFeatures = FolderFeatures.None
        ImageKey = "ConfigurationFolder"
        Me.AddChildFolders()
    End Sub

    Protected Overrides Function GetTypeOfView(ByVal viewType As ContentViewType) As System.Type
        Select Case viewType
            Case ContentViewType.DashBoard
                Return GetType(ConfigurationDashboardView)
            Case Else
                Return MyBase.GetTypeOfView(viewType)
        End Select
    End Function

    Protected Overrides Sub LoadFolderViews()
        Views.Add(New FolderView(cFolderName, ContentViewType.DashBoard, String.Empty, Me))
    End Sub
End Class
