' Stand-in for the Janus WinForms control suite (Janus.Windows.UI.Dock): docking panels built on
' Panel. The manager docks each top-level panel at the side its dock info names; a group shows
' its open panels as tabs (one at a time) or as tiles in split containers. Closed hides a panel.
' Floating panels, auto-hide and dragging are not offered. Styling settings are kept only.
Imports System.Collections.ObjectModel
Imports System.IO
Imports Janus.Windows.UI

Namespace Janus.Windows.UI.Dock

    Public Enum ActiveCaptionMode
        [Default]
        NeverNorthernSouthern
    End Enum
    Public Enum CaptionDoubleClickAction
        HidePanel
        MaximizeGroup
    End Enum
    Public Enum PanelCaptionDisplayMode
        IconAndText
        TextOnly
    End Enum
    Public Enum PanelCaptionStyle
        Normal
    End Enum
    Public Enum PanelDockStyle
        Left
        Right
        Top
        Bottom
        Fill
    End Enum
    ''' <summary>Tab, Tabs and Tabbed show one panel at a time; Vertical and VerticalTiles put panels side by side; the rest stack them.</summary>
    Public Enum PanelGroupStyle
        [Default]
        HorizontalFlow
        HorizontalTiles
        Tab
        Tabbed
        Tabs
        Vertical
        VerticalTiles
    End Enum
    Public Enum PanelImageAlignment
        MiddleRight
    End Enum
    Public Enum PanelTextAlignment
        FarAway
    End Enum
    Public Enum PanelVisualStyle
        Office2003
        Office2007
        Office2010
        OfficeXP
    End Enum
    Public Enum TabAlignment
        Top
    End Enum

    Public Class PanelActionEventArgs
        Inherits EventArgs
        Public Sub New(panel As UIPanelBase)
            Me.Panel = panel
        End Sub
        Public ReadOnly Property Panel As UIPanelBase
    End Class

    Public Class GroupSelectedPanelChangingEventArgs
        Inherits CancelEventArgs
    End Class

    Public Class GroupSelectedPanelChangedEventArgs
        Inherits EventArgs
        Public Sub New(selectedPanel As UIPanelBase)
            Me.SelectedPanel = selectedPanel
        End Sub
        Public ReadOnly Property SelectedPanel As UIPanelBase
    End Class

    Public Class PanelFormatStyle
        Public Property Font As Font
    End Class

    Public Class PanelTabStateStyles
        Public ReadOnly Property FormatStyle As New PanelFormatStyle
    End Class

    Public Class PanelSettings
        Public Property ActiveCaptionMode As ActiveCaptionMode
        Public Property AutoHideButtonVisible As Boolean
        Public Property BorderCaption As Boolean
        ''' <summary>
        ''' Nothing in this stub reads CaptionHeight, so a caption is always 22 pixels high (see
        ''' mCaption), unlike Janus, which sizes captions from it. UpdateCaption reads only
        ''' CaptionVisible, CloseButtonVisible and CaptionFormatStyle.Font from these settings.
        ''' </summary>
        Public Property CaptionHeight As Integer
        Public Property CaptionVisible As Boolean = True
        Public Property CloseButtonVisible As Boolean = True
        Public Property InnerAreaStyle As PanelInnerAreaStyle
        Public ReadOnly Property CaptionFormatStyle As New PanelFormatStyle
        Public ReadOnly Property DarkCaptionFormatStyle As New PanelFormatStyle
        Public ReadOnly Property TabStateStyles As New PanelTabStateStyles
    End Class

    Public Class TabbedMdiSettings
        ''' <summary>
        ''' Only stored in this stub: no MDI child form is shown as a tab here, whereas Janus uses
        ''' these settings for its tabbed MDI.
        ''' </summary>
        Public Property AllowDrag As Boolean
        Public Property MaxTabSize As Integer
        Public Property ShowCloseButton As Boolean
        Public Property TabCaptionTrimming As StringTrimming
        Public Property UseFormIcons As Boolean
    End Class

    Public Class UIPanelCollection
        Inherits Collection(Of UIPanelBase)

        Private ReadOnly mManager As UIPanelManager
        Private ReadOnly mGroup As UIPanelGroup
        Friend Sub New(manager As UIPanelManager, group As UIPanelGroup)
            mManager = manager
            mGroup = group
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As UIPanelBase)
            MyBase.InsertItem(index, item)
            item.ParentGroup = mGroup
            If mGroup IsNot Nothing Then
                item.SetManager(mGroup.Manager)
                mGroup.Relayout()
            Else
                item.SetManager(mManager)
            End If
        End Sub
    End Class

    ''' <summary>A docking panel: an optional caption bar (text and close button) over its body.</summary>
    Public MustInherit Class UIPanelBase
        Inherits Panel
        Implements ISupportInitialize

        Private mClosed As Boolean
        Private ReadOnly mCaption As New Panel() With {.Dock = DockStyle.Top, .Height = 22, .Visible = False}
        Private ReadOnly mCaptionLabel As New Label() With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft, .AutoEllipsis = True}
        Private ReadOnly mCloseButton As New Button() With {.Dock = DockStyle.Right, .Width = 22, .Text = "×", .FlatStyle = FlatStyle.Flat, .TabStop = False}
        Friend ReadOnly Body As New Panel() With {.Dock = DockStyle.Fill}
        Friend Manager As UIPanelManager
        Friend ParentGroup As UIPanelGroup
        ''' <summary>Share of the parent group's space, from the dock info.</summary>
        Friend Weight As Integer = 100

        Public Sub New()
            mCloseButton.FlatAppearance.BorderSize = 0
            mCaption.Controls.Add(mCaptionLabel)
            mCaption.Controls.Add(mCloseButton)
            Controls.Add(Body)
            Controls.Add(mCaption)
            AddHandler mCloseButton.Click, Sub() Closed = True
        End Sub

        Public Property Id As Guid
        ''' <summary>
        ''' ImageKey is not drawn. Captions and tab buttons here show text only, whatever ImageKey
        ''' or the group's CaptionDisplayMode says, where Janus can show the panel's image.
        ''' </summary>
        Public Property ImageKey As String
        Public Property AllowPanelDrag As InheritableBoolean
        Public Property AllowPanelDrop As InheritableBoolean
        ''' <summary>
        ''' AllowResize is ignored in this stub. Splitters inside a tiled group move whatever its
        ''' value, and a top-level panel gets no resize edge at all. Janus lets the user drag a
        ''' docked panel's edge unless resizing is turned off.
        ''' </summary>
        Public Property AllowResize As InheritableBoolean
        Public Property AutoHideButtonVisible As InheritableBoolean
        Public Property BorderPanel As InheritableBoolean
        ''' <summary>
        ''' No handler reads CaptionDoubleClickAction, so double-clicking a caption does nothing in
        ''' this stub. In Janus, the double-click hides the panel or maximizes the group, as the
        ''' value says.
        ''' </summary>
        Public Property CaptionDoubleClickAction As CaptionDoubleClickAction

        Private mCaptionVisible As InheritableBoolean
        Public Property CaptionVisible As InheritableBoolean
            Get
                Return mCaptionVisible
            End Get
            Set(value As InheritableBoolean)
                mCaptionVisible = value
                UpdateCaption()
            End Set
        End Property

        Private mCloseButtonVisible As InheritableBoolean
        Public Property CloseButtonVisible As InheritableBoolean
            Get
                Return mCloseButtonVisible
            End Get
            Set(value As InheritableBoolean)
                mCloseButtonVisible = value
                UpdateCaption()
            End Set
        End Property

        ''' <summary>A closed panel is hidden; its group shows the others.</summary>
        Public Property Closed As Boolean
            Get
                Return mClosed
            End Get
            Set(value As Boolean)
                If mClosed = value Then Return
                mClosed = value
                If ParentGroup Is Nothing Then
                    Visible = Not value
                Else
                    ParentGroup.ChildClosedChanged(Me)
                End If
                If Manager IsNot Nothing Then Manager.OnPanelClosedChanged(Me)
            End Set
        End Property

        Friend Overridable Sub SetManager(manager As UIPanelManager)
            Me.Manager = manager
            UpdateCaption()
        End Sub

        Friend Overridable ReadOnly Property CaptionText As String
            Get
                Return Text
            End Get
        End Property

        Friend Sub UpdateCaption()
            Dim settings As PanelSettings = If(Manager Is Nothing, Nothing, Manager.DefaultPanelSettings)
            Dim inTabs As Boolean = ParentGroup IsNot Nothing AndAlso ParentGroup.IsTabbed
            Dim shown As Boolean = Not inTabs AndAlso mCaptionVisible <> InheritableBoolean.False AndAlso
                (mCaptionVisible = InheritableBoolean.True OrElse settings Is Nothing OrElse settings.CaptionVisible)
            Dim closable As Boolean = ParentGroup Is Nothing AndAlso mCloseButtonVisible <> InheritableBoolean.False AndAlso
                (mCloseButtonVisible = InheritableBoolean.True OrElse settings Is Nothing OrElse settings.CloseButtonVisible)
            mCaption.Visible = shown AndAlso (closable OrElse CaptionText <> "")
            mCaptionLabel.Text = CaptionText
            mCloseButton.Visible = closable
            If settings IsNot Nothing AndAlso settings.CaptionFormatStyle.Font IsNot Nothing Then mCaptionLabel.Font = settings.CaptionFormatStyle.Font
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            UpdateCaption()
            If ParentGroup IsNot Nothing Then ParentGroup.ChildTextChanged()
        End Sub

        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            MyBase.OnEnabledChanged(e)
            If ParentGroup IsNot Nothing Then ParentGroup.ChildTextChanged()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UIPanelInnerContainer
        Inherits Panel
    End Class

    Public Class UIPanel
        Inherits UIPanelBase

        Private mInner As UIPanelInnerContainer

        Public Property CaptionStyle As PanelCaptionStyle
        Public Property InnerAreaStyle As PanelInnerAreaStyle

        ''' <summary>The container whose controls the panel shows.</summary>
        Public Property InnerContainer As UIPanelInnerContainer
            Get
                Return mInner
            End Get
            Set(value As UIPanelInnerContainer)
                If mInner IsNot Nothing Then Body.Controls.Remove(mInner)
                mInner = value
                If value IsNot Nothing Then
                    value.Dock = DockStyle.Fill
                    Body.Controls.Add(value)
                End If
            End Set
        End Property
    End Class

    Public Class UIPanelGroup
        Inherits UIPanelBase

        Private mStyle As PanelGroupStyle
        Private mSelected As UIPanelBase
        Private ReadOnly mTabs As New ToolStrip() With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Top}

        Public Sub New()
            Panels = New UIPanelCollection(Nothing, Me)
        End Sub

        Public ReadOnly Property Panels As UIPanelCollection
        Public Property StaticGroup As Boolean
        Public Property CaptionDisplayMode As PanelCaptionDisplayMode
        Public Property ImageAlignment As PanelImageAlignment
        Public Property InfoTextAlignment As PanelTextAlignment
        Public Property TabAlignment As TabAlignment

        Public Property GroupStyle As PanelGroupStyle
            Get
                Return mStyle
            End Get
            Set(value As PanelGroupStyle)
                If mStyle = value Then Return
                mStyle = value
                Relayout()
            End Set
        End Property

        ''' <summary>Setting it raises the manager's GroupSelectedPanelChanging (which may cancel) and GroupSelectedPanelChanged.</summary>
        Public Property SelectedPanel As UIPanelBase
            Get
                Return mSelected
            End Get
            Set(value As UIPanelBase)
                If value Is mSelected Then Return
                If Manager IsNot Nothing AndAlso Not Manager.OnGroupSelectedPanelChanging() Then Return
                mSelected = value
                If IsTabbed Then ShowSelected()
                If Manager IsNot Nothing Then Manager.OnGroupSelectedPanelChanged(value)
            End Set
        End Property

        Friend ReadOnly Property IsTabbed As Boolean
            Get
                Return mStyle = PanelGroupStyle.Tab OrElse mStyle = PanelGroupStyle.Tabs OrElse mStyle = PanelGroupStyle.Tabbed
            End Get
        End Property

        Friend Overrides ReadOnly Property CaptionText As String
            Get
                Return If(IsTabbed AndAlso mSelected IsNot Nothing AndAlso Text = "", mSelected.Text, Text)
            End Get
        End Property

        Friend Overrides Sub SetManager(manager As UIPanelManager)
            MyBase.SetManager(manager)
            For Each p As UIPanelBase In Panels
                p.SetManager(manager)
            Next
        End Sub

        Friend Sub ChildClosedChanged(child As UIPanelBase)
            Dim reselect As Boolean = child.Closed AndAlso child Is mSelected
            If reselect Then mSelected = Panels.FirstOrDefault(Function(p) Not p.Closed)
            If IsTabbed Then ShowSelected() Else Relayout()
            If reselect AndAlso Manager IsNot Nothing AndAlso mSelected IsNot Nothing Then Manager.OnGroupSelectedPanelChanged(mSelected)
        End Sub

        Friend Sub ChildTextChanged()
            If IsTabbed Then ShowSelected()
        End Sub

        ''' <summary>Tab buttons for the open panels; only the selected panel is visible.</summary>
        Private Sub ShowSelected()
            If mSelected Is Nothing OrElse mSelected.Closed Then mSelected = Panels.FirstOrDefault(Function(p) Not p.Closed)
            mTabs.Items.Clear()
            For Each p As UIPanelBase In Panels
                Dim panel As UIPanelBase = p
                p.Visible = p Is mSelected
                If p.Closed Then Continue For
                Dim tab As New ToolStripButton(If(p.Text = "", p.Name, p.Text)) With {.Checked = p Is mSelected, .Enabled = p.Enabled}
                AddHandler tab.Click, Sub() SelectedPanel = panel
                mTabs.Items.Add(tab)
            Next
            UpdateCaption()
        End Sub

        ''' <summary>
        ''' Puts the panels into the body: as tabs (only the selected one shown) or as tiles in split
        ''' containers. Closed panels stay in the body hidden, so their controls keep their bindings.
        ''' </summary>
        Friend Sub Relayout()
            Dim open As List(Of UIPanelBase) = Panels.Where(Function(p) Not p.Closed).ToList()
            Dim old As Control() = Body.Controls.Cast(Of Control).ToArray()
            For Each p As UIPanelBase In Panels
                If p.Parent IsNot Nothing Then p.Parent.Controls.Remove(p)
                p.UpdateCaption()
            Next
            Body.Controls.Clear()
            For Each c As Control In old
                If TypeOf c Is SplitContainer Then c.Dispose()
            Next
            If IsTabbed Then
                For Each p As UIPanelBase In Panels
                    p.Dock = DockStyle.Fill
                    Body.Controls.Add(p)
                Next
                Body.Controls.Add(mTabs)
                ShowSelected()
            Else
                If open.Count > 0 Then Body.Controls.Add(Tiles(open, If(mStyle = PanelGroupStyle.Vertical OrElse mStyle = PanelGroupStyle.VerticalTiles, Orientation.Vertical, Orientation.Horizontal)))
                For Each p As UIPanelBase In Panels
                    p.Visible = Not p.Closed
                    If p.Closed Then Body.Controls.Add(p)
                Next
            End If
            UpdateCaption()
        End Sub

        Private Function Tiles(panels As List(Of UIPanelBase), direction As Orientation) As Control
            panels(0).Dock = DockStyle.Fill
            If panels.Count = 1 Then Return panels(0)
            Dim rest As List(Of UIPanelBase) = panels.Skip(1).ToList()
            Dim split As New SplitContainer() With {.Dock = DockStyle.Fill, .Orientation = direction, .Panel1MinSize = 0, .Panel2MinSize = 0}
            split.Panel1.Controls.Add(panels(0))
            split.Panel2.Controls.Add(Tiles(rest, direction))
            Dim first As UIPanelBase = panels(0)
            Dim place As Action = Sub()
                                      Dim total As Integer = If(direction = Orientation.Vertical, split.Width, split.Height) - split.SplitterWidth
                                      Dim share As Double = Math.Max(first.Weight, 1) / Math.Max(first.Weight + rest.Sum(Function(p) Math.Max(p.Weight, 1)), 1)
                                      Try
                                          If total > 2 Then split.SplitterDistance = Math.Max(1, Math.Min(total - 1, CInt(total * share)))
                                      Catch ex As Exception
                                      End Try
                                  End Sub
            AddHandler split.SizeChanged, Sub() place()
            place()
            AddHandler split.SplitterMoved, Sub()
                                                Dim total As Integer = If(direction = Orientation.Vertical, split.Width, split.Height) - split.SplitterWidth
                                                Dim restWeight As Integer = rest.Sum(Function(p) Math.Max(p.Weight, 1))
                                                If total > split.SplitterDistance Then first.Weight = CInt(restWeight * split.SplitterDistance / (total - split.SplitterDistance))
                                            End Sub
            Return split
        End Function
    End Class

    ''' <summary>Scrolls one child control that needs at least MinSize.</summary>
    Public Class UIPager
        Inherits Panel

        Private mChild As Control

        Public Sub New()
            AutoScroll = True
        End Sub

        Public Property Office2007ColorScheme As Office2007ColorScheme
        Public Property VisualStyleManager As Janus.Windows.Common.VisualStyleManager
        Public Property ScrollMode As ScrollMode

        Public Property MinSize As Size
            Get
                Return AutoScrollMinSize
            End Get
            Set(value As Size)
                AutoScrollMinSize = value
            End Set
        End Property

        Public Property ChildControl As Control
            Get
                Return mChild
            End Get
            Set(value As Control)
                If mChild IsNot Nothing Then Controls.Remove(mChild)
                mChild = value
                If value IsNot Nothing Then
                    value.Dock = DockStyle.Fill
                    Controls.Add(value)
                End If
            End Set
        End Property
    End Class

    Public Class UIPanelManager
        Inherits Component
        Implements ISupportInitialize

        Private mInitializing As Boolean

        Public Sub New(container As IContainer)
            container.Add(Me)
            Panels = New UIPanelCollection(Me, Nothing)
        End Sub

        Public Event PanelClosedChanged(sender As Object, e As PanelActionEventArgs)
        Public Event GroupSelectedPanelChanging(sender As Object, e As GroupSelectedPanelChangingEventArgs)
        Public Event GroupSelectedPanelChanged(sender As Object, e As GroupSelectedPanelChangedEventArgs)

        ''' <summary>The top-level panels.</summary>
        Public ReadOnly Property Panels As UIPanelCollection
        Public ReadOnly Property DefaultPanelSettings As New PanelSettings
        Public ReadOnly Property TabbedMdiSettings As New TabbedMdiSettings
        Public Property ContainerControl As Control
        Public Property ImageList As ImageList
        Public Property LargeImageList As ImageList
        Public Property Office2007ColorScheme As Office2007ColorScheme
        ''' <summary>
        ''' Only stored in this stub. Tiled groups keep the SplitContainer's default splitter width,
        ''' unlike Janus, whose splitters between panels take this size.
        ''' </summary>
        Public Property SplitterSize As Integer
        Public Property VisualStyle As PanelVisualStyle

        Friend Sub OnPanelClosedChanged(panel As UIPanelBase)
            RaiseEvent PanelClosedChanged(Me, New PanelActionEventArgs(panel))
        End Sub

        Friend Function OnGroupSelectedPanelChanging() As Boolean
            Dim e As New GroupSelectedPanelChangingEventArgs()
            RaiseEvent GroupSelectedPanelChanging(Me, e)
            Return Not e.Cancel
        End Function

        Friend Sub OnGroupSelectedPanelChanged(panel As UIPanelBase)
            RaiseEvent GroupSelectedPanelChanged(Me, New GroupSelectedPanelChangedEventArgs(panel))
        End Sub

        Private Iterator Function AllPanels(list As IEnumerable(Of UIPanelBase)) As IEnumerable(Of UIPanelBase)
            For Each p As UIPanelBase In list
                Yield p
                If TypeOf p Is UIPanelGroup Then
                    For Each c As UIPanelBase In AllPanels(DirectCast(p, UIPanelGroup).Panels)
                        Yield c
                    Next
                End If
            Next
        End Function

        Private Function Find(id As Guid) As UIPanelBase
            Return AllPanels(Panels).FirstOrDefault(Function(p) p.Id = id)
        End Function

        Public Sub BeginPanelInfo()
        End Sub

        ''' <summary>A top-level panel (or group) docked at a side with its size.</summary>
        Public Sub AddDockPanelInfo(id As Guid, dock As PanelDockStyle, size As Size, visible As Boolean)
            ' None of the dock-info overloads uses the visible argument, so a panel listed as not
            ' visible still opens here. Janus applies it to the panel's initial shown state.
            Dim p As UIPanelBase = Find(id)
            If p Is Nothing Then Return
            p.Dock = CType([Enum].Parse(GetType(DockStyle), dock.ToString()), DockStyle)
            p.Size = size
        End Sub

        Public Sub AddDockPanelInfo(id As Guid, groupStyle As PanelGroupStyle, dock As PanelDockStyle, staticGroup As Boolean, size As Size, visible As Boolean)
            AddDockPanelInfo(id, dock, size, visible)
            Dim g As UIPanelGroup = TryCast(Find(id), UIPanelGroup)
            If g IsNot Nothing Then g.GroupStyle = groupStyle
        End Sub

        ''' <summary>A panel inside a group, with its share of the group's space.</summary>
        Public Sub AddDockPanelInfo(id As Guid, parentId As Guid, size As Integer, visible As Boolean)
            Dim p As UIPanelBase = Find(id)
            If p IsNot Nothing AndAlso size > 0 Then p.Weight = size
        End Sub

        Public Sub AddDockPanelInfo(id As Guid, parentId As Guid, groupStyle As PanelGroupStyle, staticGroup As Boolean, size As Integer, visible As Boolean)
            AddDockPanelInfo(id, parentId, size, visible)
            Dim g As UIPanelGroup = TryCast(Find(id), UIPanelGroup)
            If g IsNot Nothing Then g.GroupStyle = groupStyle
        End Sub

        ''' <summary>Floating is not offered: panels stay docked.</summary>
        Public Sub AddFloatingPanelInfo(id As Guid, location As Point, size As Size, visible As Boolean)
        End Sub

        Public Sub AddFloatingPanelInfo(id As Guid, groupStyle As PanelGroupStyle, staticGroup As Boolean, location As Point, size As Size, visible As Boolean)
        End Sub

        Public Sub EndPanelInfo()
            If Not mInitializing Then DockPanels()
        End Sub

        ''' <summary>Top-level panels that no control holds yet go into the container, Fill ones in front.</summary>
        Private Sub DockPanels()
            If ContainerControl Is Nothing Then Return
            For Each p As UIPanelBase In Panels
                If p.Parent Is Nothing Then
                    ContainerControl.Controls.Add(p)
                    If p.Dock = DockStyle.Fill Then p.BringToFront() Else p.SendToBack()
                End If
            Next
        End Sub

        ''' <summary>Writes each panel's Id, Closed, size share, size and a group's selected panel.</summary>
        Public Sub SaveLayoutFile(stream As Stream)
            Using w As New StreamWriter(stream, System.Text.Encoding.UTF8, 1024, True)
                For Each p As UIPanelBase In AllPanels(Panels)
                    Dim g As UIPanelGroup = TryCast(p, UIPanelGroup)
                    Dim selected As String = If(g IsNot Nothing AndAlso g.SelectedPanel IsNot Nothing, g.SelectedPanel.Id.ToString(), "")
                    w.WriteLine(String.Join(";", p.Id, p.Closed, p.Weight, p.Width, p.Height, selected))
                Next
            End Using
        End Sub

        ''' <summary>Reads back what SaveLayoutFile wrote; panels not named keep their state.</summary>
        Public Sub LoadLayoutFile(stream As Stream)
            Dim lines As New List(Of String())
            Using r As New StreamReader(stream, System.Text.Encoding.UTF8, True, 1024, True)
                Do While r.Peek() >= 0
                    Dim f As String() = r.ReadLine().Split(";"c)
                    If f.Length = 6 Then lines.Add(f)
                Loop
            End Using
            For Each f As String() In lines
                Dim p As UIPanelBase = Find(New Guid(f(0)))
                If p Is Nothing Then Continue For
                p.Weight = CInt(f(2))
                If p.ParentGroup Is Nothing AndAlso (p.Dock = DockStyle.Left OrElse p.Dock = DockStyle.Right) Then p.Width = CInt(f(3))
                If p.ParentGroup Is Nothing AndAlso (p.Dock = DockStyle.Top OrElse p.Dock = DockStyle.Bottom) Then p.Height = CInt(f(4))
                p.Closed = CBool(f(1))
            Next
            For Each f As String() In lines
                Dim g As UIPanelGroup = TryCast(Find(New Guid(f(0))), UIPanelGroup)
                If g IsNot Nothing AndAlso f(5) <> "" Then
                    Dim s As UIPanelBase = Find(New Guid(f(5)))
                    If s IsNot Nothing AndAlso Not s.Closed Then g.SelectedPanel = s
                End If
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInitializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInitializing = False
            DockPanels()
        End Sub
    End Class

End Namespace
