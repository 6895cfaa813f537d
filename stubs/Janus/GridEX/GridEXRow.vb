' Stand-in for the Janus WinForms control suite: rows, cells and selected items of a
' Janus.Windows.GridEX grid. A record row reads and writes its cells through to the bound item (a
' DataRowView, or the object of a bound array); the total row holds the sums the grid works out.
Namespace Janus.Windows.GridEX

    Public Class GridEXRow
        Private ReadOnly mGrid As GridEX
        Friend ReadOnly Totals As Dictionary(Of String, Object)

        Friend Sub New(ByVal grid As GridEX, ByVal position As Integer, ByVal item As Object, ByVal type As RowType, Optional ByVal totals As Dictionary(Of String, Object) = Nothing)
            mGrid = grid
            Me.Position = position
            DataRow = item
            RowType = type
            Me.Totals = totals
            Cells = New GridEXCellCollection(Me)
        End Sub

        Friend ReadOnly Property Grid As GridEX
            Get
                Return mGrid
            End Get
        End Property

        Public ReadOnly Property Cells As GridEXCellCollection
        ''' <summary>The bound item: a DataRowView for a table, or the object itself for a list of objects.</summary>
        Public ReadOnly Property DataRow As Object
        Public ReadOnly Property Position As Integer
        Public ReadOnly Property RowType As RowType
    End Class

    Public Class GridEXCellCollection
        Private ReadOnly mRow As GridEXRow
        Private ReadOnly mCells As New Dictionary(Of String, GridEXCell)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(ByVal row As GridEXRow)
            mRow = row
        End Sub

        Default Public ReadOnly Property Item(ByVal key As String) As GridEXCell
            Get
                Dim cell As GridEXCell = Nothing
                If Not mCells.TryGetValue(key, cell) Then
                    cell = New GridEXCell(mRow, mRow.Grid.RootTable.Columns(key))
                    mCells(key) = cell
                End If
                Return cell
            End Get
        End Property

        Friend Function Peek(ByVal key As String) As GridEXCell
            Dim cell As GridEXCell = Nothing
            mCells.TryGetValue(key, cell)
            Return cell
        End Function
    End Class

    Public Class GridEXCell
        Private ReadOnly mRow As GridEXRow
        Private mText As String

        Friend Sub New(ByVal row As GridEXRow, ByVal column As GridEXColumn)
            mRow = row
            Me.Column = column
            ImageIndex = -1
        End Sub

        Public ReadOnly Property Column As GridEXColumn
        Public Property ImageIndex As Integer
        Public Property ImageKey As String

        Public Property Value As Object
            Get
                If mRow.RowType = RowType.TotalRow Then
                    Dim v As Object = Nothing
                    If mRow.Totals.TryGetValue(Column.Key, v) Then Return v
                    Return DBNull.Value
                End If
                Return mRow.Grid.GetCellValue(mRow.DataRow, Column)
            End Get
            Set(ByVal value As Object)
                If mRow.RowType = RowType.TotalRow Then
                    mRow.Totals(Column.Key) = value
                    mRow.Grid.ShowTotals()
                Else
                    mRow.Grid.SetCellValue(mRow.DataRow, Column, value)
                End If
            End Set
        End Property

        ''' <summary>The text shown in the cell; setting it replaces what the value would show.</summary>
        Public Property Text As String
            Get
                If mText IsNot Nothing Then Return mText
                Dim v As Object = Value
                If v Is Nothing OrElse IsDBNull(v) Then Return ""
                If TypeOf v Is Date AndAlso CDate(v).TimeOfDay = TimeSpan.Zero Then Return CDate(v).ToShortDateString()
                Return v.ToString()
            End Get
            Set(ByVal value As String)
                mText = value
                If mRow.RowType = RowType.TotalRow Then mRow.Grid.ShowTotals() Else mRow.Grid.Invalidate(True)
            End Set
        End Property

        Friend ReadOnly Property TextSet As Boolean
            Get
                Return mText IsNot Nothing
            End Get
        End Property
    End Class

    Public Class GridEXSelectedItem
        Private ReadOnly mGrid As GridEX

        Friend Sub New(ByVal grid As GridEX, ByVal position As Integer, ByVal type As RowType)
            mGrid = grid
            Me.Position = position
            RowType = type
        End Sub

        Public ReadOnly Property Position As Integer
        Public ReadOnly Property RowType As RowType

        Public Function GetRow() As GridEXRow
            Return mGrid.GetRow(Position)
        End Function
    End Class

    Public Class GridEXSelectedItemCollection
        Implements IEnumerable(Of GridEXSelectedItem)
        Private ReadOnly mItems As IList(Of GridEXSelectedItem)

        Friend Sub New(ByVal items As IList(Of GridEXSelectedItem))
            mItems = items
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As GridEXSelectedItem
            Get
                Return mItems(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mItems.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of GridEXSelectedItem) Implements IEnumerable(Of GridEXSelectedItem).GetEnumerator
            Return mItems.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mItems.GetEnumerator()
        End Function
    End Class

End Namespace
