' Stand-in for the Janus WinForms control suite: MultiColumnCombo and CheckedComboBox of
' Janus.Windows.GridEX.EditControls, built on ComboBox and CheckedListBox. Styling properties are
' kept and change nothing.
Namespace Janus.Windows.GridEX.EditControls

    ''' <summary>
    ''' A combo over a bound table: the list shows DisplayMember and Value is the ValueMember of the
    ''' item whose text is in the box. DropDownList is a grid over the same rows, positioned on the
    ''' selected item.
    ''' </summary>
    Public Class MultiColumnCombo
        Inherits ComboBox
        Implements ISupportInitialize

        Private mSource As Object
        Private mWanted As Object
        Private mPending, mQuiet As Boolean
        Private mLastValue As Object
        Private mComboStyle As ComboStyle
        Private mReadOnly As Boolean
        Private mCommitted As Integer = -1
        Private mDrop As Global.Janus.Windows.GridEX.GridEX

        Public Event ValueChanged As EventHandler

        Public Sub New()
            AutoCompleteMode = AutoCompleteMode.SuggestAppend
            AutoCompleteSource = AutoCompleteSource.ListItems
        End Sub

        ''' <summary>
        ''' The rows to list: a DataTable or DataView (each combo gets its own view of it, so two
        ''' combos never move together) or any list. The value shown is kept when the list changes.
        ''' </summary>
        Public Shadows Property DataSource As Object
            Get
                Return mSource
            End Get
            Set(ByVal value As Object)
                If Not mPending Then
                    mWanted = Me.Value
                    mPending = True
                End If
                mSource = value
                Dim list As Object = value
                If TypeOf value Is DataTable Then
                    list = New DataView(CType(value, DataTable))
                ElseIf TypeOf value Is DataView Then
                    Dim dv As DataView = CType(value, DataView)
                    list = New DataView(dv.Table, dv.RowFilter, dv.Sort, dv.RowStateFilter)
                End If
                mQuiet = True
                Try
                    MyBase.DataSource = list
                Finally
                    mQuiet = False
                End Try
                ShowWanted()
            End Set
        End Property

        ''' <summary>The ValueMember of the item shown, or Nothing when the text is no item of the list.</summary>
        Public Property Value As Object
            Get
                Dim i As Integer = CurrentIndex()
                If i < 0 Then Return Nothing
                Return FilterItemOnProperty(Items(i), ValueMember)
            End Get
            Set(ByVal value As Object)
                mWanted = value
                mPending = True
                ShowWanted()
            End Set
        End Property

        ''' <summary>True when the text in the box is not the text of any item (an empty box included).</summary>
        Public ReadOnly Property NotInList As Boolean
            Get
                Return CurrentIndex() < 0
            End Get
        End Property

        ''' <summary>-1 clears the selection and the text.</summary>
        Public Overrides Property SelectedIndex As Integer
            Get
                Return MyBase.SelectedIndex
            End Get
            Set(ByVal value As Integer)
                MyBase.SelectedIndex = value
                If value < 0 AndAlso Text <> "" AndAlso DropDownStyle <> ComboBoxStyle.DropDownList Then Text = ""
            End Set
        End Property

        Public Property ComboStyle As ComboStyle
            Get
                Return mComboStyle
            End Get
            Set(ByVal value As ComboStyle)
                mComboStyle = value
                DropDownStyle = If(value = ComboStyle.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property

        ''' <summary>A read-only combo shows its value and takes no change from the user.</summary>
        Public Property [ReadOnly] As Boolean
            Get
                Return mReadOnly
            End Get
            Set(ByVal value As Boolean)
                mReadOnly = value
                mCommitted = SelectedIndex
            End Set
        End Property

        ''' <summary>A grid over the combo's rows; its current row is the selected item.</summary>
        Public ReadOnly Property DropDownList As Global.Janus.Windows.GridEX.GridEX
            Get
                ' Sized as a drop-down: a grid of no size fails under Mono when the selection moves to a middle row.
                If mDrop Is Nothing Then mDrop = New Global.Janus.Windows.GridEX.GridEX() With {.Size = New Size(300, 200)}
                If BindingContext IsNot Nothing AndAlso mDrop.BindingContext IsNot BindingContext Then
                    mDrop.BindingContext = BindingContext
                    mDrop.DataSource = Nothing
                End If
                If mDrop.DataSource IsNot MyBase.DataSource Then mDrop.DataSource = MyBase.DataSource
                Return mDrop
            End Get
        End Property

        Public Property DesignTimeLayout As GridEXLayout
        Public Property Office2007ColorScheme As Office2007ColorScheme
        Public Property VisualStyle As VisualStyle

        Private Function CurrentIndex() As Integer
            If SelectedIndex >= 0 AndAlso String.Equals(GetItemText(SelectedItem), Text, StringComparison.CurrentCultureIgnoreCase) Then Return SelectedIndex
            If Text = "" Then Return -1
            Return FindStringExact(Text)
        End Function

        ''' <summary>
        ''' Selects the item whose ValueMember equals the value last set (compared as text when the
        ''' types differ). A value set before the list has items waits for them.
        ''' </summary>
        Private Sub ShowWanted()
            If Not mPending OrElse Items.Count = 0 Then Return
            mPending = False
            Dim index As Integer = -1
            If mWanted IsNot Nothing AndAlso Not IsDBNull(mWanted) Then
                For i As Integer = 0 To Items.Count - 1
                    Dim v As Object = FilterItemOnProperty(Items(i), ValueMember)
                    If Object.Equals(v, mWanted) OrElse (v IsNot Nothing AndAlso v.ToString() = mWanted.ToString()) Then
                        index = i
                        Exit For
                    End If
                Next
            End If
            mQuiet = True
            Try
                SelectedIndex = index
            Finally
                mQuiet = False
            End Try
            mCommitted = SelectedIndex
            CheckValue()
        End Sub

        Private Sub CheckValue()
            If mQuiet Then Return
            Dim v As Object = Value
            If Object.Equals(v, mLastValue) Then Return
            mLastValue = v
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            CheckValue()
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            CheckValue()
        End Sub

        ''' <summary>Items appear once the combo has a binding context; the value set before then is shown.</summary>
        Protected Overrides Sub OnBindingContextChanged(ByVal e As EventArgs)
            If Not mPending AndAlso Items.Count = 0 Then
                mWanted = Nothing
                mPending = True
            End If
            mQuiet = True
            Try
                MyBase.OnBindingContextChanged(e)
            Finally
                mQuiet = False
            End Try
            ShowWanted()
        End Sub

        Protected Overrides Sub OnSelectionChangeCommitted(ByVal e As EventArgs)
            If mReadOnly AndAlso SelectedIndex <> mCommitted Then
                SelectedIndex = mCommitted
                Return
            End If
            mCommitted = SelectedIndex
            MyBase.OnSelectionChangeCommitted(e)
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If mReadOnly AndAlso (e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Back OrElse e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.PageUp OrElse e.KeyCode = Keys.PageDown) Then
                e.SuppressKeyPress = True
                e.Handled = True
            End If
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If mReadOnly Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A list of items with check boxes; CheckedValues holds the ValueMember of each checked item.</summary>
    Public Class CheckedComboBox
        Inherits CheckedListBox

        ''' <summary>The values of the checked items, or Nothing when none is checked.</summary>
        Public ReadOnly Property CheckedValues As Object()
            Get
                If CheckedItems.Count = 0 Then Return Nothing
                Dim values As New List(Of Object)
                For Each item As Object In CheckedItems
                    values.Add(FilterItemOnProperty(item, ValueMember))
                Next
                Return values.ToArray()
            End Get
        End Property

        Public Sub UncheckAll()
            For i As Integer = 0 To Items.Count - 1
                SetItemChecked(i, False)
            Next
        End Sub
    End Class

End Namespace
