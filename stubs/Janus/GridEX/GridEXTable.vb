' Stand-in for the Janus WinForms control suite: the table, columns and filter conditions of a
' Janus.Windows.GridEX grid.
Imports System.Globalization

Namespace Janus.Windows.GridEX

    Public Class GridEXTable
        Private mFilter As GridEXFilterCondition
        Friend Grid As GridEX

        Public Sub New()
            Columns = New GridEXColumnCollection(Me)
        End Sub

        Public ReadOnly Property Columns As GridEXColumnCollection
        Public Property HierarchicalMode As HierarchicalMode
        Public ReadOnly Property SelfReferencingSettings As New SelfReferencingSettings

        ''' <summary>Only the rows that meet this condition are shown; Nothing shows them all.</summary>
        Public Property FilterCondition As GridEXFilterCondition
            Get
                Return mFilter
            End Get
            Set(ByVal value As GridEXFilterCondition)
                mFilter = value
                If Grid IsNot Nothing Then Grid.ApplyFilter()
            End Set
        End Property

        ''' <summary>
        ''' Filters saved under a name come with a grid layout. No layout is loaded here, so a name
        ''' finds none and Nothing is returned.
        ''' </summary>
        Public ReadOnly Property StoredFilters(ByVal key As String) As GridEXFilterCondition
            Get
                Return Nothing
            End Get
        End Property
    End Class

    Public Class SelfReferencingSettings
        ''' <summary>The property of each item that holds its child items.</summary>
        Public Property ChildListMember As String = ""
        ''' <summary>The column that shows the indentation of the tree.</summary>
        Public Property ExpandColumn As GridEXColumn
        Public Property AutoSizeColumnOnExpand As Boolean
    End Class

    Public Class GridEXColumn
        Private mVisible As Boolean = True
        Private mEditType As EditType
        Friend Table As GridEXTable
        Friend IsAuto As Boolean
        Friend View As DataGridViewColumn

        Friend Sub New(ByVal key As String, ByVal type As ColumnType)
            Me.Key = key
            Caption = key
            DataMember = key
            ColumnType = type
        End Sub

        Public ReadOnly Property Key As String
        Public Property Caption As String
        Public Property DataMember As String
        Public Property ColumnType As ColumnType
        Public Property Selectable As Boolean = True

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
                If View IsNot Nothing Then View.Visible = value
            End Set
        End Property

        ''' <summary>NoEdit makes the column read-only; any other type lets it be edited.</summary>
        Public Property EditType As EditType
            Get
                Return mEditType
            End Get
            Set(ByVal value As EditType)
                mEditType = value
                If Table IsNot Nothing AndAlso Table.Grid IsNot Nothing Then Table.Grid.UpdateReadOnly()
            End Set
        End Property
    End Class

    Public Class GridEXColumnCollection
        Implements IEnumerable(Of GridEXColumn)
        Private ReadOnly mTable As GridEXTable
        Private ReadOnly mList As New List(Of GridEXColumn)

        Friend Sub New(ByVal table As GridEXTable)
            mTable = table
        End Sub

        ''' <summary>
        ''' The column with this key. A grid's columns normally come from its layout; as there is
        ''' none, a key not yet known adds a column, which the next binding fills when the bound
        ''' list has a field of that name.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal key As String) As GridEXColumn
            Get
                Dim col As GridEXColumn = Find(key)
                If col Is Nothing Then col = Add(key, ColumnType.Text)
                Return col
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As GridEXColumn
            Get
                Return mList(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Public Function Add(ByVal key As String, ByVal type As ColumnType) As GridEXColumn
            Dim col As New GridEXColumn(key, type)
            Insert(col, True)
            Return col
        End Function

        Friend Sub Insert(ByVal col As GridEXColumn, ByVal sync As Boolean)
            col.Table = mTable
            mList.Add(col)
            If sync AndAlso mTable.Grid IsNot Nothing Then mTable.Grid.SyncColumns()
        End Sub

        Friend Function Find(ByVal key As String) As GridEXColumn
            Return mList.Find(Function(c) String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase))
        End Function

        Friend Sub Remove(ByVal col As GridEXColumn)
            mList.Remove(col)
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of GridEXColumn) Implements IEnumerable(Of GridEXColumn).GetEnumerator
            Return mList.ToList().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ''' <summary>A condition on a column's value; conditions joined with AddCondition must all hold.</summary>
    Public Class GridEXFilterCondition
        Private ReadOnly mColumn As GridEXColumn
        Private ReadOnly mOperator As ConditionOperator
        Private ReadOnly mValue As Object
        Private ReadOnly mMore As New List(Of GridEXFilterCondition)

        Public Sub New(ByVal column As GridEXColumn, ByVal conditionOperator As ConditionOperator, ByVal value As Object)
            mColumn = column
            mOperator = conditionOperator
            mValue = value
        End Sub

        ''' <summary>
        ''' The logical operator is ignored in this stub, so a condition added with Or is still
        ''' joined with AND by ToExpression; Janus combines it by the operator given.
        ''' </summary>
        Public Sub AddCondition(ByVal logicalOperator As LogicalOperator, ByVal condition As GridEXFilterCondition)
            mMore.Add(condition)
        End Sub

        ''' <summary>The condition as a DataView row filter expression.</summary>
        Friend Function ToExpression() As String
            Dim field As String = "[" & mColumn.DataMember.Replace("]", "\]") & "]"
            Dim s As String
            If mValue Is Nothing OrElse IsDBNull(mValue) Then
                s = field & If(mOperator = ConditionOperator.NotEqual, " IS NOT NULL", " IS NULL")
            ElseIf mOperator = ConditionOperator.Contains Then
                s = "CONVERT(" & field & ", 'System.String') LIKE '%" & EscapeLike(CStr(mValue)) & "%'"
            Else
                Dim op As String = "="
                ' Any operator this Select does not name is written as an equality test in this
                ' stub; Janus applies each of its condition operators as such.
                Select Case mOperator
                    Case ConditionOperator.NotEqual : op = "<>"
                    Case ConditionOperator.GreaterThan : op = ">"
                    Case ConditionOperator.LessThan : op = "<"
                End Select
                s = field & " " & op & " " & Literal(mValue)
            End If
            For Each c As GridEXFilterCondition In mMore
                s = "(" & s & ") AND (" & c.ToExpression() & ")"
            Next
            Return s
        End Function

        Private Shared Function Literal(ByVal value As Object) As String
            If TypeOf value Is String Then Return "'" & CStr(value).Replace("'", "''") & "'"
            If TypeOf value Is Date Then Return "#" & CDate(value).ToString("MM/dd/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & "#"
            If TypeOf value Is Boolean Then Return If(CBool(value), "True", "False")
            If TypeOf value Is IConvertible Then Return Convert.ToString(value, CultureInfo.InvariantCulture)
            Return "'" & value.ToString().Replace("'", "''") & "'"
        End Function

        Private Shared Function EscapeLike(ByVal text As String) As String
            Dim sb As New System.Text.StringBuilder()
            For Each ch As Char In text
                Select Case ch
                    Case "*"c, "%"c, "["c, "]"c : sb.Append("[").Append(ch).Append("]")
                    Case "'"c : sb.Append("''")
                    Case Else : sb.Append(ch)
                End Select
            Next
            Return sb.ToString()
        End Function
    End Class

End Namespace
