''' <summary>
''' Eight folder classes follow one pattern on top of ApplicationFolder. Each constructor copies a
''' caption loaded from resources into mFolderName, resets mSupportedFeatures to None, picks an
''' ImageKey and calls AddChildFolders last. GetTypeOfView maps the one ContentViewType a folder
''' handles to a user-control type and passes every other type to the base class: DashBoard for the
''' inventory and logistics folders, GridView for the rest. LoadFolderViews registers exactly one
''' FolderView of that same type. Folders whose constructor sees CanAdd as true also advertise
''' NewItem, and some of them open a data form from AddNew.
''' </summary>
Public Class InventoryFolder
    Inherits ApplicationFolder

    ''' <summary>
    ''' Field initializers run before the constructor body, so the resource string is already loaded
    ''' when New copies it into mFolderName. The same value also captions the dashboard view in
    ''' LoadFolderViews.
    ''' </summary>
    Private cFolderName As String = ControlApp.ControlApplication.AppResources.GetString("DashboardInventory")

    Public Sub New()
        mFolderName = cFolderName
        ' mSupportedFeatures stays None here because this class adds no feature flags afterwards.
        mSupportedFeatures = FolderFeatures.None
        ImageKey = "Products"
        ' This runs after the name, features and image key are assigned, so any override that
        ' reads them sees the final values.
        AddChildFolders()
    End Sub

#Region "ApplicationFolder Implementation"

    Protected Overrides Function GetTypeOfView(ByVal viewType As ContentViewType) As System.Type

        Select Case viewType
            Case ContentViewType.DashBoard
                ' Only the dashboard view type resolves to a control here; any other
                ' ContentViewType gets the base class answer.
                Return GetType(UserControls.InventoryDashboardView)
            Case Else
                Return MyBase.GetTypeOfView(viewType)
        End Select

    End Function

    Protected Overrides Sub LoadFolderViews()

        ' The third argument is empty for dashboard views, while the grid folders below pass a
        ' name there.
        Views.Add(New FolderView(cFolderName, ContentViewType.DashBoard, String.Empty, Me))

    End Sub

#End Region

End Class

Public Class SugeridoFolder
    Inherits ApplicationFolder

    Private cFolderName As String = ControlApp.ControlApplication.AppResources.GetString("FolderSuggestedInventory")
    Public Sub New()
        mFolderName = cFolderName
        mSupportedFeatures = FolderFeatures.None
        ImageKey = "Sugerido"
        AddChildFolders()
    End Sub

    ''' <summary>
    ''' Return Nothing in a Boolean function yields False, so AddNew reports that nothing was added;
    ''' this folder also never gains NewItem.
    ''' </summary>
    Public Overrides Function AddNew() As Boolean
        Return Nothing
    End Function
#Region "ApplicationFolder Implementation"

    Protected Overrides Function GetTypeOfView(ByVal viewType As ContentViewType) As System.Type

        Select Case viewType
            Case ContentViewType.GridView
                ' GridView is the only type this folder maps itself; anything else defers to
                ' ApplicationFolder.GetTypeOfView.
                Return GetType(UserControls.SugeridoGridEXView)
            Case Else
                Return MyBase.GetTypeOfView(viewType)
        End Select

    End Function

    Protected Overrides Sub LoadFolderViews()

        ' Registers the single grid view whose control type GetTypeOfView returns for GridView.
        Views.Add(New FolderView(cFolderName, ContentViewType.GridView, "Sugerido", Me))

    End Sub

#End Region

End Class

