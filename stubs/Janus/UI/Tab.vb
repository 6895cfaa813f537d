' Stand-in for the Janus WinForms control suite (Janus.Windows.UI.Tab): a tab control whose tab
' strip is a ToolStrip of buttons; only the selected page is shown. Styling settings are kept only.
Imports System.Collections.ObjectModel
Imports Janus.Windows.UI

Namespace Janus.Windows.UI.Tab

    Public Enum TabStripAlignment
        Top
        Left
    End Enum

    Public Enum TabVisualStyle
        Office2003
        Office2007
        VS2005
    End Enum

    Public Class TabEventArgs
        Inherits EventArgs
    End Class

    Public Class UITabPageCollection
        Inherits Collection(Of UITabPage)

        Private ReadOnly mTab As UITab
        Friend Sub New(tab As UITab)
            mTab = tab
        End Sub

        Public Sub AddRange(pages As UITabPage())
            For Each p As UITabPage In pages
                Add(p)
            Next
        End Sub

        ''' <summary>The page with this Key.</summary>
        Default Public Overloads ReadOnly Property Item(key As String) As UITabPage
            Get
                Return Me.FirstOrDefault(Function(p) p.Key = key)
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As UITabPage)
            MyBase.InsertItem(index, item)
            mTab.Attach(item)
        End Sub
    End Class

    Public Class UITab
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly mStrip As New ToolStrip() With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Top}
        Private mSelected As UITabPage
        Private mAlignment As TabStripAlignment

        Public Sub New()
            TabPages = New UITabPageCollection(Me)
            Controls.Add(mStrip)
        End Sub

        Public Event SelectedTabChanged(sender As Object, e As TabEventArgs)

        Public ReadOnly Property TabPages As UITabPageCollection
        ''' <summary>
        ''' Office2007ColorScheme and VisualStyle are only stored in this stub and change nothing on
        ''' screen, unlike the Janus UITab, where they set how the tabs are painted.
        ''' </summary>
        Public Property Office2007ColorScheme As Office2007ColorScheme
        Public Property VisualStyle As TabVisualStyle

        Public Property TabStripAlignment As TabStripAlignment
            Get
                Return mAlignment
            End Get
            Set(value As TabStripAlignment)
                mAlignment = value
                mStrip.Dock = If(value = TabStripAlignment.Left, DockStyle.Left, DockStyle.Top)
                mStrip.LayoutStyle = If(value = TabStripAlignment.Left, ToolStripLayoutStyle.VerticalStackWithOverflow, ToolStripLayoutStyle.HorizontalStackWithOverflow)
            End Set
        End Property

        Friend Sub Attach(page As UITabPage)
            page.Owner = Me
            page.Dock = DockStyle.Fill
            Controls.Add(page)
            mStrip.SendToBack()
            If mSelected Is Nothing AndAlso page.TabVisible Then mSelected = page
            RefreshTabs()
        End Sub

        Friend ReadOnly Property SelectedTab As UITabPage
            Get
                Return mSelected
            End Get
        End Property

        Friend Sub SelectPage(page As UITabPage)
            If page Is mSelected Then Return
            mSelected = page
            RefreshTabs()
            RaiseEvent SelectedTabChanged(Me, New TabEventArgs())
        End Sub

        ''' <summary>One button per visible page; only the selected page is shown.</summary>
        Friend Sub RefreshTabs()
            If mSelected IsNot Nothing AndAlso Not mSelected.TabVisible Then mSelected = TabPages.FirstOrDefault(Function(p) p.TabVisible)
            mStrip.Items.Clear()
            For Each p As UITabPage In TabPages
                Dim page As UITabPage = p
                p.Visible = p Is mSelected
                If Not p.TabVisible Then Continue For
                Dim b As New ToolStripButton(If(p.Text <> "", p.Text, If(p.Key <> "", p.Key, p.Name))) With {.Checked = p Is mSelected}
                AddHandler b.Click, Sub() SelectPage(page)
                mStrip.Items.Add(b)
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UITabPage
        Inherits Panel

        Friend Owner As UITab
        Private mTabVisible As Boolean = True

        Public Property Key As String = ""
        ''' <summary>
        ''' ImageKey is only stored in this stub and the tab buttons show no image, unlike the Janus
        ''' UITabPage, which shows the image of that key on its tab.
        ''' </summary>
        Public Property ImageKey As String

        Public Property Selected As Boolean
            Get
                Return Owner IsNot Nothing AndAlso Owner.SelectedTab Is Me
            End Get
            Set(value As Boolean)
                If value AndAlso Owner IsNot Nothing Then Owner.SelectPage(Me)
            End Set
        End Property

        Public Property TabVisible As Boolean
            Get
                Return mTabVisible
            End Get
            Set(value As Boolean)
                mTabVisible = value
                If Owner IsNot Nothing Then Owner.RefreshTabs()
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If Owner IsNot Nothing Then Owner.RefreshTabs()
        End Sub
    End Class

End Namespace
