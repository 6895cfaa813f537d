' Stand-in for the Janus WinForms control suite (Janus.Windows.ExplorerBar): groups laid out in
' Columns (a group may span several), each a caption over its container control or over its items
' as links; clicking an item raises ItemClick. Colour and watermark settings are kept only.
Imports System.Collections.ObjectModel

Namespace Janus.Windows.ExplorerBar

    Public Enum BorderStyle
        None
    End Enum
    Public Enum Office2007ColorScheme
        [Default]
        Black
    End Enum
    Public Enum VisualStyle
        [Default]
        Office2007
    End Enum

    Public Class FormatStyle
        Public Property ForeColor As Color
    End Class
    Public Class StateStyles
        Public ReadOnly Property FormatStyle As New FormatStyle
    End Class
    Public Class WatermarkImage
        Public Property Alpha As Integer
        Public Property Image As Image
        Public Property MaskColor As Color
    End Class

    Public Class ItemEventArgs
        Inherits EventArgs
        Public Sub New(item As ExplorerBarItem)
            Me.Item = item
        End Sub
        Public ReadOnly Property Item As ExplorerBarItem
    End Class

    Public Class ExplorerBarItem
        Public Property Key As String = ""
        Public Property Text As String = ""
    End Class

    Public Class ExplorerBarItemCollection
        Inherits Collection(Of ExplorerBarItem)
        Public Sub AddRange(items As ExplorerBarItem())
            For Each i As ExplorerBarItem In items
                Add(i)
            Next
        End Sub
    End Class

    Public Class ExplorerBarContainerControl
        Inherits Panel
    End Class

    Public Class ExplorerBarGroup
        Public Property Key As String = ""
        Public Property Text As String = ""
        Public Property ColumnSpan As Integer = 1
        Public Property Container As Boolean
        Public Property ContainerControl As ExplorerBarContainerControl
        ''' <summary>
        ''' Expandable is only stored: captions here are plain labels, so no group ever collapses,
        ''' unlike the Janus explorer bar, where clicking the caption of an expandable group
        ''' collapses or expands it.
        ''' </summary>
        Public Property Expandable As Boolean = True
        Public Property SpecialGroup As Boolean
        Public ReadOnly Property Items As New ExplorerBarItemCollection
    End Class

    Public Class ExplorerBarGroupCollection
        Inherits Collection(Of ExplorerBarGroup)

        Private ReadOnly mBar As ExplorerBar
        Friend Sub New(bar As ExplorerBar)
            mBar = bar
        End Sub

        Public Sub AddRange(groups As ExplorerBarGroup())
            For Each g As ExplorerBarGroup In groups
                Add(g)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As ExplorerBarGroup)
            MyBase.InsertItem(index, item)
            mBar.GroupsChanged()
        End Sub
    End Class

    Public Class ExplorerBar
        Inherits Panel
        Implements ISupportInitialize

        Private Const Gap As Integer = 8, CaptionHeight As Integer = 24, ItemHeight As Integer = 20
        Private ReadOnly mViews As New List(Of Panel)
        Private mColumns As Integer = 1
        Private mDirty, mArranging As Boolean

        Public Sub New()
            Groups = New ExplorerBarGroupCollection(Me)
            AutoScroll = True
        End Sub

        Public Event ItemClick(sender As Object, e As ItemEventArgs)

        Public ReadOnly Property Groups As ExplorerBarGroupCollection
        Public ReadOnly Property GroupsStateStyles As New StateStyles
        Public ReadOnly Property SpecialGroupsStateStyles As New StateStyles
        Public ReadOnly Property WatermarkImage As New WatermarkImage
        Public Shadows Property BorderStyle As BorderStyle
        Public Property ImageList As ImageList
        Public Property Office2007ColorScheme As Office2007ColorScheme
        Public Property VisualStyle As VisualStyle

        Public Property Columns As Integer
            Get
                Return mColumns
            End Get
            Set(value As Integer)
                mColumns = Math.Max(1, value)
                PerformLayout()
            End Set
        End Property

        Friend Sub GroupsChanged()
            mDirty = True
            PerformLayout()
        End Sub

        ''' <summary>One panel per group: its caption, then its container control or its items as links.</summary>
        Private Sub BuildViews()
            mDirty = False
            For Each v As Panel In mViews
                For Each c As Control In v.Controls.OfType(Of ExplorerBarContainerControl).ToArray()
                    v.Controls.Remove(c)
                Next
                Controls.Remove(v)
                v.Dispose()
            Next
            mViews.Clear()
            For Each g As ExplorerBarGroup In Groups
                Dim style As FormatStyle = If(g.SpecialGroup, SpecialGroupsStateStyles, GroupsStateStyles).FormatStyle
                Dim view As New Panel() With {.Tag = g, .BackColor = SystemColors.Window}
                Dim caption As New Label() With {.Text = If(g.Text <> "", g.Text, g.Key), .Dock = DockStyle.Top, .Height = CaptionHeight,
                    .TextAlign = ContentAlignment.MiddleLeft, .Font = New Font(Font, FontStyle.Bold),
                    .BackColor = If(g.SpecialGroup, SystemColors.Highlight, SystemColors.ControlLight),
                    .ForeColor = If(style.ForeColor.IsEmpty, If(g.SpecialGroup, SystemColors.HighlightText, SystemColors.ControlText), style.ForeColor)}
                view.Controls.Add(caption)
                If g.Container AndAlso g.ContainerControl IsNot Nothing Then
                    g.ContainerControl.Location = New Point(0, CaptionHeight)
                    view.Controls.Add(g.ContainerControl)
                Else
                    Dim y As Integer = CaptionHeight + 4
                    For Each i As ExplorerBarItem In g.Items
                        Dim item As ExplorerBarItem = i
                        Dim link As New LinkLabel() With {.Text = If(i.Text <> "", i.Text, i.Key), .Location = New Point(12, y), .AutoSize = True}
                        AddHandler link.LinkClicked, Sub() RaiseEvent ItemClick(Me, New ItemEventArgs(item))
                        view.Controls.Add(link)
                        y += ItemHeight
                    Next
                End If
                mViews.Add(view)
                Controls.Add(view)
            Next
        End Sub

        ''' <summary>Places the groups row by row, Columns to a row, each as high as its content.</summary>
        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            If mArranging Then Return
            mArranging = True
            Try
                If mDirty Then BuildViews()
                Dim width As Integer = (ClientSize.Width - Gap * (mColumns + 1)) \ mColumns
                Dim column, top, rowHeight As Integer
                For Each v As Panel In mViews
                    Dim g As ExplorerBarGroup = DirectCast(v.Tag, ExplorerBarGroup)
                    Dim span As Integer = Math.Min(Math.Max(g.ColumnSpan, 1), mColumns)
                    If column + span > mColumns Then
                        column = 0
                        top += rowHeight + Gap
                        rowHeight = 0
                    End If
                    Dim w As Integer = Math.Max(width * span + Gap * (span - 1), 50)
                    Dim content As Integer = If(g.Container AndAlso g.ContainerControl IsNot Nothing, g.ContainerControl.Height, g.Items.Count * ItemHeight + 8)
                    If g.Container AndAlso g.ContainerControl IsNot Nothing Then g.ContainerControl.Width = w
                    v.SetBounds(Gap + column * (width + Gap) + AutoScrollPosition.X, Gap + top + AutoScrollPosition.Y, w, CaptionHeight + content)
                    rowHeight = Math.Max(rowHeight, v.Height)
                    column += span
                Next
                AutoScrollMinSize = New Size(0, top + rowHeight + 2 * Gap)
            Finally
                mArranging = False
            End Try
            MyBase.OnLayout(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mDirty = True
            PerformLayout()
        End Sub
    End Class

End Namespace
