' Provides a modal search-and-pick dialog that binds a DataSet to a Janus grid and returns the key
' of the row the user chooses. Callers fill the data source and call Search, which shows the form
' and returns True only when it closes with OK; the chosen key is then read from ResultKey. Grid
' double-click, Enter in the grid, and the select command all go through OnSelectCommand, which
' uses GetSelectedItem to copy the primary-key cell into mResultKey. Subclasses override the
' protected Overridable hooks to run real searches, add records, or handle extra commands.
Imports Janus.Windows.UI.CommandBars
Imports Janus.Windows.GridEX
Imports ControlApp

Public Class SearchForm

    Private mSearchMode As SearchModes = SearchModes.Filtered
    Private mSearchString As String = String.Empty

    Protected mPrimaryKeyName As String = String.Empty
    ''' <summary>
    ''' Stays empty until a single record row is selected or OnAddNewCommand returns a key. The
    ''' value is not cleared between dialog openings.
    ''' </summary>
    Protected mResultKey As String = String.Empty
    Private mDataSet As DataSet
    Private mDataMember As String

    Property SearchMode() As SearchModes
        Get
            Return mSearchMode
        End Get
        Set(ByVal Value As SearchModes)
            mSearchMode = Value
            OnSearchModeChange()
        End Set
    End Property

    Private Sub OnSearchModeChange()
        ' The filter editor shows for any mode whose value is not zero. The search panel shows
        ' only in Filtered mode.
        Me.FilterEditor1.Visible = (mSearchMode <> 0)
        Me.pnlSearch.Visible = (mSearchMode = SearchModes.Filtered)
    End Sub
    Property SearchString() As String
        Get
            Return mSearchString
        End Get
        Set(ByVal Value As String)
            mSearchString = Value
            ' Keeps the text box in step. Typing in the box does not update mSearchString until
            ' Enter is pressed.
            Me.txtSearch.Text = mSearchString
        End Set
    End Property

    WriteOnly Property PrimaryKeyName() As String
        Set(ByVal Value As String)
            mPrimaryKeyName = Value
        End Set
    End Property

    ReadOnly Property ResultKey() As String
        Get
            Return mResultKey
        End Get
    End Property
    WriteOnly Property CanAddNew() As Boolean
        Set(ByVal Value As Boolean)
            cmdNew.IsVisible = Value
        End Set
    End Property

    WriteOnly Property EnableAddNew() As Boolean
        Set(ByVal Value As Boolean)
            cmdNew.IsEnabled = Value
        End Set
    End Property

    Overloads Property DataSource() As DataSet
        Get
            Return mDataSet
        End Get
        Set(ByVal Value As DataSet)
            mDataSet = Value
        End Set
    End Property
    Public Overloads Property DataMember() As String
        Get
            Return mDataMember
        End Get
        Set(ByVal Value As String)
            mDataMember = Value
        End Set
    End Property

#Region "Virtual Methods"
    Protected Overridable Sub OnSearchCommand()


        ' Warns only when a first table exists and has no rows. The new command is enabled
        ' whatever the outcome.
        If mDataSet.Tables.Count > 0 Then
            If mDataSet.Tables(0).Rows.Count = 0 Then
                BallonMsg(AppResources.GetString("NoRecordsWithCriteria") & Space(1) & mSearchString, , ToolTipIcon.Warning)
            End If
        End If
        cmdNew.IsEnabled = True

    End Sub

    Protected Overridable Sub OnCloseCommand()

        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Protected Overridable Sub OnSelectCommand()

        ' When the selection is rejected, the form stays open and only the cursor is restored.
        Cursor.Current = Cursors.WaitCursor

        If GetSelectedItem() = True Then
            Cursor.Current = Cursors.Default
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If

        Cursor.Current = Cursors.Default

    End Sub

    Protected Overridable Function OnAddNewCommand() As String

        Return mResultKey

    End Function

    Protected Overridable Sub OnHelpCommand()

    End Sub

    Protected Overridable Function GetSelectedItem() As Boolean

        ' Exactly one selected item is accepted. For example, 0 or 2 selected items return False,
        ' and so does one selected group or header row.
        Dim cantidadSeleccionada As Integer = GridEX.SelectedItems.Count
        Select Case cantidadSeleccionada

            Case 1
                If GridEX.SelectedItems(0).RowType = RowType.Record Then
                    ' Reads the column named by mPrimaryKeyName, so PrimaryKeyName must be set
                    ' before the user can select a row.
                    mResultKey = GridEX.SelectedItems(0).GetRow().Cells(mPrimaryKeyName).Value.ToString()
                    Return True
                Else
                    Return False
                End If

            Case Else

                Return False

        End Select

    End Function

    Protected Overridable Sub OnBindingSearch()
        With GridEX
            .DataSource = DataSource
            .DataMember = DataMember
        End With

    End Sub
