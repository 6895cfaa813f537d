''' <summary>
''' Describes one selectable view of a folder: its name, content type, layout name, owning folder
''' and reading pane location. ApplicationFolder uses ContentViewType to pick the control class,
''' compares views by reference in CurrentView, and persists these fields in settings rows keyed by
''' view name and folder type. The reading pane starts Off because the constructor does not set it.
''' LoadFolderViews and LoadViewsFromControl assign it afterwards, but the subclass overrides leave
''' it Off.
''' </summary>
Public Class FolderView
    Private mViewName As String
    Private mContentViewType As ContentViewType
    Private mLayoutName As String
    Private mParentFolder As ApplicationFolder
    Private mReadingPaneLocation As ReadingPaneLocation = Garnevik.PuntoVenta.Win.ReadingPaneLocation.Off

    Public Sub New(ByVal _ViewName As String, ByVal _ContentViewType As ContentViewType, ByVal _layoutName As String, ByVal _ParentFolder As ApplicationFolder)
        MyBase.new()
        mViewName = _ViewName
        mContentViewType = _ContentViewType
        mLayoutName = _layoutName
        mParentFolder = _ParentFolder
    End Sub
    Public Property ViewName() As String
        Get
            Return mViewName
        End Get
        Set(ByVal Value As String)
            mViewName = Value
        End Set
    End Property
    Public Property ContentViewType() As ContentViewType
        Get
            Return mContentViewType
        End Get
        Set(ByVal Value As ContentViewType)
            mContentViewType = Value
        End Set
    End Property
    Public Property LayoutName() As String
        Get
            Return mLayoutName
        End Get
        Set(ByVal Value As String)
            mLayoutName = Value
        End Set
    End Property
    Public Property ParentFolder() As ApplicationFolder
        Get
            Return mParentFolder
        End Get
        Set(ByVal Value As ApplicationFolder)
            mParentFolder = Value
        End Set
    End Property
    Public Property ReadingPaneLocation() As ReadingPaneLocation
        Get
            Return mReadingPaneLocation
        End Get
        Set(ByVal Value As ReadingPaneLocation)
            mReadingPaneLocation = Value
        End Set
    End Property
End Class
