' Stand-in for the Janus WinForms control suite: layouts, format styles, drop-downs and the event
' arguments of Janus.Windows.GridEX. Layouts and format styles are kept and change nothing: the
' designers' layouts live in .resx files that this program does not have, so a grid builds its
' columns from what it is bound to.
Namespace Janus.Windows.GridEX

    Public Class GridEXLayout
        Public Property Key As String = ""
        Public Property IsCurrentLayout As Boolean
    End Class

    Public Class GridEXLayoutCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridEXLayout)

        Public Sub AddRange(ByVal layouts As GridEXLayout())
            For Each l As GridEXLayout In layouts
                Add(l)
            Next
        End Sub
    End Class

    Public Class GridEXFormatStyle
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property Font As Font
        Public Property FontBold As TriState
        Public Property FontItalic As TriState
        Public Property TextAlignment As TextAlignment
    End Class

    Public Class EditorsControlStyle
        Public Property ButtonAppearance As ButtonAppearance
    End Class

    ''' <summary>A list a grid column can look values up in; it is a grid bound by name.</summary>
    Public Class GridEXDropDown
        Inherits GridEX
    End Class

    Public Class GridEXDropDownCollection
        Private ReadOnly mItems As New Dictionary(Of String, GridEXDropDown)(StringComparer.OrdinalIgnoreCase)

        ''' <summary>The drop-down of that name; one is made the first time a name is asked for.</summary>
        Default Public ReadOnly Property Item(ByVal key As String) As GridEXDropDown
            Get
                If Not mItems.ContainsKey(key) Then mItems(key) = New GridEXDropDown()
                Return mItems(key)
            End Get
        End Property
    End Class

    Public Class RowLoadEventArgs
        Inherits EventArgs
        Public Sub New(ByVal row As GridEXRow)
            Me.Row = row
        End Sub
        Public ReadOnly Property Row As GridEXRow
    End Class

    Public Class ColumnActionEventArgs
        Inherits EventArgs
        Public Sub New(ByVal column As GridEXColumn)
            Me.Column = column
        End Sub
        Public ReadOnly Property Column As GridEXColumn
    End Class

    Public Class CurrentCellChangingEventArgs
        Inherits CancelEventArgs
    End Class

End Namespace