#End Region
#Region "Public Methods"

    ''' <summary>
    ''' Binds the given data before showing the form. An empty key name or search string keeps the
    ''' previous value. This overload does not run OnSearchCommand before showing.
    ''' </summary>
    Public Overloads Function Search(ByVal ds As DataSet, ByVal member As String, Optional ByVal strPrimaryKeyName As String = "", Optional ByVal strSearchString As String = "") As Boolean

        DataSource = ds
        DataMember = member

        OnBindingSearch()

        If strPrimaryKeyName <> String.Empty Then
            Me.PrimaryKeyName = strPrimaryKeyName
        End If

        If strSearchString <> String.Empty Then
            SearchString = strSearchString
        End If

        Cursor.Current = Cursors.Default

        ' Blocks until the form closes. Only OK, set by a selection or by an add-new that returns
        ' a key, yields True.
        If Me.ShowDialog() = DialogResult.OK Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Reuses the DataSource and DataMember already set on the form. When a search string is
    ''' passed, the search runs before the dialog appears.
    ''' </summary>
    Public Overloads Function Search(Optional ByVal strPrimaryKeyName As String = "", Optional ByVal strSearchString As String = "") As Boolean

        OnBindingSearch()

        If strPrimaryKeyName <> String.Empty Then
            Me.PrimaryKeyName = strPrimaryKeyName
        End If

        If strSearchString <> String.Empty Then
            SearchString = strSearchString
            OnSearchCommand()
        End If

        Cursor.Current = Cursors.Default

        If Me.ShowDialog() = DialogResult.OK Then
            Return True
        Else
            Return False
        End If

    End Function
#End Region

#Region "Events"
    Private Sub commandManager_CommandClick(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles commandManager.CommandClick

        Select Case e.Command.Key

            Case cmdSearch.Key
                ' Uses the last value committed by Enter or by the SearchString setter, not the
                ' live text box contents. An empty value only beeps.
                If mSearchString <> String.Empty Then
                    OnSearchCommand()
                Else
                    Beep()
                End If

            Case cmdClose.Key
                OnCloseCommand()

            Case cmdSelect.Key
                OnSelectCommand()

            Case cmdNew.Key

                ' The base hook returns the current mResultKey unchanged. A non-empty key closes
                ' the form with OK, while an empty one leaves it open.
                mResultKey = OnAddNewCommand()
                If mResultKey <> String.Empty Then
                    Me.DialogResult = DialogResult.OK
                    Me.Close()
                End If

            Case cmdHelp.Key
                OnHelpCommand()

            Case Else
                ' Commands not matched above are passed to subclasses by key.
                OnOtherCommandManagerClick(e.Command.Key)
        End Select
    End Sub

    Protected Overridable Sub OnOtherCommandManagerClick(ByVal Key As String)

    End Sub
    Private Sub GridEX_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEX.DoubleClick

        OnSelectCommand()

    End Sub

    Private Sub GridEX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridEX.KeyDown
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                OnSelectCommand()
        End Select
    End Sub
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                ' Trimming means a search string made only of spaces is treated as empty and runs
                ' no search.
                mSearchString = txtSearch.Text.Trim
                If mSearchString <> String.Empty Then
                    OnSearchCommand()
                End If
        End Select
    End Sub

    Private Sub SearchForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Escape

                ' Escape closes the form with Cancel, so Search returns False.
                OnCloseCommand()
        End Select
    End Sub
#End Region


End Class
