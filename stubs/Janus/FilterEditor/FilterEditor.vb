' Stand-in for the Janus WinForms control suite: Janus.Windows.FilterEditor.FilterEditor, a row of
' standard controls (column, comparison, value) that builds a filter condition over the columns of
' its SourceControl grid. With AutoApply the grid is filtered as the condition changes. Styling
' properties are kept and change nothing.
Imports Janus.Windows.GridEX

Namespace Janus.Windows.FilterEditor

    Public Class FilterEditor
        Inherits UserControl

        Private ReadOnly mColumn As New ComboBox() With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 160}
        Private ReadOnly mOperator As New ComboBox() With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 110}
        Private ReadOnly mValue As New TextBox() With {.Width = 160}
        Private ReadOnly mClear As New Button() With {.Text = "Quitar", .AutoSize = True}
        Private mSource As Global.Janus.Windows.GridEX.GridEX

        Public Sub New()
            Dim flow As New FlowLayoutPanel() With {.Dock = DockStyle.Fill, .WrapContents = False}
            flow.Controls.AddRange(New Control() {mColumn, mOperator, mValue, mClear})
            Controls.Add(flow)
            mOperator.Items.AddRange(New Object() {"Igual a", "Distinto de", "Contiene", "Mayor que", "Menor que"})
            mOperator.SelectedIndex = 0
            AddHandler mColumn.DropDown, Sub(s, e) LoadColumns()
            AddHandler mColumn.SelectedIndexChanged, Sub(s, e) OnConditionChanged()
            AddHandler mOperator.SelectedIndexChanged, Sub(s, e) OnConditionChanged()
            AddHandler mValue.TextChanged, Sub(s, e) OnConditionChanged()
            AddHandler mClear.Click, Sub(s, e) mValue.Text = ""
        End Sub

        ''' <summary>The grid whose columns the condition is about.</summary>
        Public Property SourceControl As Global.Janus.Windows.GridEX.GridEX
            Get
                Return mSource
            End Get
            Set(ByVal value As Global.Janus.Windows.GridEX.GridEX)
                mSource = value
                LoadColumns()
            End Set
        End Property

        ''' <summary>The condition entered, or Nothing when no column is chosen or no value is typed.</summary>
        Public ReadOnly Property FilterCondition As GridEXFilterCondition
            Get
                Dim column As ColumnItem = TryCast(mColumn.SelectedItem, ColumnItem)
                If column Is Nothing OrElse mValue.Text.Trim() = "" Then Return Nothing
                Return New GridEXFilterCondition(column.Column, CType(mOperator.SelectedIndex, ConditionOperator), mValue.Text.Trim())
            End Get
        End Property

        ''' <summary>True applies the condition to the grid each time it changes.</summary>
        Public Property AutoApply As Boolean
        Public Property AutomaticHeightResize As Boolean
        Public Property InnerAreaStyle As Global.Janus.Windows.UI.Dock.PanelInnerAreaStyle
        Public Property MinSize As Size
        Public Property Office2007ColorScheme As Global.Janus.Windows.Common.Office2007ColorScheme
        Public Property ScrollMode As Global.Janus.Windows.UI.Dock.ScrollMode
        Public Property ScrollStep As Integer
        Public Property VisualStyle As Global.Janus.Windows.Common.VisualStyle

        ''' <summary>Lists the visible columns of the grid as it is bound now, keeping the chosen one.</summary>
        Private Sub LoadColumns()
            Dim chosen As String = If(TypeOf mColumn.SelectedItem Is ColumnItem, CType(mColumn.SelectedItem, ColumnItem).Column.Key, "")
            mColumn.Items.Clear()
            If mSource Is Nothing Then Return
            For Each c As GridEXColumn In mSource.RootTable.Columns
                If Not c.Visible Then Continue For
                mColumn.Items.Add(New ColumnItem(c))
                If c.Key = chosen Then mColumn.SelectedIndex = mColumn.Items.Count - 1
            Next
        End Sub

        Private Sub OnConditionChanged()
            If AutoApply AndAlso mSource IsNot Nothing Then mSource.RootTable.FilterCondition = FilterCondition
        End Sub

        Private Class ColumnItem
            Public ReadOnly Column As GridEXColumn
            Public Sub New(ByVal column As GridEXColumn)
                Me.Column = column
            End Sub
            Public Overrides Function ToString() As String
                Return Column.Caption
            End Function
        End Class
    End Class

End Namespace