Public Class AgentesFolder
    Inherits ApplicationFolder

    Private cFolderName As String = ControlApp.ControlApplication.AppResources.GetString("FolderAgents")
    Public Sub New()
        mFolderName = cFolderName
        mNewCaptionName = ControlApp.ControlApplication.AppResources.GetString("FolderAgents")
        mNewCaptionDescription = ControlApp.ControlApplication.AppResources.GetString("CaptionDescriptionAgents")
        mSupportedFeatures = FolderFeatures.None
        ImageKey = "Agentes"

        ' CanAdd is read after the features were reset to None, so NewItem ends up as the only
        ' flag when it is true, and no flag is set otherwise.
        If CanAdd Then
            mSupportedFeatures = mSupportedFeatures Or FolderFeatures.NewItem
        End If

        AddChildFolders()
    End Sub

    Public Overrides Function AddNew() As Boolean

        ' A new form instance is created on each call, and whatever Edit returns is passed
        ' straight back to the caller.
        Dim mFrm As New AgentesDataForm

        Return mFrm.Edit(String.Empty, True, False, False, True)

    End Function
#Region "ApplicationFolder Implementation"

    Protected Overrides Function GetTypeOfView(ByVal viewType As ContentViewType) As System.Type

        Select Case viewType
            Case ContentViewType.GridView
                Return GetType(UserControls.AgentesGridEXView)
            Case Else
                Return MyBase.GetTypeOfView(viewType)
        End Select

    End Function

    Protected Overrides Sub LoadFolderViews()

        Views.Add(New FolderView(cFolderName, ContentViewType.GridView, "Agentes", Me))

    End Sub

#End Region

End Class

Public Class ClientesFolder
    Inherits ApplicationFolder

    Private cFolderName As String = ControlApp.ControlApplication.AppResources.GetString("FolderCustomers")
    Public Sub New()
        mFolderName = cFolderName
        ' Unlike the other folders, the new-item caption comes from its own key rather than
        ' repeating the folder name key.
        mNewCaptionName = ControlApp.ControlApplication.AppResources.GetString("NewCustomers")
        mNewCaptionDescription = ControlApp.ControlApplication.AppResources.GetString("CaptionDescriptionCustomers")
        mSupportedFeatures = FolderFeatures.None
        ImageKey = "Clientes"

        If CanAdd Then
            mSupportedFeatures = mSupportedFeatures Or FolderFeatures.NewItem
        End If

        AddChildFolders()
    End Sub

    Public Overrides Function AddNew() As Boolean

        Dim mfrm As New ClientesDataForm

        Return mfrm.Edit(String.Empty, True, False, False, True)

    End Function
#Region "ApplicationFolder Implementation"

    Protected Overrides Function GetTypeOfView(ByVal viewType As ContentViewType) As System.Type

        Select Case viewType
            Case ContentViewType.GridView
                Return GetType(UserControls.ClientesGridEXView)
            Case Else
                Return MyBase.GetTypeOfView(viewType)
        End Select

    End Function

    Protected Overrides Sub LoadFolderViews()

        Views.Add(New FolderView(cFolderName, ContentViewType.GridView, "Clientes", Me))

    End Sub

#End Region

End Class

Public Class IncidenciasFolder
    Inherits ApplicationFolder

    Private cFolderName As String = ControlApp.ControlApplication.AppResources.GetString("FolderIncidence")
    Public Sub New()
        mFolderName = cFolderName
        mNewCaptionName = ControlApp.ControlApplication.AppResources.GetString("FolderIncidence")
        mNewCaptionDescription = ControlApp.ControlApplication.AppResources.GetString("CaptionDescriptionIncidences")
        mSupportedFeatures = FolderFeatures.None
        ImageKey = "NewAppointment"

        If CanAdd Then
            mSupportedFeatures = mSupportedFeatures Or FolderFeatures.NewItem
        End If

        AddChildFolders()
    End Sub

    Public Overrides Function AddNew() As Boolean

        Dim mFrm As New IncidenciasDataForm

        Return mFrm.Edit(String.Empty, True, False, False, True)

    End Function
#Region "ApplicationFolder Implementation"

    Protected Overrides Function GetTypeOfView(ByVal viewType As ContentViewType) As System.Type

        Select Case viewType
            Case ContentViewType.GridView
                Return GetType(UserControls.IncidenciasGridEXView)
            Case Else
                Return MyBase.GetTypeOfView(viewType)
        End Select

    End Function

    Protected Overrides Sub LoadFolderViews()

        Views.Add(New FolderView(cFolderName, ContentViewType.GridView, "Incidencias", Me))

    End Sub

