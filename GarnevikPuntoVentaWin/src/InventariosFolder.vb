''' <summary>
''' Folder with three views: a grid backed by InventariosGridEXView, a second grid (GridView2)
''' backed by InventarioCiclicoGridEXView, and a dashboard backed by InventarioFisicoDashboardView.
''' The supported features start as MultipleViews, and GetTypeOfView rewrites them on each call.
''' AddNew opens the data form only while the second grid is the current view. All three views come
''' from resources, and saved view settings are bypassed.
''' </summary>
Public Class InventariosFolder
    Inherits ApplicationFolder
    Private cFolderName As String = ControlApp.ControlApplication.AppResources.GetString("FolderInventory")

    Public Sub New()
        MyBase.new()
        mFolderName = cFolderName
        mSupportedFeatures = FolderFeatures.MultipleViews
        ImageKey = "Traspasos"
        AddChildFolders()
    End Sub
    ''' <summary>
    ''' Only GridView2 opens InventarioCiclicoDataForm and returns its result; any other current
    ''' view returns True without opening anything.
    ''' </summary>
    Public Overrides Function AddNew() As Boolean
        Select Case CurrentView.ContentViewType
            Case ContentViewType.GridView2
                Dim dialog As New InventarioCiclicoDataForm
                Return dialog.Edit(String.Empty, True, True, True, True)
        End Select
        Return True
    End Function
    Protected Overrides Function GetTypeOfView(ByVal viewType As ContentViewType) As System.Type
        ' Resets the features on every call and adds NewItem only for GridView2. Supports(NewItem)
        ' therefore reflects the last type resolved, including the check the CurrentView setter
        ' makes when it switches views.
        mSupportedFeatures = FolderFeatures.MultipleViews
        Select Case viewType
            Case ContentViewType.GridView
                Return GetType(InventariosGridEXView)
            Case ContentViewType.GridView2
                mSupportedFeatures = mSupportedFeatures Or FolderFeatures.NewItem
                Return GetType(InventarioCiclicoGridEXView)
            Case ContentViewType.DashBoard
                Return GetType(InventarioFisicoDashboardView)

            Case Else
                Return MyBase.GetTypeOfView(viewType)
        End Select
    End Function

    Protected Overrides Sub LoadFolderViews()
        Views.Add(New FolderView(ControlApp.ControlApplication.AppResources.GetString("ViewnameGridView"), ContentViewType.GridView, "Traspasos", Me))
        Views.Add(New FolderView(ControlApp.ControlApplication.AppResources.GetString("FolderCicleInventory"), ContentViewType.GridView2, "Inventario Ciclico", Me))
        Views.Add(New FolderView(ControlApp.ControlApplication.AppResources.GetString("FolderPhysicalInventory"), ContentViewType.DashBoard, "Inventario Fisico", Me))
    End Sub

End Class
