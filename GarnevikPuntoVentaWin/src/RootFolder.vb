''' <summary>
''' Sits at the top of the folder tree and never loads itself. It adds a login folder on demand, and
''' adds the logistics, inventory, catalogs and configuration folders only where the logged-in
''' user's permission flags allow. Each of those folders is exposed through a typed property.
''' </summary>
Public Class RootFolder
    Inherits ApplicationFolder
    Private Const cFolderName As String = "Root"

    Public Sub New()

        mFolderName = cFolderName
        mSupportedFeatures = FolderFeatures.None
        mLoadMode = FolderLoadMode.Never

    End Sub

    Public Sub AddLoginFolder()

        AddChildFolder(New LoginFolder)

    End Sub

    ''' <summary>
    ''' Unlike the other folders, this constructor does not call AddChildFolders.
    ''' ControlApp.ControlApplication.UserLogged must refer to a user whenever this runs.
    ''' </summary>
    Public Overrides Sub AddChildFolders()

        With ControlApp.ControlApplication.UserLogged
            If .CanLogisticsFolder Then
                AddChildFolder(New LogisticsFolder)
            End If

            If .CanInventoryFolder Then
                AddChildFolder(New InventoryFolder)
            End If

            If .CanCatalogsFolder Then
                AddChildFolder(New CatalogsFolder)
            End If

            If .CanConfigurationFolder Then
                AddChildFolder(New ConfigurationFolder)
            End If

        End With

    End Sub

    Public ReadOnly Property LogisticsFolder() As LogisticsFolder
        Get
            ' Each property indexes Folders by type and casts the result to the matching folder
            ' class.
            Return CType(Folders(GetType(LogisticsFolder)), LogisticsFolder)
        End Get
    End Property

    Public ReadOnly Property InventoryFolder() As InventoryFolder
        Get
            Return CType(Folders(GetType(InventoryFolder)), InventoryFolder)
        End Get
    End Property

    Public ReadOnly Property CatalogsFolder() As CatalogsFolder
        Get
            Return CType(Folders(GetType(CatalogsFolder)), CatalogsFolder)
        End Get
    End Property

    Public ReadOnly Property ConfigurationFolder() As ConfigurationFolder
        Get
            Return CType(Folders(GetType(ConfigurationFolder)), ConfigurationFolder)
        End Get
    End Property


End Class
