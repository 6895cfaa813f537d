''' <summary>
''' The settings the application keeps between sessions (ControlApp.ConfigDataSet): the views of
''' each folder, the layout of each content view and the main form's window and layouts.
''' </summary>
Public Class ConfigDataSet
    Inherits DataSet

    ''' <summary>
    ''' The three tables are created once with the dataset. Being ReadOnly, the properties always
    ''' return the same instances that Tables holds.
    ''' </summary>
    Private ReadOnly mFolderViews As New FolderViewsDataTable
    Private ReadOnly mContentViewSettings As New ContentViewSettingsDataTable
    Private ReadOnly mApplicationSettings As New ApplicationSettingsDataTable

    ''' <summary>
    ''' The dataset name becomes the root element that WriteXml writes. ReadXml matches elements to
    ''' these table names, so renaming a table loses the saved data for it.
    ''' </summary>
    Public Sub New()
        MyBase.New("ConfigDataSet")
        ' The tables and their typed columns exist before ControlApp calls ReadXml, so loaded
        ' values take these column types instead of inferred ones.
        Tables.Add(mFolderViews)
        Tables.Add(mContentViewSettings)
        Tables.Add(mApplicationSettings)
    End Sub

    Public ReadOnly Property FolderViews() As FolderViewsDataTable
        Get
            Return mFolderViews
        End Get
    End Property

    Public ReadOnly Property ContentViewSettings() As ContentViewSettingsDataTable
        Get
            Return mContentViewSettings
        End Get
    End Property

    Public ReadOnly Property ApplicationSettings() As ApplicationSettingsDataTable
        Get
            Return mApplicationSettings
        End Get
    End Property

    ''' <summary>
    ''' One row per view of a folder, keyed by view name and the folder's full type name.
    ''' </summary>
    Public Class FolderViewsDataTable
        Inherits TypedTableBase(Of FolderViewsRow)

        ''' <summary>
        ''' Columns are added in the order that AddFolderViewsRow's ItemArray relies on. Reordering
        ''' them here shifts the values into the wrong columns.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            TableName = "FolderViews"
            Columns.Add("ViewName", GetType(String))
            Columns.Add("ParentFolder", GetType(String))
            Columns.Add("ContentViewType", GetType(Integer))
            Columns.Add("ReadingPaneLocation", GetType(Integer))
            Columns.Add("LayoutName", GetType(String))
            ' The key pairs ViewName with ParentFolder, so a view name may repeat only across
            ' folders. Adding a duplicate pair throws ConstraintException, and neither key column
            ' may be null.
            PrimaryKey = New DataColumn() {Columns("ViewName"), Columns("ParentFolder")}
        End Sub

        Public Function AddFolderViewsRow(ByVal ViewName As String, ByVal ParentFolder As String, ByVal ContentViewType As Integer, ByVal ReadingPaneLocation As Integer, ByVal LayoutName As String) As FolderViewsRow
            Dim row As FolderViewsRow = CType(NewRow(), FolderViewsRow)
            ' The values are assigned by position, following the column order set in the
            ' constructor.
            row.ItemArray = New Object() {ViewName, ParentFolder, ContentViewType, ReadingPaneLocation, LayoutName}
            Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' NewRow calls this, so every row the table creates is a FolderViewsRow. TypedTableBase
        ''' enumerates and casts rows to that type, which works only because of this override.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New FolderViewsRow(builder)
        End Function

        ''' <summary>
        ''' GetRowType reports the typed row class to the DataTable, matching NewRowFromBuilder.
        ''' </summary>
        Protected Overrides Function GetRowType() As Type
            Return GetType(FolderViewsRow)
        End Function
    End Class

    Public Class FolderViewsRow
        Inherits DataRow

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property ViewName() As String
            Get
                ' CStr throws on DBNull. The primary key keeps ViewName and ParentFolder non-null,
                ' but the integer columns have no default, so their getters throw on a row that
                ' lacks them.
                Return CStr(Me("ViewName"))
            End Get
            Set(ByVal value As String)
                Me("ViewName") = value
            End Set
        End Property

        Public Property ParentFolder() As String
            Get
                Return CStr(Me("ParentFolder"))
            End Get
            Set(ByVal value As String)
                Me("ParentFolder") = value
            End Set
        End Property

        Public Property ContentViewType() As Integer
            Get
                Return CInt(Me("ContentViewType"))
            End Get
            Set(ByVal value As Integer)
                Me("ContentViewType") = value
            End Set
        End Property

        Public Property ReadingPaneLocation() As Integer
            Get
                Return CInt(Me("ReadingPaneLocation"))
            End Get
            Set(ByVal value As Integer)
                Me("ReadingPaneLocation") = value
            End Set
        End Property

        Public Property LayoutName() As String
            Get
                ' Convert.ToString turns DBNull into an empty string, so a view with no layout
                ' reads as "" instead of throwing.
                Return Convert.ToString(Me("LayoutName"))
            End Get
            Set(ByVal value As String)
                Me("LayoutName") = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The saved layout (Base64) of each content view type.
    ''' </summary>
    Public Class ContentViewSettingsDataTable
        Inherits TypedTableBase(Of ContentViewSettingsRow)

        Public Sub New()
            MyBase.New()
            TableName = "ContentViewSettings"
            Columns.Add("ViewName", GetType(String))
            Columns.Add("Layout", GetType(String))
            ' ViewName alone is the key, which gives each content view one saved layout and lets
            ' FindByViewName use Rows.Find.
            PrimaryKey = New DataColumn() {Columns("ViewName")}
        End Sub

        Public Function FindByViewName(ByVal ViewName As String) As ContentViewSettingsRow
            ' Rows.Find returns Nothing when no row has that view name, and CType passes Nothing
            ' through, so callers must check the result.
            Return CType(Rows.Find(ViewName), ContentViewSettingsRow)
        End Function

        Public Function AddContentViewSettingsRow(ByVal ViewName As String, ByVal Layout As String) As ContentViewSettingsRow
            Dim row As ContentViewSettingsRow = CType(NewRow(), ContentViewSettingsRow)
            row.ItemArray = New Object() {ViewName, Layout}
            Rows.Add(row)
            Return row
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ContentViewSettingsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(ContentViewSettingsRow)
        End Function
    End Class

    Public Class ContentViewSettingsRow
        Inherits DataRow

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property Layout() As String
            Get
                ' CStr throws on DBNull, so IsLayoutNull should be checked before reading a row
                ' added with a null layout.
                Return CStr(Me("Layout"))
            End Get
            Set(ByVal value As String)
                Me("Layout") = value
            End Set
        End Property

        Public Function IsLayoutNull() As Boolean
            Return IsNull("Layout")
        End Function
    End Class

    ''' <summary>
    ''' One row: the main form's bounds and state, its panel and ribbon layouts (Base64) and the
    ''' folder shown last.
    ''' </summary>
    Public Class ApplicationSettingsDataTable
        Inherits TypedTableBase(Of ApplicationSettingsRow)

        Public Sub New()
            MyBase.New()
            TableName = "ApplicationSettings"
            ' NewRow copies these DefaultValues into each new row. For example, the first run with
            ' no saved file gets a Normal window at 0,0 sized 1064 by 800.
            Columns.Add("FormLeft", GetType(Integer)).DefaultValue = 0
            Columns.Add("FormTop", GetType(Integer)).DefaultValue = 0
            Columns.Add("FormWidth", GetType(Integer)).DefaultValue = 1064
            Columns.Add("FormHeight", GetType(Integer)).DefaultValue = 800
            Columns.Add("FormWindowState", GetType(Integer)).DefaultValue = CInt(System.Windows.Forms.FormWindowState.Normal)
            ' The two layouts and the folder name have no default and stay DBNull until set.
            Columns.Add("PanelLayout", GetType(String))
            Columns.Add("CommandsLayout", GetType(String))
            Columns.Add("CurrentFolderName", GetType(String))
        End Sub

        ''' <summary>
        ''' Rows(index) throws when the table is empty. ControlApp.AppSettings adds a row before
        ''' reading index 0.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As ApplicationSettingsRow
            Get
                Return CType(Rows(index), ApplicationSettingsRow)
            End Get
        End Property

        ''' <summary>
        ''' The row comes back detached, holding the column defaults. It is not part of the table
        ''' until AddApplicationSettingsRow adds it.
        ''' </summary>
        Public Function NewApplicationSettingsRow() As ApplicationSettingsRow
            Return CType(NewRow(), ApplicationSettingsRow)
        End Function

        Public Sub AddApplicationSettingsRow(ByVal row As ApplicationSettingsRow)
            Rows.Add(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ApplicationSettingsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(ApplicationSettingsRow)
        End Function
    End Class

    Public Class ApplicationSettingsRow
        Inherits DataRow

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property FormLeft() As Integer
            Get
                ' CInt throws on DBNull, but the form's bounds and state always have defaults in a
                ' row built by NewRow.
                Return CInt(Me("FormLeft"))
            End Get
            Set(ByVal value As Integer)
                Me("FormLeft") = value
            End Set
        End Property

        Public Property FormTop() As Integer
            Get
                Return CInt(Me("FormTop"))
            End Get
            Set(ByVal value As Integer)
                Me("FormTop") = value
            End Set
        End Property

        Public Property FormWidth() As Integer
            Get
                Return CInt(Me("FormWidth"))
            End Get
            Set(ByVal value As Integer)
                Me("FormWidth") = value
            End Set
        End Property

        Public Property FormHeight() As Integer
            Get
                Return CInt(Me("FormHeight"))
            End Get
            Set(ByVal value As Integer)
                Me("FormHeight") = value
            End Set
        End Property

        Public Property FormWindowState() As Integer
            Get
                Return CInt(Me("FormWindowState"))
            End Get
            Set(ByVal value As Integer)
                Me("FormWindowState") = value
            End Set
        End Property

        Public Property PanelLayout() As String
            Get
                ' CStr throws on DBNull, so IsPanelLayoutNull must be checked first on a fresh
                ' row.
                Return CStr(Me("PanelLayout"))
            End Get
            Set(ByVal value As String)
                Me("PanelLayout") = value
            End Set
        End Property

        Public Property CommandsLayout() As String
            Get
                ' CStr throws on DBNull here too, so IsCommandsLayoutNull must be checked first.
                Return CStr(Me("CommandsLayout"))
            End Get
            Set(ByVal value As String)
                Me("CommandsLayout") = value
            End Set
        End Property

        Public Property CurrentFolderName() As String
            Get
                ' Convert.ToString returns "" when no folder was saved, so the caller gets an
                ' empty name rather than an exception.
                Return Convert.ToString(Me("CurrentFolderName"))
            End Get
            Set(ByVal value As String)
                Me("CurrentFolderName") = value
            End Set
        End Property

        Public Function IsPanelLayoutNull() As Boolean
            Return IsNull("PanelLayout")
        End Function

        Public Function IsCommandsLayoutNull() As Boolean
            Return IsNull("CommandsLayout")
        End Function
    End Class

End Class
