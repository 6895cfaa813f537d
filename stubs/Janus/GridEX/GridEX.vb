' Stand-in for the Janus WinForms control suite: Janus.Windows.GridEX.GridEX, built on the standard
' DataGridView. It shows the rows of what it is bound to (a DataSet with DataMember, a DataTable or
' DataView, or an array of objects shown as a self-referencing tree), builds its columns from the
' bound list when no layout gives them, and raises the grid events with the arguments the program
' reads. Styling properties are kept and change nothing.
Namespace Janus.Windows.GridEX

    Public Class GridEX
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly mView As New GridView()
        Private ReadOnly mFooter As New DataGridView()
        Private mTable As GridEXTable
        Private mTableSet As Boolean
        Private mDataSource As Object
        Private mDataMember As String = ""
        Private mManager As CurrencyManager
        Private mProps As PropertyDescriptorCollection
        Private ReadOnly mDepth As New Dictionary(Of Object, Integer)
        Private ReadOnly mUnbound As New Dictionary(Of Object, Dictionary(Of String, Object))
        Private ReadOnly mPainted As New Dictionary(Of Integer, GridEXRow)
        Private mTotalRow As GridEXRow
        Private mInit, mQuiet, mLoading, mPainting, mUpdated, mRaising As Boolean
        Private mLastRow As Integer = -1
        Private mAllowEdit, mAllowAddNew, mAllowDelete, mColumnHeaders, mRowHeaders, mTotalRowOn As InheritableBoolean
        Private mTotalRowPosition As TotalRowPosition
        Private mBorderStyle As BorderStyle
        Private mGridLines As GridLines
        Private mSelectionMode As SelectionMode
        Private mColumnAutoResize As Boolean
        Private mTabKeyBehavior As TabKeyBehavior

        Public Event FormattingRow(ByVal sender As Object, ByVal e As RowLoadEventArgs)
        Public Event LoadingRow(ByVal sender As Object, ByVal e As RowLoadEventArgs)
        Public Event CellUpdated(ByVal sender As Object, ByVal e As ColumnActionEventArgs)
        Public Event CellEdited(ByVal sender As Object, ByVal e As ColumnActionEventArgs)
        Public Event LinkClicked(ByVal sender As Object, ByVal e As ColumnActionEventArgs)
        Public Event CurrentCellChanging(ByVal sender As Object, ByVal e As CurrentCellChangingEventArgs)
        Public Event CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs)
        Public Event SelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
        Public Event AddingRecord(ByVal sender As Object, ByVal e As CancelEventArgs)
        Public Event DeletingRecords(ByVal sender As Object, ByVal e As CancelEventArgs)
        Public Event RecordsDeleted(ByVal sender As Object, ByVal e As EventArgs)

        Public Sub New()
            With mView
                .Dock = DockStyle.Fill
                .AutoGenerateColumns = False
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToResizeRows = False
                .RowHeadersVisible = False
                .MultiSelect = False
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .BackgroundColor = SystemColors.Window
            End With
            With mFooter
                .Dock = DockStyle.Bottom
                .Visible = False
                .ReadOnly = True
                .TabStop = False
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToResizeRows = False
                .ColumnHeadersVisible = False
                .RowHeadersVisible = False
                .ScrollBars = ScrollBars.None
                .Height = .RowTemplate.Height + 3
                .DefaultCellStyle.Font = New Font(Control.DefaultFont, FontStyle.Bold)
                .DefaultCellStyle.SelectionBackColor = SystemColors.Control
                .DefaultCellStyle.SelectionForeColor = SystemColors.ControlText
                .DefaultCellStyle.BackColor = SystemColors.Control
                .BackgroundColor = SystemColors.Control
            End With
            ' The grid is added first so that it fills what the docked total row leaves.
            Controls.Add(mView)
            Controls.Add(mFooter)
            mTable = New GridEXTable() With {.Grid = Me}

            AddHandler mView.CellFormatting, AddressOf View_CellFormatting
            AddHandler mView.CellPainting, AddressOf View_CellPainting
            AddHandler mView.RowPrePaint, AddressOf View_RowPrePaint
            AddHandler mView.CellValueChanged, AddressOf View_CellValueChanged
            AddHandler mView.CellEndEdit, AddressOf View_CellEndEdit
            AddHandler mView.CellContentClick, AddressOf View_CellContentClick
            AddHandler mView.CurrentCellDirtyStateChanged, AddressOf View_CurrentCellDirtyStateChanged
            AddHandler mView.RowLeave, AddressOf View_RowLeave
            AddHandler mView.SelectionChanged, Sub(s, e) RaiseEvent SelectionChanged(Me, e)
            AddHandler mView.DataError, Sub(s, e) e.ThrowException = False
            AddHandler mView.KeyDown, AddressOf View_KeyDown
            AddHandler mView.MouseDown, Sub(s, e) OnMouseDown(ToOwner(e))
            AddHandler mView.MouseUp, Sub(s, e) OnMouseUp(ToOwner(e))
            AddHandler mView.Click, Sub(s, e) OnClick(e)
            AddHandler mView.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler mView.MouseDoubleClick, AddressOf View_MouseDoubleClick
            AddHandler mView.ColumnWidthChanged, Sub(s, e) SyncFooterColumns()
            AddHandler mView.Scroll, Sub(s, e) If mFooter.Visible Then mFooter.HorizontalScrollingOffset = mView.HorizontalScrollingOffset
        End Sub

