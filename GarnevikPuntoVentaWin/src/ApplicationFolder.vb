' Base class for the navigation folders. Each folder owns a view list that is built the first time
' it is read. It creates the content control for its current view through GetTypeOfView and builds
' its child folders from the logged user's permission rows. LoadFolderViews fills Views from saved
' settings rows keyed by the folder's full type name, or else from the defaults each content
' control reports. Setting CurrentView drops the cached control when the new view needs another
' control type, and CurrentContentView or Load rebuild it on demand. SaveViewSettings walks the
' folder tree and writes each loaded view back to the settings table.
Imports Janus.Windows.UI.Dock

''' <summary>
''' Subclasses set mFolderName, mSupportedFeatures and image data in their constructors and override
''' GetTypeOfView to map content types to control classes; a type left unmapped yields Nothing, and
''' then no control is created for it.
''' </summary>
Public MustInherit Class ApplicationFolder

    ''' <summary>
    ''' Unload keeps the content control alive only when this is FolderLoadMode.Always; with this
    ''' default, Unload releases it.
    ''' </summary>
    Protected mLoadMode As FolderLoadMode = FolderLoadMode.CurrentFolder
    'Nombre de la carpeta
    Protected mFolderName As String = String.Empty
    ''' <summary>
    ''' Bit flags tested by Supports.
    ''' </summary>
    Protected mSupportedFeatures As FolderFeatures
    'Indice dentro del helpFile
    Protected mHelpTopicID As Integer = 1004


    'Collection of Subfolders
    Private mFolders As ApplicationFolderCollection
    ''' <summary>
    ''' Stays Nothing until Views is first read, and SaveViewSettings writes nothing for a folder
    ''' while it is Nothing.
    ''' </summary>
    Private mViews As FolderViewCollection
    'Current View
    Private mCurrentView As FolderView
    'Cached view
    Private mContentViewControl As ContentViewControl
    'Preview control
    Private mPreviewControl As PreviewControl

    'datos de config de menues
    Protected mImageKey As String
    Protected mImageIndex As Integer = -1
    Protected mEditImageKey As String = "EditItem"
    Protected mEditImageIndex As Integer = -1
    Protected mNewImageKey As String = "NewItem"
    Protected mNewImageIndex As Integer = -1
    Protected mNewCaptionName As String = String.Empty
    Protected mNewCaptionDescription As String = String.Empty

    'Navigation Panel
    Private mNavigatorPanel As UIPanelBase
    'Parent Folder
    Private mParentFolder As ApplicationFolder


    'Methods
    Protected Overridable Sub LoadFolderViews()
        'Load defined views from Settings
        Dim loadDefault As Boolean = False
        ' Saved rows whose ParentFolder equals this folder's full type name take priority: when at
        ' least one matches, those become the folder's only views and the defaults below are
        ' skipped.
        If ControlApp.ReadSettingsFromDS Then
            Dim viewRows() As System.Data.DataRow = Nothing
            viewRows = ControlApp.ConfigDataSet.FolderViews.Select("ParentFolder = '" & Me.GetType.FullName & "'")
            If viewRows.Length > 0 Then
                For Each viewRow As ConfigDataSet.FolderViewsRow In viewRows
                    Dim View As New FolderView(viewRow.ViewName, viewRow.ContentViewType, viewRow.LayoutName, Me)
                    View.ReadingPaneLocation = viewRow.ReadingPaneLocation
                    mViews.Add(View)
                Next
                loadDefault = True
            End If
        End If

        ' Reached only when settings are not read from the data set or no saved row matched; each
        ' of the four content types is then asked for its predefined views.
        If loadDefault Then Exit Sub

        'Call CreateContentViewControl for each ContentViewType an load the DefaultViews
        LoadViewsFromControl(ContentViewType.DashBoard)
        LoadViewsFromControl(ContentViewType.GridView)
        LoadViewsFromControl(ContentViewType.ScheduleView)
        LoadViewsFromControl(ContentViewType.TimelineView)

    End Sub
    ''' <summary>
    ''' A folder that supports the reading pane must return a PreviewControl type here, or
    ''' PreviewControl throws.
    ''' </summary>
    Protected Overridable ReadOnly Property GetPreviewControlType() As Type
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Returning Nothing means a content type the subclass does not map gets no control and
    ''' contributes no default views.
    ''' </summary>
    Protected Overridable Function GetTypeOfView(ByVal viewType As ContentViewType) As Type
        Return Nothing
    End Function
    ''' <summary>
    ''' Instantiates the mapped control type through its parameterless constructor and loads its
    ''' settings; returns Nothing when the type is unmapped.
    ''' </summary>
    Protected Function CreateContentViewControl(ByVal viewType As ContentViewType) As ContentViewControl
        Dim controlType As Type = GetTypeOfView(viewType)
        If Not controlType Is Nothing Then
            Dim retVal As ContentViewControl = Nothing
            retVal = CType(Activator.CreateInstance(controlType), ContentViewControl)
            retVal.LoadSettings()
            Return retVal
        Else
            Return Nothing
        End If

    End Function
    ''' <summary>
    ''' Rebuilds the cached control for the current view; reading CurrentView may first select
    ''' DefaultView.
    ''' </summary>
    Protected Overridable Sub CreateContentViewControl()
        If Not CurrentView Is Nothing Then
            mContentViewControl = CreateContentViewControl(CurrentView.ContentViewType)
            If Not mContentViewControl Is Nothing Then mContentViewControl.LoadSettings()
        End If
    End Sub
    ''' <summary>
    ''' Clearing the cache makes the next CurrentContentView read build a fresh control.
    ''' </summary>
    Protected Overridable Sub ReleaseContentView()
        If Not mContentViewControl Is Nothing Then
            If Not mContentViewControl.Parent Is Nothing Then mContentViewControl.Dispose()
            mContentViewControl = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Sets the child's parent link, which NavigatorPanel follows to inherit a panel from
    ''' ancestors.
    ''' </summary>
    Protected Sub AddChildFolder(ByVal folder As ApplicationFolder)
        Folders.Add(folder)
        folder.mParentFolder = Me
    End Sub
    ''' <summary>
    ''' Adds one child per permission row whose assembly_parent is this folder's full type name,
    ''' built by ObjectBuilder.CreateFolder from the row's assembly_name. The subclass constructors
    ''' shown call this method, so the tree grows as each child is built. With no logged user no
    ''' children are added.
    ''' </summary>
    Public Overridable Sub AddChildFolders()
        If ControlApp.ControlApplication.isUserLogged Then
            Dim mUser As Garnevik.PuntoVenta.Library.Configuration.ISecurity = ControlApp.ControlApplication.UserLogged
            Dim row As System.Data.DataRow
            Dim rows() As System.Data.DataRow = mUser.Permisos.Tables(Garnevik.PuntoVenta.Library.Common.Configuration.PermisosXUsuario.TableName).Select("assembly_parent = '" & Me.GetType.FullName & "'")
            For Each row In rows
                Dim Obj As ApplicationFolder = ObjectBuilder.CreateFolder(row("assembly_name"))
                Me.AddChildFolder(Obj)
            Next
            mUser = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Builds a temporary control only to read its predefined views. Each view's reading pane is
    ''' set to Bottom when this folder supports ReadingPane and to Off otherwise, and then the
    ''' control is disposed.
    ''' </summary>
    Private Sub LoadViewsFromControl(ByVal viewType As ContentViewType)
        Dim cv As ContentViewControl = CreateContentViewControl(viewType)
        If cv Is Nothing Then Exit Sub
        Dim views() As FolderView = cv.GetDefinedViews
        For Each view As FolderView In views
            If Me.Supports(FolderFeatures.ReadingPane) Then
                view.ReadingPaneLocation = ReadingPaneLocation.Bottom
            Else
                view.ReadingPaneLocation = ReadingPaneLocation.Off
            End If
            mViews.Add(view)
        Next
        cv.Dispose()
    End Sub

    'Properties
    Public Property FolderName() As String
        Get
            Return mFolderName
        End Get
        Set(ByVal Value As String)
            mFolderName = Value
        End Set
    End Property

    Public Property NewCaptionName() As String
        Get
            Return mNewCaptionName
        End Get
        Set(ByVal Value As String)
            mNewCaptionName = Value
        End Set
    End Property

    Public Property NewCaptionDescription() As String
        Get
            Return mNewCaptionDescription
        End Get
        Set(ByVal Value As String)
            mNewCaptionDescription = Value
        End Set
    End Property
    Public Property ImageKey() As String
        Get
            Return mImageKey
        End Get
        Set(ByVal Value As String)
            mImageKey = Value
        End Set
    End Property
    Public Property ImageIndex() As Integer
        Get
            Return mImageIndex
        End Get
        Set(ByVal Value As Integer)
            mImageIndex = Value
        End Set
    End Property
    Public Property EditImageKey() As String
        Get
            Return mEditImageKey
        End Get
        Set(ByVal Value As String)
            mEditImageKey = Value
        End Set
    End Property
    Public Property EditImageIndex() As Integer
        Get
            Return mEditImageIndex
        End Get
        Set(ByVal Value As Integer)
            mEditImageIndex = Value
        End Set
    End Property
    Public Property NewImageKey() As String
        Get
            Return mNewImageKey
        End Get
        Set(ByVal Value As String)
            mNewImageKey = Value
        End Set
    End Property
    Public Property NewImageIndex() As Integer
        Get
            Return mNewImageIndex
        End Get
        Set(ByVal Value As Integer)
            mNewImageIndex = Value
        End Set
    End Property
    Public ReadOnly Property HelpTopicID() As Integer
        Get
            Return mHelpTopicID
        End Get
    End Property
    ''' <summary>
    ''' Created on first read, so Folders never returns Nothing.
    ''' </summary>
    Public ReadOnly Property Folders() As ApplicationFolderCollection
        Get
            If mFolders Is Nothing Then
                mFolders = New ApplicationFolderCollection
            End If
            Return mFolders
        End Get
    End Property

    ''' <summary>
    ''' mViews is assigned before LoadFolderViews runs, so overrides that call Views.Add reach the
    ''' new collection instead of re-entering this branch.
    ''' </summary>
    Public ReadOnly Property Views() As FolderViewCollection
        Get
            If mViews Is Nothing Then
                mViews = New FolderViewCollection
                LoadFolderViews()
            End If
            Return mViews
        End Get
    End Property

    Public Property CurrentView() As FolderView
        Get
            ' The first read falls back to DefaultView, which is Nothing when the folder has no
            ' views.
            If mCurrentView Is Nothing Then Me.CurrentView = DefaultView
            Return mCurrentView
        End Get
        Set(ByVal Value As FolderView)
            ' Nothing is accepted and clears the view; any other value must already be in Views,
            ' matched by reference.
            If Not Value Is Nothing AndAlso Not mViews.Contains(Value) Then
                Throw New ArgumentException("View is not defined for the folder.")
            Else
                If Not mCurrentView Is Value Then
                    'Release content view
                    If Not mContentViewControl Is Nothing Then
                        ' The cached control survives only when the new view maps to the same
                        ' control type. Switching between two GridView views keeps it, while
                        ' switching from GridView to DashBoard releases it.
                        If Value Is Nothing OrElse Not mContentViewControl.GetType Is GetTypeOfView(Value.ContentViewType) Then
                            ReleaseContentView()
                        End If
                    End If
                    mCurrentView = Value
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The first loaded view, or Nothing when Views is empty.
    ''' </summary>
    Protected Overridable ReadOnly Property DefaultView() As FolderView
        Get
            If Views.Count > 0 Then
                Return mViews(0)
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' Built on demand, so this is still Nothing when there is no current view or its type is
    ''' unmapped.
    ''' </summary>
    Public ReadOnly Property CurrentContentView() As ContentViewControl
        Get
            If mContentViewControl Is Nothing Then CreateContentViewControl()
            Return mContentViewControl
        End Get
    End Property
    Public ReadOnly Property ParentFolder() As ApplicationFolder
        Get
            Return mParentFolder
        End Get
    End Property

    ''' <summary>
    ''' True only when every bit of feature is set; for a combined value such as NewItem Or
    ''' MultipleViews, having one of the two flags is not enough.
    ''' </summary>
    Public Function Supports(ByVal feature As FolderFeatures) As Boolean
        Return (mSupportedFeatures And feature) = feature
    End Function
    Public ReadOnly Property LoadMode() As FolderLoadMode
        Get
            Return mLoadMode
        End Get
    End Property

    ''' <summary>
    ''' Default for folders without a creation dialog: it shows the resource message and reports
    ''' False.
    ''' </summary>
    Public Overridable Function AddNew() As Boolean
        System.Windows.Forms.MessageBox.Show(ControlApp.ControlApplication.AppResources.GetString("NotImplemented"))
        Return False
    End Function

    Public Overridable ReadOnly Property CanAdd() As Boolean
        Get
            ' Looks up the permission row named by this folder's full type name. Exactly one row
            ' is required, and its agregar column decides the result, with DBNull read as False.
            ' No logged user, no row or duplicate rows all give False.
            If ControlApp.ControlApplication.isUserLogged Then
                Dim mDT As DataSet = ControlApp.ControlApplication.UserLogged.Permisos
                Dim Rows() As System.Data.DataRow = mDT.Tables(Garnevik.PuntoVenta.Library.Common.Configuration.PermisosXUsuario.TableName).Select("assembly_name = '" & Me.GetType.FullName & "'")
                If Rows.Length = 1 Then
                    Dim FilaActual As DataRow = Rows(0)
                    Return CBool(Garnevik.PuntoVenta.Library.Common.Utilities.SqlValidators.doFalseIfDBNull(FilaActual("agregar")))
                End If
                mDT = Nothing
            End If
            Return False
        End Get
    End Property

    Public Overridable Sub Load()
        'Show current view
        If mContentViewControl Is Nothing Then
            CreateContentViewControl()
        End If
    End Sub
    ''' <summary>
    ''' Delegates to the current control's UpdateChanges, creating the control first if needed;
    ''' returns False when no control can be made.
    ''' </summary>
    Public Function UpdateData() As Boolean
        If Not CurrentContentView Is Nothing Then Return CurrentContentView.UpdateChanges()
        Return False
    End Function
    Public Overridable Sub Unload()
        If LoadMode = FolderLoadMode.Always Then
            'Keep it loaded
            Exit Sub
        Else
            If Not mContentViewControl Is Nothing Then
                ReleaseContentView()
            End If
        End If
    End Sub

    'Recorre las subcarpetas y regresa una instancia de la carpeta 
    Public Function Find(ByVal mLocalfolderName As String) As ApplicationFolder
        ' Depth-first search: this folder is checked first, case-insensitively by FolderName, then
        ' each child subtree in order. The first match wins, and Nothing means no folder matched.
        If String.Compare(FolderName, mLocalfolderName, True) = 0 Then
            Return Me
        End If
        'Search for childfolders
        Dim foundedFolder As ApplicationFolder = Nothing
        For Each fld As ApplicationFolder In Folders
            foundedFolder = fld.Find(mLocalfolderName)
            If Not foundedFolder Is Nothing Then Return foundedFolder
        Next
        Return Nothing
    End Function

    Public Sub SaveViewSettings(ByVal table As ConfigDataSet.FolderViewsDataTable)
        ' Rows are keyed by view name plus this folder's full type name. An existing row is
        ' updated field by field, and otherwise a new row is added. Only folders whose Views were
        ' loaded write rows; the walk then recurses into the child folders.
        If Not mViews Is Nothing Then
            Dim row As ConfigDataSet.FolderViewsRow = Nothing
            For Each oView As FolderView In mViews
                'Find the row
                row = CType(table.Rows.Find(New Object() {oView.ViewName, Me.GetType.FullName}), ConfigDataSet.FolderViewsRow)
                If row Is Nothing Then
                    'Create a new row and then add it to the table
                    row = table.AddFolderViewsRow(oView.ViewName, Me.GetType.FullName, Convert.ToInt32(oView.ContentViewType), Convert.ToInt32(oView.ReadingPaneLocation), oView.LayoutName)
                Else
                    row.BeginEdit()
                    row.ContentViewType = Convert.ToInt32(oView.ContentViewType)
                    row.LayoutName = oView.LayoutName
                    row.ParentFolder = Me.GetType.FullName
                    row.ReadingPaneLocation = Convert.ToInt32(oView.ReadingPaneLocation)
                    row.ViewName = oView.ViewName
                    row.EndEdit()
                End If
            Next
        End If
        'Save Child Folders
        If Not mFolders Is Nothing Then
            For Each fld As ApplicationFolder In mFolders
                fld.SaveViewSettings(table)
            Next
        End If
    End Sub

    'Navigation Panel
    Public Property NavigatorPanel() As UIPanelBase
        Get
            ' When no panel is set here, the nearest ancestor's panel is used; at the root the
            ' result is Nothing.
            If mNavigatorPanel Is Nothing Then
                If mParentFolder Is Nothing Then
                    Return Nothing
                Else
                    Return mParentFolder.NavigatorPanel
                End If
            Else
                Return mNavigatorPanel
            End If
        End Get
        Set(ByVal Value As UIPanelBase)
            mNavigatorPanel = Value
        End Set
    End Property

    'Preview
    Public Overridable ReadOnly Property PreviewControl() As PreviewControl
        Get
            ' Created once from GetPreviewControlType. A folder that supports ReadingPane but
            ' supplies no type throws instead of returning Nothing.
            If mPreviewControl Is Nothing Then
                Dim t As Type = GetPreviewControlType
                If Not t Is Nothing Then
                    mPreviewControl = CType(Activator.CreateInstance(t), PreviewControl)
                Else
                    If Me.Supports(FolderFeatures.ReadingPane) Then
                        Throw New NotImplementedException(Me.GetType.FullName & " must implement GetPreviewControlType method if ReadingPane is supported.")
                    End If
                End If
            End If
            Return mPreviewControl
        End Get
    End Property

    Public Overridable Sub ReleasePreviewControl()
        If Not mPreviewControl Is Nothing Then
            If mPreviewControl.Parent Is Nothing Then mPreviewControl.Dispose()
            mPreviewControl = Nothing
        End If
    End Sub
End Class
