' Builds a filter expression from the tagged input controls on a search panel and passes it to
' listeners through FilterChanged. Each child control whose Tag holds a column (or a column plus
' comparison) adds one condition, joined by AND when chkInclusiveSearch is checked and by OR
' otherwise. While GenerateFilter builds the text, it records each used value in mBaseFilter.
' SaveFilter then stores that object as serialized text in the application's user filters, keyed
' by the content control's type name. On Load the JSON is read back and its values are written
' into the controls with the same Tag. The Search and Clean buttons, and Enter in any direct child
' control, drive this cycle.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Serialization
Public Class FilterControl
    Inherits System.Windows.Forms.UserControl
    Private mContentViewControl As ContentViewControl
    Private mFilter As String
    ''' <summary>
    ''' Holds the control values, filter text and check box states that are serialized. On Load it
    ''' is replaced by the deserialized copy when one exists.
    ''' </summary>
    Private mBaseFilter As New BaseFilters
    Public Property ContentControl() As ContentViewControl
        Get
            Return mContentViewControl
        End Get
        Set(ByVal Value As ContentViewControl)
            mContentViewControl = Value
        End Set
    End Property
    Public ReadOnly Property FilterString() As String
        Get
            Return mFilter
        End Get
    End Property

    ''' <summary>
    ''' Controls whether the "show all" check box is visible, not whether it is checked.
    ''' </summary>
    Public Property ShowAll() As Boolean
        Get
            Return Me.chkShowAll.Visible
        End Get
        Set(ByVal Value As Boolean)
            Me.chkShowAll.Visible = Value
        End Set
    End Property


    ''' <summary>
    ''' Only resets chkInclusiveSearch from the saved setting, so every search starts with the
    ''' user's preferred AND/OR joining.
    ''' </summary>
    Public Overridable Sub LoadCombos()
        Me.chkInclusiveSearch.Checked = My.Settings.InclusiveSearch
    End Sub

    Public Overridable Sub LoadCombos(ByVal ds As DataSet)
        Me.chkInclusiveSearch.Checked = My.Settings.InclusiveSearch
    End Sub
    ''' <summary>
    ''' Reports the control's current size.
    ''' </summary>
    Public Overridable ReadOnly Property PreferredSize() As System.Drawing.Size
        Get
            Return Me.Size
        End Get
    End Property
    ''' <summary>
    ''' Doubles single quotes so typed text stays inside its quoted literal, e.g. O'Brien becomes
    ''' O''Brien.
    ''' </summary>
    Private Shared Function EscapeQuotes(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
    ''' <summary>
    ''' Walks Me.Controls in collection order and adds one condition per filled, tagged control. The
    ''' first condition is prefixed by a space, and later ones by AND or OR. Example with inclusive
    ''' search on: an EditBox tagged "Print|Product" holding ab, then a NumericEditBox tagged Qty
    ''' holding 5, gives "  ( Print LIKE '%ab%' OR Product LIKE '%ab%') AND Qty = 5". If no control
    ''' has a value, the result is empty.
    ''' </summary>
    Protected Overridable Function GenerateFilter() As String
        Dim str As String = String.Empty
        Dim strCheckedValues As String = String.Empty
        Dim i As Long = 0
        ' Cleared first so the collection mirrors only the values used in this filter, which
        ' SaveFilter later persists.
        mBaseFilter.ControlValuesCollection.Clear()
        For Each c As Control In Me.Controls
            ' Controls with an empty Tag are not filter fields and are skipped.
            Select Case c.Tag
                Case String.Empty
                Case Else
                    Select Case c.GetType().ToString
                        Case "Janus.Windows.GridEX.EditControls.CheckedComboBox" 'Incluye a chkCombo EX
                            ' The checked values are joined with commas and inserted as they are,
                            ' with no quotes. They are not added to ControlValuesCollection, so
                            ' this control's selection is not restored on Load.
                            If CType(c, Janus.Windows.GridEX.EditControls.CheckedComboBox).CheckedValues IsNot Nothing Then
                                strCheckedValues = String.Empty
                                With CType(c, Janus.Windows.GridEX.EditControls.CheckedComboBox)
                                    For i = 0 To UBound(.CheckedValues)
                                        strCheckedValues &= CStr(.CheckedValues(i)) & IIf(i < UBound(.CheckedValues), ",", String.Empty)
                                    Next
                                End With
                                str &= IIf(str = String.Empty, " ", IIf(chkInclusiveSearch.Checked, " AND", " OR")) & " " & c.Tag & " IN (" & strCheckedValues & _
                                    ")"
                            End If

                        Case "Janus.Windows.GridEX.EditControls.MultiColumnCombo"
                            ' When display and value members match, the typed text itself is
                            ' compared with "=", so a value not in the list can still be filtered
                            ' on.
                            If CType(c, Janus.Windows.GridEX.EditControls.MultiColumnCombo).DisplayMember = CType(c, Janus.Windows.GridEX.EditControls.MultiColumnCombo).ValueMember Then
                                If CType(c, Janus.Windows.GridEX.EditControls.MultiColumnCombo).Text.Trim <> String.Empty Then
                                    str &= IIf(str = String.Empty, " ", IIf(chkInclusiveSearch.Checked, " AND", " OR")) & " " & c.Tag & " = '" & EscapeQuotes(CType(c, Janus.Windows.GridEX.EditControls.MultiColumnCombo).Text) & "'"
                                    mBaseFilter.ControlValuesCollection.Add(New ControlValues(c.Tag, CType(c, Janus.Windows.GridEX.EditControls.MultiColumnCombo).Text))
                                End If
                            Else 'Si se filtra por el valor y no el texto
                                ' Otherwise a condition is added only when an item was actually
                                ' picked from the list, and the underlying Value is used rather
                                ' than the shown text.
                                If Not CType(c, Janus.Windows.GridEX.EditControls.MultiColumnCombo).NotInList AndAlso Not CType(c, Janus.Windows.GridEX.EditControls.MultiColumnCombo).SelectedIndex = -1 Then
                                    str &= IIf(str = String.Empty, " ", IIf(chkInclusiveSearch.Checked, " AND", " OR")) & " " & c.Tag & " IN ('" & EscapeQuotes(CStr(CType(c, Janus.Windows.GridEX.EditControls.MultiColumnCombo).Value)) & "')"
                                    mBaseFilter.ControlValuesCollection.Add(New ControlValues(c.Tag, CStr(CType(c, Janus.Windows.GridEX.EditControls.MultiColumnCombo).Value)))
                                End If
                            End If
                        Case "Janus.Windows.GridEX.EditControls.EditBox"
                            If Trim(CType(c, Janus.Windows.GridEX.EditControls.EditBox).Text) <> String.Empty Then
                                Select Case (CType(c, Janus.Windows.GridEX.EditControls.EditBox).Text)
                                    ' Typing exactly NULL (case-sensitive) turns the field into an
                                    ' IS NULL test instead of a text search.
                                    Case "NULL"
                                        str &= IIf(str = String.Empty, " ", IIf(chkInclusiveSearch.Checked, " AND", " OR")) & " " & c.Tag & " IS NULL"
                                    Case Else
                                        'Support filters with more than one value
                                        'Sample:Print|Product
                                        Dim tags As String() = c.Tag.ToString().Split("|"c)
                                        Dim aux As String = String.Empty
                                        ' Each tag gets its own LIKE with wildcards on both sides.
                                        ' The tags are ORed inside one parenthesized group, so the
                                        ' group joins the outer AND/OR as one condition.
                                        For Each tag As String In tags
                                            aux &= IIf(aux = String.Empty, " ", " OR ") & tag & " LIKE '%" & EscapeQuotes(Trim(CType(c, Janus.Windows.GridEX.EditControls.EditBox).Text)) & "%'"
                                        Next
                                        aux = "(" & aux & ")"
                                        str &= IIf(str = String.Empty, " ", IIf(chkInclusiveSearch.Checked, " AND", " OR")) & " " & aux
                                End Select
                                ' The full pipe-separated tag is stored, so
                                ' SetSerializedFilterToControls can match it against the same
                                ' control.
                                mBaseFilter.ControlValuesCollection.Add(New ControlValues(c.Tag, CType(c, Janus.Windows.GridEX.EditControls.EditBox).Text))
                            End If

                        Case "Janus.Windows.CalendarCombo.CalendarCombo"
                            If Not CType(c, Janus.Windows.CalendarCombo.CalendarCombo).IsNullDate Then
                                ' No operator is added, so the tag must carry both the column and
                                ' the comparison. The date is written as yyyy-MM-dd, which the
                                ' database reads whatever the culture.
                                str &= IIf(str = String.Empty, " ", IIf(chkInclusiveSearch.Checked, " AND", " OR")) & " " & c.Tag & " '" & Format(CType(c, Janus.Windows.CalendarCombo.CalendarCombo).BindableValue, "yyyy-MM-dd") & "'"
                                ' The stored value uses CStr, so it follows the current culture
                                ' rather than the yyyy-MM-dd form used in the filter.
                                mBaseFilter.ControlValuesCollection.Add(New ControlValues(c.Tag, CStr(CType(c, Janus.Windows.CalendarCombo.CalendarCombo).BindableValue)))
                            End If
                        Case "Janus.Windows.GridEX.EditControls.MaskedEditBox"
                            If Trim(CType(c, Janus.Windows.GridEX.EditControls.MaskedEditBox).Text) <> String.Empty Then
                                str &= IIf(str = String.Empty, " ", IIf(chkInclusiveSearch.Checked, " AND", " OR")) & " " & c.Tag & " = '" & EscapeQuotes(Trim(CType(c, Janus.Windows.GridEX.EditControls.MaskedEditBox).Text)) & "'"
                                mBaseFilter.ControlValuesCollection.Add(New ControlValues(c.Tag, Trim(CType(c, Janus.Windows.GridEX.EditControls.MaskedEditBox).Text)))
                            End If
                        Case "Janus.Windows.GridEX.EditControls.NumericEditBox"
                            If Trim(CType(c, Janus.Windows.GridEX.EditControls.NumericEditBox).Text) <> String.Empty Then
                                ' The number is written unquoted and with the invariant culture,
                                ' so 1.5 stays 1.5 even where the decimal separator is a comma.
                                str &= IIf(str = String.Empty, " ", IIf(chkInclusiveSearch.Checked, " AND", " OR")) & " " & c.Tag & " = " & Trim(Convert.ToString(CType(c, Janus.Windows.GridEX.EditControls.NumericEditBox).Value, System.Globalization.CultureInfo.InvariantCulture))
                                mBaseFilter.ControlValuesCollection.Add(New ControlValues(c.Tag, Trim(CStr(CType(c, Janus.Windows.GridEX.EditControls.NumericEditBox).Value))))
                            End If
                        Case "Janus.Windows.EditControls.UICheckBox"
                            ' No emptiness check is made: a tagged check box always adds a
                            ' condition, 1 when checked and 0 when not.
                            str &= IIf(str = String.Empty, " ", IIf(chkInclusiveSearch.Checked, " AND", " OR")) & " " & c.Tag & " = " & IIf(CType(c, Janus.Windows.EditControls.UICheckBox).Checked, "1", "0")
                            mBaseFilter.ControlValuesCollection.Add(New ControlValues(c.Tag, CStr(CType(c, Janus.Windows.EditControls.UICheckBox).Checked)))
                    End Select
            End Select
        Next
        Return str
    End Function

    ''' <summary>
    ''' Puts every tagged control back into the state that GenerateFilter skips, and empties the
    ''' recorded values.
    ''' </summary>
    Public Overridable Sub CleanControls()
        mBaseFilter.ControlValuesCollection.Clear()
        For Each c As Control In Me.Controls
            Select Case c.Tag
                Case String.Empty
                Case Else
                    Select Case c.GetType().ToString
                        Case "Janus.Windows.GridEX.EditControls.CheckedComboBox" 'Incluye a chkCombo EX
                            CType(c, Janus.Windows.GridEX.EditControls.CheckedComboBox).UncheckAll()
                        Case "Janus.Windows.GridEX.EditControls.MultiColumnCombo"
                            ' Removes filters from the drop-down grid before deselecting, so the
                            ' whole list is available again the next time it opens.
                            CType(CType(c, Janus.Windows.GridEX.EditControls.MultiColumnCombo).DropDownList, Janus.Windows.GridEX.GridEX).RemoveFilters()
                            CType(c, Janus.Windows.GridEX.EditControls.MultiColumnCombo).SelectedIndex = -1
                        Case "Janus.Windows.GridEX.EditControls.EditBox"
                            CType(c, Janus.Windows.GridEX.EditControls.EditBox).Text = String.Empty
                        Case "Janus.Windows.CalendarCombo.CalendarCombo"
                            CType(c, Janus.Windows.CalendarCombo.CalendarCombo).IsNullDate = True
                        Case "Janus.Windows.GridEX.EditControls.MaskedEditBox"
                            CType(c, Janus.Windows.GridEX.EditControls.MaskedEditBox).Text = String.Empty
                        Case "Janus.Windows.GridEX.EditControls.NumericEditBox"
                            ' DBNull leaves the text empty, which GenerateFilter treats as no
                            ' value.
                            CType(c, Janus.Windows.GridEX.EditControls.NumericEditBox).Value = DBNull.Value
                        Case "Janus.Windows.EditControls.UICheckBox"
                            CType(c, Janus.Windows.EditControls.UICheckBox).Checked = False
                    End Select
            End Select
        Next
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        ' "1=1" is true for every row, so show-all returns everything without building conditions.
        If chkShowAll.Checked Then
            mFilter = "1=1"
        Else
            mFilter = GenerateFilter()
        End If
        ' Saving happens before the empty check, so a search with no filled controls is still
        ' persisted.
        SaveFilter()
        ' With nothing to filter on, listeners are not notified and keep their previous result.
        If mFilter = String.Empty Then Exit Sub
        RaiseEvent FilterChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Unlike Search, Clean always raises FilterChanged, with an empty FilterString. It also needs
    ''' ContentControl to be set when CloseFilterAtSearch is on.
    ''' </summary>
    Private Sub cmdClean_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClean.Click
        CleanControls()
        Me.chkShowAll.Checked = False
        Me.chkInclusiveSearch.Checked = My.Settings.InclusiveSearch
        mFilter = String.Empty
        RaiseEvent FilterChanged(sender, e)
        If My.Settings.CloseFilterAtSearch Then Me.ContentControl.CloseFilter()
    End Sub
    ''' <summary>
    ''' Only runs when SerializeFilters is on and a ContentControl is assigned. Each content control
    ''' type keeps one entry, which is overwritten by later searches.
    ''' </summary>
    Private Sub SaveFilter()
        If My.Settings.SerializeFilters Then
            With ControlApp.ControlApplication.UserFilters
                If ContentControl IsNot Nothing Then
                    If .ContainsKey(Me.ContentControl.GetType.FullName) Then
                        .Item(Me.ContentControl.GetType.FullName) = Me.GetSerializedFilter
                    Else
                        .Add(Me.ContentControl.GetType.FullName, Me.GetSerializedFilter)
                    End If
                End If
            End With
        End If
    End Sub
    Public Event FilterChanged As EventHandler
    Protected Overridable Sub CleanShowAll()
        Me.chkShowAll.Checked = False
    End Sub
   
    ''' <summary>
    ''' Checking show-all clears the other fields and the recorded values, so a saved show-all
    ''' filter carries no control values.
    ''' </summary>
    Private Sub chkShowAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowAll.CheckedChanged
        If Me.chkShowAll.Checked Then CleanControls()
    End Sub

    ''' <summary>
    ''' Handlers are added and controls cleared before restoring, so restored values are the only
    ''' ones present.
    ''' </summary>
    Private Sub FilterControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddEnterBehaivor()
        Me.CleanControls()
        If My.Settings.SerializeFilters Then
            If ContentControl IsNot Nothing Then
                If ControlApp.ControlApplication.UserFilters.Contains(Me.ContentControl.GetType.FullName) Then
                    Me.mBaseFilter = Serialization.Newtonsoft.DeserializeJSON(Of BaseFilters)(CStr(ControlApp.ControlApplication.UserFilters.Item(Me.ContentControl.GetType.FullName)))
                    SetSerializedFilterToControls()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter in any child control runs the same path as the Search button.
    ''' </summary>
    Private Sub FilterControl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Return) Then
            cmdSearch_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Only direct children get the handler, so controls nested inside panels or group boxes do not
    ''' search on Enter.
    ''' </summary>
    Private Sub AddEnterBehaivor()
        For Each ctrl As Control In Me.Controls
            AddHandler ctrl.KeyPress, AddressOf FilterControl_KeyPress
        Next
    End Sub
    ''' <summary>
    ''' Copies the current filter text and both check box states into mBaseFilter next to the
    ''' control values gathered by GenerateFilter, then serializes the whole object.
    ''' </summary>
    Protected Overridable Function GetSerializedFilter() As String
        With Me.mBaseFilter
            .Filter = mFilter
            .ShowAll = Me.chkShowAll.Checked
            .InclusiveSearch = Me.chkInclusiveSearch.Checked
            Return .SerializeFilter()
        End With
    End Function
    ''' <summary>
    ''' chkShowAll is set first. If it becomes checked, its handler clears the controls and the
    ''' value collection before the loop runs.
    ''' </summary>
    Private Sub SetSerializedFilterToControls()
        Me.chkShowAll.Checked = mBaseFilter.ShowAll
        Me.chkInclusiveSearch.Checked = mBaseFilter.InclusiveSearch
        For Each c As ControlValues In mBaseFilter.ControlValuesCollection
            ' Each stored value goes to every control whose Tag equals the stored tag. The values
            ' are strings and rely on late-bound conversion, e.g. "True" for a check box.
            For Each ctl As Object In Me.Controls
                Dim fTag As Object = ctl.tag
                If fTag = c.Tag Then
                    Select Case ctl.GetType().ToString
                        Case "Janus.Windows.GridEX.EditControls.MultiColumnCombo"
                            CType(ctl, Janus.Windows.GridEX.EditControls.MultiColumnCombo).Value = c.Value
                        Case "Janus.Windows.GridEX.EditControls.EditBox"
                            CType(ctl, Janus.Windows.GridEX.EditControls.EditBox).Text = c.Value
                        Case "Janus.Windows.CalendarCombo.CalendarCombo"
                            CType(ctl, Janus.Windows.CalendarCombo.CalendarCombo).BindableValue = c.Value
                        Case "Janus.Windows.GridEX.EditControls.MaskedEditBox"
                            CType(ctl, Janus.Windows.GridEX.EditControls.MaskedEditBox).Text = c.Value
                        Case "Janus.Windows.GridEX.EditControls.NumericEditBox"
                            CType(ctl, Janus.Windows.GridEX.EditControls.NumericEditBox).Value = c.Value
                        Case "Janus.Windows.EditControls.UICheckBox"
                            CType(ctl, Janus.Windows.EditControls.UICheckBox).Checked = c.Value
                    End Select
                End If
            Next
        Next
    End Sub
End Class