#Region "Binding"

        ''' <summary>What the grid shows: a DataSet (with DataMember), a DataTable, a DataView or a list of objects.</summary>
        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(ByVal value As Object)
                mDataSource = value
                Bind()
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return mDataMember
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then value = ""
                If value = mDataMember Then Return
                mDataMember = value
                Bind()
            End Set
        End Property

        Public Sub SetDataBinding(ByVal dataSource As Object, ByVal dataMember As String)
            mDataSource = dataSource
            mDataMember = If(dataMember, "")
            Bind()
        End Sub

        ''' <summary>The table whose columns the grid shows. A table set here keeps its own columns.</summary>
        Public Property RootTable As GridEXTable
            Get
                Return mTable
            End Get
            Set(ByVal value As GridEXTable)
                If mTable IsNot Nothing Then mTable.Grid = Nothing
                mTable = If(value, New GridEXTable())
                mTable.Grid = Me
                mTableSet = value IsNot Nothing
                Bind()
            End Set
        End Property

        ''' <summary>Builds the columns again from the fields of the bound list.</summary>
        Public Sub RetrieveStructure()
            For Each c As GridEXColumn In mTable.Columns
                mTable.Columns.Remove(c)
            Next
            mTableSet = False
            Bind()
        End Sub

        ''' <summary>The rows of a tree are always shown with their children, so there is nothing to expand.</summary>
        Public Sub ExpandRecords()
        End Sub

        Private Sub Bind()
            If mInit Then Return
            mQuiet = True
            Try
                If mManager IsNot Nothing Then
                    RemoveHandler mManager.PositionChanged, AddressOf Manager_PositionChanged
                    RemoveHandler mManager.ListChanged, AddressOf Manager_ListChanged
                End If
                mManager = Nothing
                mProps = Nothing
                mDepth.Clear()
                mUnbound.Clear()
                mPainted.Clear()
                mTotalRow = Nothing
                mView.DataSource = Nothing
                mView.DataMember = ""
                Dim source As Object = Nothing, member As String = ""
                Resolve(source, member)
                If source IsNot Nothing Then
                    ' A grid that is on no form (one made only to export) gets its own context.
                    If BindingContext Is Nothing Then BindingContext = New BindingContext()
                    mManager = CType(BindingContext(source, member), CurrencyManager)
                    mProps = mManager.GetItemProperties()
                End If
                BuildColumns()
                If mManager IsNot Nothing Then
                    ApplyFilter()
                    mView.DataSource = source
                    mView.DataMember = member
                    AddHandler mManager.PositionChanged, AddressOf Manager_PositionChanged
                    AddHandler mManager.ListChanged, AddressOf Manager_ListChanged
                End If
            Finally
                mQuiet = False
            End Try
            LoadRows()
            mLastRow = Row
            If mLastRow >= 0 Then RaiseEvent CurrentCellChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>The list the grid binds to: a table's name given as DataMember of that table means the table itself.</summary>
        Private Sub Resolve(ByRef source As Object, ByRef member As String)
            If mDataSource Is Nothing Then Return
            Dim self As SelfReferencingSettings = mTable.SelfReferencingSettings
            If mTable.HierarchicalMode = HierarchicalMode.SelfReferencing AndAlso self.ChildListMember <> "" _
                AndAlso TypeOf mDataSource Is IEnumerable AndAlso Not TypeOf mDataSource Is IListSource Then
                source = Flatten(CType(mDataSource, IEnumerable))
                Return
            End If
            source = mDataSource
            member = mDataMember
            If TypeOf source Is DataSet Then
                If member = "" OrElse Not (member.Contains(".") OrElse CType(source, DataSet).Tables.Contains(member)) Then source = Nothing
            ElseIf TypeOf source Is DataTable Then
                If String.Equals(member, CType(source, DataTable).TableName, StringComparison.OrdinalIgnoreCase) Then member = ""
            ElseIf TypeOf source Is DataView Then
                If String.Equals(member, CType(source, DataView).Table.TableName, StringComparison.OrdinalIgnoreCase) Then member = ""
            End If
        End Sub

        ''' <summary>Lists the items of a self-referencing tree in order, each followed by its children.</summary>
        Private Function Flatten(ByVal roots As IEnumerable) As Array
            Dim items As New ArrayList()
            AddTreeItems(roots, 0, items)
            Dim element As Type = If(TypeOf roots Is Array, roots.GetType().GetElementType(), GetType(Object))
            Dim result As Array = Array.CreateInstance(element, items.Count)
            items.CopyTo(result)
            Return result
        End Function

        Private Sub AddTreeItems(ByVal list As IEnumerable, ByVal depth As Integer, ByVal items As ArrayList)
            For Each item As Object In list
                If item Is Nothing OrElse mDepth.ContainsKey(item) Then Continue For
                items.Add(item)
                mDepth(item) = depth
                Dim p As PropertyDescriptor = TypeDescriptor.GetProperties(item).Find(mTable.SelfReferencingSettings.ChildListMember, True)
                Dim children As IEnumerable = If(p Is Nothing, Nothing, TryCast(p.GetValue(item), IEnumerable))
                If children IsNot Nothing Then AddTreeItems(children, depth + 1, items)
            Next
        End Sub

        ''' <summary>Adds a column for each field of the bound list; columns already there keep their settings.</summary>
        Private Sub BuildColumns()
            If Not mTableSet AndAlso mProps IsNot Nothing Then
                For Each c As GridEXColumn In mTable.Columns
                    If c.IsAuto AndAlso mProps.Find(c.DataMember, True) Is Nothing Then mTable.Columns.Remove(c)
                Next
                For Each p As PropertyDescriptor In mProps
                    If p.PropertyType IsNot GetType(String) AndAlso Not p.PropertyType.IsArray AndAlso GetType(IEnumerable).IsAssignableFrom(p.PropertyType) Then Continue For
                    If mTable.Columns.Find(p.Name) IsNot Nothing Then Continue For
                    ' Without a layout, a field named Link... is shown as a link.
                    Dim c As New GridEXColumn(p.Name, If(p.Name.StartsWith("Link", StringComparison.OrdinalIgnoreCase), ColumnType.Link, ColumnType.Text))
                    c.Caption = p.DisplayName
                    c.IsAuto = True
                    If p.PropertyType.IsArray Then c.Visible = False
                    mTable.Columns.Insert(c, False)
                Next
            End If
            SyncColumns()
        End Sub

        ''' <summary>Makes the DataGridView's columns match the table's columns, bound fields first in the list's order.</summary>
        Friend Sub SyncColumns()
            If mPainting Then
                If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf SyncColumns))
                Return
            End If
            Dim cols As List(Of GridEXColumn) = mTable.Columns.ToList()
            Dim order As Func(Of GridEXColumn, Integer) = Function(c)
                                                              Dim p As PropertyDescriptor = FindProperty(c)
                                                              Return If(p Is Nothing, Integer.MaxValue, mProps.IndexOf(p))
                                                          End Function
            cols = cols.OrderBy(order).ToList()
            mView.Columns.Clear()
            For Each c As GridEXColumn In cols
                Dim p As PropertyDescriptor = FindProperty(c)
                Dim dc As DataGridViewColumn
                If c.ColumnType = ColumnType.Link Then
                    ' Mono's column setter walks the grid's rows, so the cell template takes the setting.
                    dc = New DataGridViewLinkColumn()
                    DirectCast(dc.CellTemplate, DataGridViewLinkCell).TrackVisitedState = False
                ElseIf p IsNot Nothing AndAlso (p.PropertyType Is GetType(Boolean) OrElse p.PropertyType Is GetType(Boolean?)) Then
                    dc = New DataGridViewCheckBoxColumn()
                Else
                    dc = New DataGridViewTextBoxColumn()
                End If
                dc.Name = c.Key
                dc.HeaderText = c.Caption
                dc.DataPropertyName = If(p Is Nothing, "", p.Name)
                dc.Visible = c.Visible
                dc.Tag = c
                If mColumnAutoResize Then dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                c.View = dc
                mView.Columns.Add(dc)
            Next
            UpdateReadOnly()
            SyncFooterColumns()
        End Sub

        ''' <summary>A column can be edited when the grid allows editing, its EditType is not NoEdit and its field can be written.</summary>
        Friend Sub UpdateReadOnly()
            For Each dc As DataGridViewColumn In mView.Columns
                Dim c As GridEXColumn = CType(dc.Tag, GridEXColumn)
                Dim p As PropertyDescriptor = FindProperty(c)
                Try
                    dc.ReadOnly = Not (mAllowEdit <> InheritableBoolean.False AndAlso c.EditType <> EditType.NoEdit AndAlso p IsNot Nothing AndAlso Not p.IsReadOnly)
                Catch ex As InvalidOperationException
                End Try
            Next
        End Sub

        ''' <summary>Shows only the rows that meet the root table's filter condition.</summary>
        Friend Sub ApplyFilter()
            Dim view As DataView = If(mManager Is Nothing, Nothing, TryCast(mManager.List, DataView))
            If view Is Nothing Then Return
            Dim expression As String = If(mTable.FilterCondition Is Nothing, "", mTable.FilterCondition.ToExpression())
            If view.RowFilter <> expression Then view.RowFilter = expression
        End Sub

        Public Sub RemoveFilters()
            mTable.FilterCondition = Nothing
        End Sub

        Private Sub LoadRows()
            If mManager IsNot Nothing Then
                mLoading = True
                Try
                    For i As Integer = 0 To mManager.Count - 1
                        Dim r As GridEXRow = GetRow(i)
                        If r IsNot Nothing AndAlso r.RowType = RowType.Record Then RaiseEvent LoadingRow(Me, New RowLoadEventArgs(r))
                    Next
                Finally
                    mLoading = False
                End Try
            End If
            RefreshTotals()
        End Sub

        Private Sub Manager_ListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs)
            If mQuiet OrElse mLoading Then Return
            Select Case e.ListChangedType
                Case ListChangedType.Reset
                    LoadRows()
                    Return
                Case ListChangedType.ItemAdded
                    Dim r As GridEXRow = GetRow(e.NewIndex)
                    If r IsNot Nothing AndAlso r.RowType = RowType.Record Then RaiseEvent LoadingRow(Me, New RowLoadEventArgs(r))
            End Select
            RefreshTotals()
        End Sub

        ''' <summary>Raises CurrentCellChanging and CurrentCellChanged when the current row moves; a cancelled change moves it back.</summary>
        Private Sub Manager_PositionChanged(ByVal sender As Object, ByVal e As EventArgs)
            If mQuiet Then Return
            Dim position As Integer = Row
            If position = mLastRow Then Return
            Dim args As New CurrentCellChangingEventArgs()
            RaiseEvent CurrentCellChanging(Me, args)
            If args.Cancel AndAlso mLastRow >= 0 AndAlso mLastRow < RowCount Then
                Dim back As Integer = mLastRow
                ' Moved back once the grid has finished its own move.
                If IsHandleCreated Then
                    BeginInvoke(New MethodInvoker(Sub() mManager.Position = back))
                Else
                    mManager.Position = back
                End If
                Return
            End If
            mLastRow = position
            RaiseEvent CurrentCellChanged(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInit = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInit = False
            If mDataSource IsNot Nothing Then Bind()
        End Sub

#End Region

#Region "Rows and cells"

        Private Function FindProperty(ByVal column As GridEXColumn) As PropertyDescriptor
            If mProps Is Nothing OrElse column Is Nothing Then Return Nothing
            Return mProps.Find(column.DataMember, True)
        End Function

        Private Shared Function RowKey(ByVal item As Object) As Object
            If TypeOf item Is DataRowView Then Return CType(item, DataRowView).Row
            Return item
        End Function

        Private Shared Function IsNewItem(ByVal item As Object) As Boolean
            Return TypeOf item Is DataRowView AndAlso CType(item, DataRowView).IsNew
        End Function

        ''' <summary>A bound cell reads its field; a column with no field reads what was written to it.</summary>
        Friend Function GetCellValue(ByVal item As Object, ByVal column As GridEXColumn) As Object
            If item Is Nothing Then Return Nothing
            Dim p As PropertyDescriptor = FindProperty(column)
            If p IsNot Nothing Then Return p.GetValue(item)
            Dim values As Dictionary(Of String, Object) = Nothing
            Dim v As Object = Nothing
            If mUnbound.TryGetValue(RowKey(item), values) AndAlso values.TryGetValue(column.Key, v) Then Return v
            Return Nothing
        End Function

        Friend Sub SetCellValue(ByVal item As Object, ByVal column As GridEXColumn, ByVal value As Object)
            If item Is Nothing Then Return
            Dim p As PropertyDescriptor = FindProperty(column)
            If p IsNot Nothing Then
                If value Is Nothing AndAlso TypeOf item Is DataRowView Then value = DBNull.Value
                p.SetValue(item, value)
            Else
                Dim values As Dictionary(Of String, Object) = Nothing
                If Not mUnbound.TryGetValue(RowKey(item), values) Then
                    values = New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                    mUnbound(RowKey(item)) = values
                End If
                values(column.Key) = value
                mView.Invalidate()
            End If
        End Sub

        ''' <summary>The position of the current row, or -1 when there is none.</summary>
        Public Property Row As Integer
            Get
                If mManager Is Nothing OrElse mManager.Count = 0 Then Return -1
                Return mManager.Position
            End Get
            Set(ByVal value As Integer)
                If mManager Is Nothing OrElse value < 0 OrElse value >= mManager.Count Then Return
                mManager.Position = value
                If mManager.Position = value AndAlso value < mView.Rows.Count Then
                    mView.ClearSelection()
                    mView.Rows(value).Selected = True
                End If
            End Set
        End Property

        Public ReadOnly Property RowCount As Integer
            Get
                Return If(mManager Is Nothing, 0, mManager.Count)
            End Get
        End Property

        Public ReadOnly Property CurrentRow As GridEXRow
            Get
                Return GetRow()
            End Get
        End Property

        Public Function GetRow() As GridEXRow
            Return GetRow(Row)
        End Function

        Public Function GetRow(ByVal position As Integer) As GridEXRow
            If mManager Is Nothing OrElse position < 0 OrElse position >= mManager.Count Then Return Nothing
            Dim item As Object = mManager.List(position)
            Return New GridEXRow(Me, position, item, If(IsNewItem(item), RowType.NewRecord, RowType.Record))
        End Function

        ''' <summary>The row that shows this item (a DataRowView, its DataRow, or a bound object); Nothing if no row does.</summary>
        Public Function GetRow(ByVal dataItem As Object) As GridEXRow
            If mManager Is Nothing Then Return Nothing
            For i As Integer = 0 To mManager.Count - 1
                Dim item As Object = mManager.List(i)
                If item Is dataItem OrElse RowKey(item) Is dataItem Then Return GetRow(i)
            Next
            Return Nothing
        End Function

        Public Sub MoveFirst()
            Row = 0
        End Sub

        Public Sub MoveLast()
            Row = RowCount - 1
        End Sub

        Public Sub MoveTo(ByVal row As GridEXRow)
            If row IsNot Nothing Then Me.Row = row.Position
        End Sub

        Public Sub EnsureVisible()
            Dim r As Integer = Row
            If r < 0 OrElse r >= mView.Rows.Count OrElse mView.Rows(r).Displayed Then Return
            Try
                mView.FirstDisplayedScrollingRowIndex = r
            Catch ex As InvalidOperationException
            End Try
        End Sub

        ''' <summary>The selected rows in order; the current row when none is selected.</summary>
        Public ReadOnly Property SelectedItems As GridEXSelectedItemCollection
            Get
                Dim positions As New SortedSet(Of Integer)
                For Each r As DataGridViewRow In mView.SelectedRows
                    If Not r.IsNewRow AndAlso r.Index < RowCount Then positions.Add(r.Index)
                Next
                If positions.Count = 0 AndAlso Row >= 0 Then positions.Add(Row)
                Dim items As New List(Of GridEXSelectedItem)
                For Each p As Integer In positions
                    items.Add(New GridEXSelectedItem(Me, p, GetRow(p).RowType))
                Next
                Return New GridEXSelectedItemCollection(items)
            End Get
        End Property

        ''' <summary>Commits the cell being edited (unless a CellUpdated handler asks while it is being committed) and the
        ''' current row to the bound list.</summary>
        Public Sub UpdateData()
            If mManager Is Nothing Then Return
            If Not mRaising Then mView.EndEdit()
            If mManager.Count > 0 AndAlso IsNewItem(mManager.Current) Then
                Dim e As New CancelEventArgs()
                RaiseEvent AddingRecord(Me, e)
                If e.Cancel Then Return
            End If
            mManager.EndCurrentEdit()
        End Sub

        ''' <summary>Deletes the selected records unless a DeletingRecords handler cancels.</summary>
        Public Sub Delete()
            If mManager Is Nothing Then Return
            Dim items As New List(Of Object)
            For Each s As GridEXSelectedItem In SelectedItems
                If s.RowType = RowType.Record Then items.Add(mManager.List(s.Position))
            Next
            If items.Count = 0 Then Return
            Dim e As New CancelEventArgs()
            RaiseEvent DeletingRecords(Me, e)
            If e.Cancel Then Return
            For Each item As Object In items
                If TypeOf item Is DataRowView Then
                    CType(item, DataRowView).Delete()
                ElseIf Not mManager.List.IsFixedSize Then
                    mManager.List.Remove(item)
                End If
            Next
            RaiseEvent RecordsDeleted(Me, EventArgs.Empty)
        End Sub

        ''' <summary>The sum of a column over the records; DBNull when no record has a value.</summary>
        Public Function GetTotal(ByVal column As GridEXColumn, ByVal aggregateFunction As AggregateFunction) As Object
            ' The aggregateFunction argument is never read, so the result is always a sum. Janus
            ' instead computes the aggregate it is given.
            Dim sum As Decimal = 0
            Dim found As Boolean = False
            If mManager IsNot Nothing Then
                For Each item As Object In mManager.List
                    If IsNewItem(item) Then Continue For
                    Dim v As Object = GetCellValue(item, column)
                    If v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso IsNumeric(v) Then
                        sum += Convert.ToDecimal(v)
                        found = True
                    End If
                Next
            End If
            Return If(found, CObj(sum), DBNull.Value)
        End Function

        ''' <summary>The total row: the sum of each numeric field that is not part of the key.</summary>
        Public Function GetTotalRow() As GridEXRow
            If mTotalRow Is Nothing Then
                Dim totals As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                Dim view As DataView = If(mManager Is Nothing, Nothing, TryCast(mManager.List, DataView))
                For Each c As GridEXColumn In mTable.Columns
                    Dim p As PropertyDescriptor = FindProperty(c)
                    ' Every numeric bound column outside the primary key gets a sum here, whatever
                    ' its own settings. In Janus, only columns given an aggregate function show a
                    ' total.
                    If p Is Nothing OrElse Not IsNumericType(p.PropertyType) Then Continue For
                    If view IsNot Nothing AndAlso view.Table.PrimaryKey.Any(Function(k) k.ColumnName = p.Name) Then Continue For
                    Dim total As Object = GetTotal(c, AggregateFunction.Sum)
                    totals(c.Key) = If(IsDBNull(total), 0D, total)
                Next
                mTotalRow = New GridEXRow(Me, -1, Nothing, RowType.TotalRow, totals)
                RaiseEvent FormattingRow(Me, New RowLoadEventArgs(mTotalRow))
            End If
            Return mTotalRow
        End Function

        Private Shared Function IsNumericType(ByVal type As Type) As Boolean
            type = If(Nullable.GetUnderlyingType(type), type)
            Select Case Type.GetTypeCode(type)
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return True
            End Select
            Return False
        End Function

        Private Sub RefreshTotals()
            mTotalRow = Nothing
            ShowTotals()
        End Sub

        ''' <summary>Shows the total row under (or above) the grid when TotalRow is on.</summary>
        Friend Sub ShowTotals()
            If mTotalRowOn <> InheritableBoolean.True OrElse mManager Is Nothing Then
                mFooter.Visible = False
                Return
            End If
            Dim totals As GridEXRow = GetTotalRow()
            If mFooter.Rows.Count = 0 AndAlso mFooter.Columns.Count > 0 Then mFooter.Rows.Add()
            For Each dc As DataGridViewColumn In mFooter.Columns
                Dim cell As GridEXCell = totals.Cells.Peek(dc.Name)
                Dim v As Object = Nothing
                If cell IsNot Nothing AndAlso cell.TextSet Then
                    v = cell.Text
                ElseIf totals.Totals.TryGetValue(dc.Name, v) AndAlso TypeOf v Is IFormattable Then
                    v = CType(v, IFormattable).ToString("#,##0.##", Nothing)
                End If
                If mFooter.Rows.Count > 0 Then mFooter.Rows(0).Cells(dc.Index).Value = v
            Next
            mFooter.Dock = If(mTotalRowPosition = TotalRowPosition.TopFixed, DockStyle.Top, DockStyle.Bottom)
            mFooter.Visible = True
        End Sub

        Private Sub SyncFooterColumns()
            If mFooter.Columns.Count <> mView.Columns.Count Then
                mFooter.Rows.Clear()
                mFooter.Columns.Clear()
                For Each dc As DataGridViewColumn In mView.Columns
                    mFooter.Columns.Add(New DataGridViewTextBoxColumn() With {.Name = dc.Name})
                Next
            End If
            mFooter.RowHeadersVisible = mView.RowHeadersVisible
            mFooter.RowHeadersWidth = mView.RowHeadersWidth
            For i As Integer = 0 To mView.Columns.Count - 1
                mFooter.Columns(i).Width = mView.Columns(i).Width
                mFooter.Columns(i).Visible = mView.Columns(i).Visible
            Next
            If mFooter.Visible Then ShowTotals()
        End Sub

        ''' <summary>The columns shown, in the order they are shown.</summary>
        Friend Function VisibleColumns() As List(Of GridEXColumn)
            Return mView.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).Select(Function(c) CType(c.Tag, GridEXColumn)).ToList()
        End Function

        Friend Function ColumnWidth(ByVal column As GridEXColumn) As Integer
            Return If(column.View Is Nothing, 100, column.View.Width)
        End Function

        ''' <summary>Where a point (in this control's coordinates) falls; with no point, where the mouse is.</summary>
        Public Function HitTest() As GridArea
            Dim p As Point = PointToClient(MousePosition)
            Return HitTest(p.X, p.Y)
        End Function

        Public Function HitTest(ByVal x As Integer, ByVal y As Integer) As GridArea
            Dim p As Point = mView.PointToClient(PointToScreen(New Point(x, y)))
            Select Case mView.HitTest(p.X, p.Y).Type
                Case DataGridViewHitTestType.Cell : Return GridArea.Cell
                Case DataGridViewHitTestType.ColumnHeader : Return GridArea.ColumnHeader
            End Select
            ' Any other spot, row headers included, counts as Background. This stub never returns
            ' FilterRow, which Janus gives for a point on its filter row.
            Return GridArea.Background
        End Function

#End Region

#Region "DataGridView events"

        Private Function ItemAt(ByVal rowIndex As Integer) As Object
            If mManager Is Nothing OrElse rowIndex < 0 OrElse rowIndex >= mManager.Count Then Return Nothing
            Return mManager.List(rowIndex)
        End Function

        Private Function ColumnAt(ByVal columnIndex As Integer) As GridEXColumn
            If columnIndex < 0 OrElse columnIndex >= mView.Columns.Count Then Return Nothing
            Return CType(mView.Columns(columnIndex).Tag, GridEXColumn)
        End Function

        Private Function CellImage(ByVal rowIndex As Integer, ByVal column As GridEXColumn) As Image
            Dim r As GridEXRow = Nothing
            If ImageList Is Nothing OrElse column Is Nothing OrElse Not mPainted.TryGetValue(rowIndex, r) Then Return Nothing
            Dim cell As GridEXCell = r.Cells.Peek(column.Key)
            If cell Is Nothing Then Return Nothing
            If Not String.IsNullOrEmpty(cell.ImageKey) AndAlso ImageList.Images.ContainsKey(cell.ImageKey) Then Return ImageList.Images(cell.ImageKey)
            If cell.ImageIndex >= 0 AndAlso cell.ImageIndex < ImageList.Images.Count Then Return ImageList.Images(cell.ImageIndex)
            Return Nothing
        End Function

        ''' <summary>The indentation of a tree row in the column that shows the tree.</summary>
        Private Function Indent(ByVal rowIndex As Integer, ByVal column As GridEXColumn) As Integer
            Dim item As Object = ItemAt(rowIndex)
            Dim depth As Integer
            If item Is Nothing OrElse Not mDepth.TryGetValue(item, depth) Then Return 0
            Dim expand As GridEXColumn = mTable.SelfReferencingSettings.ExpandColumn
            If expand Is Nothing AndAlso mView.Columns.Count > 0 Then expand = ColumnAt(0)
            Return If(column Is expand, depth * 16, 0)
        End Function

        Private Sub View_RowPrePaint(ByVal sender As Object, ByVal e As DataGridViewRowPrePaintEventArgs)
            Dim r As GridEXRow = GetRow(e.RowIndex)
            If r Is Nothing Then Return
            mPainting = True
            Try
                RaiseEvent FormattingRow(Me, New RowLoadEventArgs(r))
            Finally
                mPainting = False
            End Try
            mPainted(e.RowIndex) = r
        End Sub

        Private Sub View_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs)
            Dim column As GridEXColumn = ColumnAt(e.ColumnIndex)
            Dim item As Object = ItemAt(e.RowIndex)
            If column Is Nothing OrElse item Is Nothing Then Return
            If mView.Columns(e.ColumnIndex).DataPropertyName = "" Then e.Value = GetCellValue(item, column)
            Dim r As GridEXRow = Nothing
            If mPainted.TryGetValue(e.RowIndex, r) Then
                Dim cell As GridEXCell = r.Cells.Peek(column.Key)
                If cell IsNot Nothing AndAlso cell.TextSet Then
                    e.Value = cell.Text
                    e.FormattingApplied = True
                End If
            End If
            Dim pad As Integer = Indent(e.RowIndex, column)
            If CellImage(e.RowIndex, column) IsNot Nothing Then pad += ImageList.ImageSize.Width + 4
            If pad > 0 Then e.CellStyle.Padding = New Padding(pad, 0, 0, 0)
        End Sub

        Private Sub View_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim column As GridEXColumn = ColumnAt(e.ColumnIndex)
            Dim img As Image = CellImage(e.RowIndex, column)
            If img Is Nothing Then Return
            e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
            Dim size As Size = ImageList.ImageSize
            e.Graphics.DrawImage(img, e.CellBounds.X + Indent(e.RowIndex, column) + 2, e.CellBounds.Y + (e.CellBounds.Height - size.Height) \ 2, size.Width, size.Height)
            e.Handled = True
        End Sub

        Private Sub View_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
            Dim column As GridEXColumn = ColumnAt(e.ColumnIndex)
            If mQuiet OrElse mRaising OrElse e.RowIndex < 0 OrElse column Is Nothing Then Return
            mUpdated = True
            ' A handler that commits the grid again (UpdateData) commits no cell a second time.
            mRaising = True
            Try
                RaiseEvent CellUpdated(Me, New ColumnActionEventArgs(column))
            Finally
                mRaising = False
            End Try
        End Sub

        Private Sub View_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
            Dim column As GridEXColumn = ColumnAt(e.ColumnIndex)
            If e.RowIndex >= 0 AndAlso column IsNot Nothing Then RaiseEvent CellEdited(Me, New ColumnActionEventArgs(column))
        End Sub

        Private Sub View_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
            Dim column As GridEXColumn = ColumnAt(e.ColumnIndex)
            If e.RowIndex >= 0 AndAlso column IsNot Nothing AndAlso column.ColumnType = ColumnType.Link Then RaiseEvent LinkClicked(Me, New ColumnActionEventArgs(column))
        End Sub

        ''' <summary>A check box takes effect at once, not only when the cell is left.</summary>
        Private Sub View_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs)
            If Not mView.IsCurrentCellDirty OrElse Not TypeOf mView.CurrentCell Is DataGridViewCheckBoxCell Then Return
            mUpdated = False
            mView.CommitEdit(DataGridViewDataErrorContexts.Commit)
            ' Not every DataGridView raises CellValueChanged for a commit made here.
            If Not mUpdated Then View_CellValueChanged(mView, New DataGridViewCellEventArgs(mView.CurrentCell.ColumnIndex, mView.CurrentCell.RowIndex))
        End Sub

        ''' <summary>A new record is added to the list when its row is left; a cancelled AddingRecord drops it.</summary>
        Private Sub View_RowLeave(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
            If mQuiet OrElse Not IsNewItem(ItemAt(e.RowIndex)) Then Return
            Dim args As New CancelEventArgs()
            RaiseEvent AddingRecord(Me, args)
            If args.Cancel Then mManager.CancelCurrentEdit()
        End Sub

        Private Sub View_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            OnKeyDown(e)
            If e.Handled OrElse mManager Is Nothing OrElse mView.IsCurrentCellInEditMode Then Return
            If e.KeyCode = Keys.Delete AndAlso mAllowDelete = InheritableBoolean.True Then
                Delete()
                e.Handled = True
            ElseIf e.KeyCode = Keys.Escape AndAlso mManager.Count > 0 AndAlso IsNewItem(mManager.Current) Then
                mManager.CancelCurrentEdit()
                e.Handled = True
            ElseIf (e.KeyCode = Keys.Insert OrElse (e.KeyCode = Keys.Down AndAlso Row = RowCount - 1)) AndAlso AddNew() Then
                e.Handled = True
            End If
        End Sub

        ''' <summary>Starts a new record at the bottom when the grid allows it and no new record is pending.</summary>
        Private Function AddNew() As Boolean
            If mAllowAddNew <> InheritableBoolean.True OrElse mManager Is Nothing OrElse Not TypeOf mManager.List Is IBindingList Then Return False
            If mManager.Count > 0 AndAlso IsNewItem(mManager.Current) Then Return False
            mManager.AddNew()
            Return True
        End Function

        Private Sub View_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs)
            If mView.HitTest(e.X, e.Y).Type = DataGridViewHitTestType.None Then AddNew()
        End Sub

        Private Function ToOwner(ByVal e As MouseEventArgs) As MouseEventArgs
            Dim p As Point = PointToClient(mView.PointToScreen(e.Location))
            Return New MouseEventArgs(e.Button, e.Clicks, p.X, p.Y, e.Delta)
        End Function

        ''' <summary>The row being edited is committed when the grid is validated (left, or validated with its form).</summary>
        Protected Overrides Sub OnValidated(ByVal e As EventArgs)
            UpdateData()
            MyBase.OnValidated(e)
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            mView.Focus()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso mManager IsNot Nothing Then
                RemoveHandler mManager.PositionChanged, AddressOf Manager_PositionChanged
                RemoveHandler mManager.ListChanged, AddressOf Manager_ListChanged
            End If
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>Enter reaches the KeyDown handlers instead of only moving to the next row.</summary>
        Private Class GridView
            Inherits DataGridView

            Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
                If (keyData And Keys.KeyCode) = Keys.Enter AndAlso Not IsCurrentCellInEditMode Then
                    OnKeyDown(New KeyEventArgs(keyData))
                    Return True
                End If
                Return MyBase.ProcessDialogKey(keyData)
            End Function
        End Class

#End Region

#Region "Settings"

        ''' <summary>The grid can be edited unless this is False.</summary>
        Public Property AllowEdit As InheritableBoolean
            Get
                Return mAllowEdit
            End Get
            Set(ByVal value As InheritableBoolean)
                mAllowEdit = value
                UpdateReadOnly()
            End Set
        End Property

        ''' <summary>True lets the user add a record: Insert, Down on the last row or a double-click below the rows.</summary>
        Public Property AllowAddNew As InheritableBoolean
            Get
                Return mAllowAddNew
            End Get
            Set(ByVal value As InheritableBoolean)
                mAllowAddNew = value
            End Set
        End Property

        ''' <summary>True lets the Delete key delete the selected records.</summary>
        Public Property AllowDelete As InheritableBoolean
            Get
                Return mAllowDelete
            End Get
            Set(ByVal value As InheritableBoolean)
                mAllowDelete = value
            End Set
        End Property

        Public Property ColumnHeaders As InheritableBoolean
            Get
                Return mColumnHeaders
            End Get
            Set(ByVal value As InheritableBoolean)
                mColumnHeaders = value
                mView.ColumnHeadersVisible = value <> InheritableBoolean.False
            End Set
        End Property

        Public Property RowHeaders As InheritableBoolean
            Get
                Return mRowHeaders
            End Get
            Set(ByVal value As InheritableBoolean)
                mRowHeaders = value
                mView.RowHeadersVisible = value = InheritableBoolean.True
                SyncFooterColumns()
            End Set
        End Property

        Public Property TotalRow As InheritableBoolean
            Get
                Return mTotalRowOn
            End Get
            Set(ByVal value As InheritableBoolean)
                mTotalRowOn = value
                ShowTotals()
            End Set
        End Property

        Public Property TotalRowPosition As TotalRowPosition
            Get
                Return mTotalRowPosition
            End Get
            Set(ByVal value As TotalRowPosition)
                mTotalRowPosition = value
                ShowTotals()
            End Set
        End Property

        Public Property SelectionMode As SelectionMode
            Get
                Return mSelectionMode
            End Get
            Set(ByVal value As SelectionMode)
                mSelectionMode = value
                ' None only turns off multiple selection here, so a single row is still selected
                ' and highlighted. In Janus, None means no row can be selected.
                mView.MultiSelect = value = SelectionMode.MultipleSelection
            End Set
        End Property

        Public Property BorderStyle As BorderStyle
            Get
                Return mBorderStyle
            End Get
            Set(ByVal value As BorderStyle)
                mBorderStyle = value
                mView.BorderStyle = If(value = BorderStyle.None, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        Public Property GridLines As GridLines
            Get
                Return mGridLines
            End Get
            Set(ByVal value As GridLines)
                mGridLines = value
                Select Case value
                    Case GridLines.None : mView.CellBorderStyle = DataGridViewCellBorderStyle.None
                    Case GridLines.Vertical : mView.CellBorderStyle = DataGridViewCellBorderStyle.SingleVertical
                    Case Else : mView.CellBorderStyle = DataGridViewCellBorderStyle.Single
                End Select
            End Set
        End Property

        ''' <summary>True makes the columns share the grid's width.</summary>
        Public Property ColumnAutoResize As Boolean
            Get
                Return mColumnAutoResize
            End Get
            Set(ByVal value As Boolean)
                mColumnAutoResize = value
                mView.AutoSizeColumnsMode = If(value, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            End Set
        End Property

        ''' <summary>ControlNavigation moves Tab to the next control rather than the next cell.</summary>
        Public Property TabKeyBehavior As TabKeyBehavior
            Get
                Return mTabKeyBehavior
            End Get
            Set(ByVal value As TabKeyBehavior)
                mTabKeyBehavior = value
                mView.StandardTab = value = TabKeyBehavior.ControlNavigation
            End Set
        End Property

        ''' <summary>Images that cells show through ImageKey or ImageIndex.</summary>
        Public Property ImageList As ImageList

        ''' <summary>
        ''' No column ever uses these drop-downs, because SyncColumns makes only text, check box and
        ''' link columns. In Janus, a column tied to a drop-down edits its value through that list.
        ''' </summary>
        Public ReadOnly Property DropDowns As New GridEXDropDownCollection
        ''' <summary>
        ''' Layouts and DesignTimeLayout are only stored and never applied. The columns come from
        ''' RootTable or the bound list, while Janus builds the root table from the design-time
        ''' layout.
        ''' </summary>
        Public ReadOnly Property Layouts As New GridEXLayoutCollection
        Public Property DesignTimeLayout As GridEXLayout
        Public ReadOnly Property EditorsControlStyle As New EditorsControlStyle
        Public ReadOnly Property HeaderFormatStyle As New GridEXFormatStyle
        Public ReadOnly Property RowFormatStyle As New GridEXFormatStyle
        Public ReadOnly Property AlternatingRowFormatStyle As New GridEXFormatStyle
        Public ReadOnly Property GroupRowFormatStyle As New GridEXFormatStyle
        Public ReadOnly Property PreviewRowFormatStyle As New GridEXFormatStyle
        Public ReadOnly Property SelectedFormatStyle As New GridEXFormatStyle
        ''' <summary>
        ''' Only stored. The inner DataGridView keeps its default of not letting the user reorder
        ''' columns, while Janus lets columns be dragged when this is on.
        ''' </summary>
        Public Property AllowColumnDrag As Boolean
        Public Property AlternatingColors As Boolean
        Public Property AutoEdit As Boolean
        Public Property CardBorders As Boolean
        Public Property CardCaptionPrefix As String
        Public Property CardInnerSpacing As Integer
        Public Property CardViewGridlines As CardViewGridlines
        Public Property CardWidth As Integer
        Public Property ExpandableCards As Boolean
        Public Property FocusStyle As FocusStyle
        ''' <summary>
        ''' Only stored: no group-by box is shown and rows are never grouped, unlike Janus, where
        ''' columns dragged to the box group the rows.
        ''' </summary>
        Public Property GroupByBoxVisible As Boolean
        Public Property GroupRowVisualStyle As GroupRowVisualStyle
        Public Property HideColumnsWhenGrouped As InheritableBoolean
        Public Property HideSelection As HideSelection
        ''' <summary>
        ''' Only stored: no child tables are shown beneath their parent rows, as Janus does for a
        ''' hierarchical grid. A self-referencing tree is still listed, through Flatten.
        ''' </summary>
        Public Property Hierarchical As Boolean
        Public Property KeepRowSettings As Boolean
        Public Property NewRowEnterKeyBehavior As NewRowEnterKeyBehavior
        ''' <summary>
        ''' Only stored: no blank new-record row is ever drawn, while Janus shows one at this
        ''' position when adding is allowed.
        ''' </summary>
        Public Property NewRowPosition As NewRowPosition
        Public Property Office2007ColorScheme As Office2007ColorScheme
        ''' <summary>
        ''' Only stored: no record navigator bar is drawn, unlike Janus, which shows one at the
        ''' bottom of the grid.
        ''' </summary>
        Public Property RecordNavigator As Boolean
        Public Property ScrollBarWidth As Integer
        Public Property SelectOnExpand As Boolean
        Public Property TableHeaders As InheritableBoolean
        Public Property View As View
        Public Property VisualStyle As VisualStyle
        Public Property VisualStyleManager As Global.Janus.Windows.Common.VisualStyleManager

#End Region

    End Class

End Namespace