#End Region

End Class

Public Class JornadasFolder
    Inherits ApplicationFolder

    Private cFolderName As String = ControlApp.ControlApplication.AppResources.GetString("FolderWorkingDay")
    Public Sub New()
        mFolderName = cFolderName
        ' Here the new-item caption reuses the folder name key.
        mNewCaptionName = ControlApp.ControlApplication.AppResources.GetString("FolderWorkingDay")
        mNewCaptionDescription = ControlApp.ControlApplication.AppResources.GetString("CaptionDescriptionWorkingDay")
        mSupportedFeatures = FolderFeatures.None
        ImageKey = "EditAppointment"

        If CanAdd Then
            mSupportedFeatures = mSupportedFeatures Or FolderFeatures.NewItem
        End If

        AddChildFolders()
    End Sub

    Public Overrides Function AddNew() As Boolean

        ' Nothing converts to False for a Boolean result, so this folder's AddNew always reports
        ' False.
        Return Nothing

    End Function

#Region "ApplicationFolder Implementation"

    Protected Overrides Function GetTypeOfView(ByVal viewType As ContentViewType) As System.Type

        Select Case viewType
            Case ContentViewType.GridView
                Return GetType(UserControls.JornadasGridEXView)
            Case Else
                Return MyBase.GetTypeOfView(viewType)
        End Select

    End Function

    Protected Overrides Sub LoadFolderViews()

        Views.Add(New FolderView(cFolderName, ContentViewType.GridView, "Jornadas", Me))

    End Sub

#End Region

End Class

Public Class LogisticsFolder
    Inherits ApplicationFolder

    Private cFolderName As String = ControlApp.ControlApplication.AppResources.GetString("DashboardLogistics")

    Public Sub New()
        mFolderName = cFolderName
        mSupportedFeatures = FolderFeatures.None
        ImageKey = "ContactsFolder"
        AddChildFolders()
    End Sub

#Region "ApplicationFolder Implementation"

    Protected Overrides Function GetTypeOfView(ByVal viewType As ContentViewType) As System.Type

        Select Case viewType
            Case ContentViewType.DashBoard
                ' Follows the same dashboard pattern as InventoryFolder, resolving to the
                ' logistics dashboard control.
                Return GetType(UserControls.LogisticsDashboardView)
            Case Else
                Return MyBase.GetTypeOfView(viewType)
        End Select

    End Function

    Protected Overrides Sub LoadFolderViews()

        ' Registers one dashboard view captioned with the folder name and an empty third argument.
        Views.Add(New FolderView(cFolderName, ContentViewType.DashBoard, String.Empty, Me))

    End Sub

#End Region

End Class

Public Class PuntoVentaFolder
    Inherits ApplicationFolder

    Private cFolderName As String = ControlApp.ControlApplication.AppResources.GetString("FolderSales")
    Public Sub New()
        mFolderName = cFolderName
        mSupportedFeatures = FolderFeatures.None
        ImageKey = "NewOrder"
        ' As in the other folders, this runs last, after the feature flags have been fixed at
        ' None.
        AddChildFolders()
    End Sub

#Region "ApplicationFolder Implementation"

    Protected Overrides Function GetTypeOfView(ByVal viewType As ContentViewType) As System.Type

        Select Case viewType
            Case ContentViewType.GridView
                ' The sales folder maps only a grid; other view types fall back to the base class.
                Return GetType(UserControls.VentasGridEXView)
            Case Else
                Return MyBase.GetTypeOfView(viewType)
        End Select

    End Function

    Protected Overrides Sub LoadFolderViews()

        ' The view caption comes from its own resource key rather than cFolderName, unlike the
        ' other folders in this file.
        Views.Add(New FolderView(ControlApp.ControlApplication.AppResources.GetString("ViewnameGridView"), ContentViewType.GridView, "Ventas", Me))

    End Sub

#End Region

End Class
