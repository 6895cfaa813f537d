''' <summary>
''' Acts as the base for content panes in the Windows Forms app. Most capability flags and actions
''' are Overridable and default to off, empty or Nothing, so a derived view overrides only what it
''' supports; CanFilter and UpdateChanges default to True. Assigning a different FolderView is the
''' main trigger: it runs OnFolderViewChanged, which may restore a saved filter string for the
''' concrete type and then calls RefreshData and EnableCommands in that order. Derived views raise
''' CurrentItemChanged through OnCurrentItemChanged so listeners can read CurrentItem.
''' </summary>
Public Class ContentViewControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Both filter strings start as empty rather than Nothing, so readers can use them without a
    ''' null check.
    ''' </summary>
    Private mFilter As String = String.Empty
    Private mDefaultFilter As String = String.Empty
    Private mDataSet As DataSet
    ''' <summary>
    ''' This stays empty in the base class; derived views can set it alongside CurrentPrimaryKey.
    ''' </summary>
    Protected PrimaryKeyName As String = String.Empty

    Public Property FilterString() As String
        Get
            Return mFilter
        End Get
        Set(ByVal value As String)
            mFilter = value
        End Set
    End Property
    Public Property DefaultFilterString() As String
        Get
            Return mDefaultFilter
        End Get
        Set(ByVal value As String)
            mDefaultFilter = value
        End Set
    End Property
    ''' <summary>
    ''' Unlike the other capability flags, filtering is enabled by default.
    ''' </summary>
    Public Overridable ReadOnly Property CanFilter() As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overridable Sub SizeFilter()
    End Sub
    Public Overridable Sub CloseFilter()
    End Sub
    Public Overridable Property DataSource() As DataSet
        Get
            Return mDataSet
        End Get
        Set(ByVal value As DataSet)
            mDataSet = value
        End Set
    End Property

    ''' <summary>
    ''' A view with nothing to persist reports success.
    ''' </summary>
    Public Overridable Function UpdateChanges() As Boolean
        Return True
    End Function

    Public Overridable Sub RefreshData()
    End Sub

    Public Overridable ReadOnly Property CanAddNew() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overridable ReadOnly Property CanDelete() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overridable ReadOnly Property CanEdit() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overridable Sub Delete()
    End Sub
    Public Overridable Sub Edit()
    End Sub
    Public Overridable ReadOnly Property Printable() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overridable Sub PrintPreview(ByVal ownerForm As Form)
    End Sub
    Public Overridable Sub Print()
    End Sub

    Protected Overridable Sub LoadCombos()
    End Sub

    ''' <summary>
    ''' Zero means the base class has no current record key.
    ''' </summary>
    Public Overridable ReadOnly Property CurrentPrimaryKey() As Long
        Get
            Return 0
        End Get
    End Property

    Private mSelectedItem As String
    Public Overridable Property SelectedItem() As String
        Get
            Return mSelectedItem
        End Get
        Set(ByVal value As String)
            mSelectedItem = value
        End Set
    End Property

    Private mFolderView As FolderView
    Public Property FolderView() As FolderView
        Get
            Return mFolderView
        End Get
        Set(ByVal value As FolderView)
            ' Is compares references, so reassigning the same instance, or Nothing when it is
            ' already Nothing, returns early and skips the reload in OnFolderViewChanged.
            If mFolderView Is value Then
                Exit Property
            End If
            mFolderView = value
            OnFolderViewChanged()
        End Set
    End Property
    Protected Overridable Sub OnFolderViewChanged()
        ' A saved filter is restored only when the SerializeFilters setting is on and UserFilters
        ' has an entry keyed by this instance's runtime type full name, so each derived view class
        ' gets its own slot.
        If My.Settings.SerializeFilters Then
            If ControlApp.ControlApplication.UserFilters.Contains(Me.GetType.FullName) Then
                ' The stored value is converted with CStr and parsed as JSON into BaseFilters, and
                ' only its Filter member is applied.
                Dim filters As BaseFilters = Garnevik.PuntoVenta.Library.Common.Serialization.Newtonsoft.DeserializeJSON(Of BaseFilters)(CStr(ControlApp.ControlApplication.UserFilters(Me.GetType.FullName)))
                ' If deserialization yields Nothing, FilterString keeps its current value.
                If Not filters Is Nothing Then
                    FilterString = filters.Filter
                Else
                    filters = New BaseFilters()
                End If
            End If

        End If
        ' RefreshData runs after the filter is restored so the reload can use it, and
        ' EnableCommands comes last so command state follows the refreshed data; both run even
        ' when no filter was restored.
        RefreshData()
        EnableCommands()
    End Sub

    ''' <summary>
    ''' Nothing means the view defines no folder views of its own, so callers must handle that case.
    ''' </summary>
    Public Overridable Function GetDefinedViews() As FolderView()
        Return Nothing
    End Function
    Public Overridable Sub SaveSettings()
    End Sub
    Public Overridable Sub LoadSettings()
    End Sub

    Public Overridable ReadOnly Property StatusBarInfo() As String
        Get
            Return String.Empty
        End Get
    End Property

    Protected Overridable Sub EnableCommands()

    End Sub

    Public Event CurrentItemChanged As EventHandler

    ''' <summary>
    ''' Derived views call this when their current item changes, and it raises CurrentItemChanged
    ''' with this control as the sender.
    ''' </summary>
    Protected Overridable Sub OnCurrentItemChanged(ByVal e As EventArgs)
        RaiseEvent CurrentItemChanged(Me, e)
    End Sub

    Public Overridable ReadOnly Property CurrentItem() As Object
        Get
            Return Nothing
        End Get
    End Property

    Public Overridable ReadOnly Property ControlCommandManager() As Janus.Windows.UI.CommandBars.UICommandManager
        Get
            Return Nothing
        End Get
    End Property

    Public Overridable ReadOnly Property RibbonControl() As Janus.Windows.Ribbon.Ribbon
        Get
            Return Nothing
        End Get
    End Property

End Class
