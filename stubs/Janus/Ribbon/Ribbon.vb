' Stand-in for the Janus WinForms control suite (Janus.Windows.Ribbon): the ribbon is two ToolStrips
' (application menu, quick access commands and tab buttons; then the selected tab's groups), the
' status bar a StatusStrip. MergeRibbon shows a view's ribbon in this one: its tabs are added, and
' the groups of a tab whose Key matches one of ours join that tab. A command raises CommandClick on
' the ribbon it was defined in. OfficeFormAdorner and the colour settings do nothing.
Imports System.Collections.ObjectModel
Imports System.IO
Imports Janus.Windows.Common

Namespace Janus.Windows.Ribbon

    Public Class RibbonGroup
        Inherits Component
        Implements IImageListProvider

        Private mVisible As Boolean = True
        Friend Tab As RibbonTab

        Public Property Key As String = ""
        Public Property Name As String
        Public Property Text As String = ""
        Public Property ItemsSpace As Integer
        Public ReadOnly Property Commands As New CommandCollection
        Public ReadOnly Property SuperTipSettings As New SuperTipSettings
        Public ReadOnly Property DialogButtonSuperTipSettings As New SuperTipSettings

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value
                Ribbon.StructureChanged()
            End Set
        End Property
    End Class

    Public Class RibbonGroupCollection
        Inherits Collection(Of RibbonGroup)

        Private ReadOnly mTab As RibbonTab
        Friend Sub New(tab As RibbonTab)
            mTab = tab
        End Sub

        Public Sub AddRange(groups As RibbonGroup())
            For Each g As RibbonGroup In groups
                Add(g)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As RibbonGroup)
            item.Tab = mTab
            MyBase.InsertItem(index, item)
            Ribbon.StructureChanged()
        End Sub
    End Class

    Public Class RibbonTab
        Inherits Component

        Private mVisible As Boolean = True
        Private mEnabled As Boolean = True
        Friend Ribbon As Ribbon

        Public Sub New()
            Groups = New RibbonGroupCollection(Me)
        End Sub

        Public ReadOnly Property Groups As RibbonGroupCollection
        Public Property Key As String = ""
        Public Property Name As String
        Public Property Text As String = ""
        Public Property KeyTip As String

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value
                Janus.Windows.Ribbon.Ribbon.StructureChanged()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return mEnabled
            End Get
            Set(value As Boolean)
                mEnabled = value
                Janus.Windows.Ribbon.Ribbon.StructureChanged()
            End Set
        End Property

        ''' <summary>True when the ribbon showing this tab has it selected; setting it selects it there.</summary>
        Public Property Selected As Boolean
            Get
                Return Ribbon IsNot Nothing AndAlso Ribbon.Shown.SelectedTab Is Ribbon.Shown.DisplayTab(Me)
            End Get
            Set(value As Boolean)
                If value AndAlso Ribbon IsNot Nothing Then Ribbon.Shown.SelectedTab = Ribbon.Shown.DisplayTab(Me)
            End Set
        End Property
    End Class

    Public Class RibbonTabCollection
        Inherits Collection(Of RibbonTab)

        Private ReadOnly mRibbon As Ribbon
        Friend Sub New(ribbon As Ribbon)
            mRibbon = ribbon
        End Sub

        Public Sub AddRange(tabs As RibbonTab())
            For Each t As RibbonTab In tabs
                Add(t)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As RibbonTab)
            item.Ribbon = mRibbon
            MyBase.InsertItem(index, item)
            Ribbon.StructureChanged()
        End Sub
    End Class

    ''' <summary>The application menu: left commands, then right commands, then bottom commands.</summary>
    Public Class ControlBoxMenu
        Implements IImageListProvider

        Public ReadOnly Property LeftCommands As New CommandCollection
        Public ReadOnly Property RightCommands As New CommandCollection
        Public ReadOnly Property BottomCommands As New CommandCollection
        Public ReadOnly Property SuperTipSettings As New SuperTipSettings
    End Class

    Public Class Ribbon
        Inherits Panel
        Implements ISupportInitialize

        ''' <summary>Raised when any ribbon's tabs, groups or command lists change; each shown ribbon rebuilds once.</summary>
        Friend Shared Event Rebuilding()

        Friend Shared Sub StructureChanged()
            RaiseEvent Rebuilding()
        End Sub

        Private ReadOnly mTop As New ToolStrip() With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Top}
        Private ReadOnly mGroups As New ToolStrip() With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Top}
        Private ReadOnly mCreated As New List(Of Tuple(Of CommandBase, ToolStripItem))
        Private ReadOnly mFilter As ShortcutFilter
        Private mSelected As RibbonTab
        Private mMinimized As Boolean
        Private mPending As Boolean
        Private mMerged As Ribbon
        Private mParent As Ribbon

        Public Sub New()
            Tabs = New RibbonTabCollection(Me)
            Dock = DockStyle.Top
            Controls.Add(mGroups)
            Controls.Add(mTop)
            AddHandler Rebuilding, AddressOf StructureDirty
            mFilter = New ShortcutFilter(Me)
        End Sub

        Public Event CommandClick As CommandEventHandler

        Public ReadOnly Property Tabs As RibbonTabCollection
        Public ReadOnly Property ControlBoxMenu As New ControlBoxMenu
        Public ReadOnly Property QuickAccessCommands As New CommandCollection
        ''' <summary>
        ''' The supertip component and every SuperTipSettings in this stub are created but never
        ''' shown, unlike Janus, which shows a group's or command's supertip on hover.
        ''' </summary>
        Public ReadOnly Property SuperTipComponent As New JanusSuperTip
        Public Property ApplicationName As String = ""
        ''' <summary>
        ''' HandlesTitleBar, ShowCaptionBar and ShowCustomizeButton are only stored in this stub and
        ''' change nothing shown, unlike Janus, where they control the form's title bar, the caption
        ''' bar and the customize button.
        ''' </summary>
        Public Property HandlesTitleBar As Boolean
        Public Property ImageList As ImageList
        Public Property LargeImageList As ImageList
        ''' <summary>
        ''' Office2007ColorScheme is stored here but never read, so the ribbon keeps the default
        ''' ToolStrip look, unlike Janus, where the scheme sets the ribbon's colours.
        ''' </summary>
        Public Property Office2007ColorScheme As Office2007ColorScheme
        Public Property ShowCaptionBar As Boolean
        Public Property ShowCustomizeButton As Boolean

        ''' <summary>A minimized ribbon shows only its tab buttons; a tab's groups then drop down when it is clicked.</summary>
        Public Property Minimized As Boolean
            Get
                Return mMinimized
            End Get
            Set(value As Boolean)
                mMinimized = value
                StructureDirty()
            End Set
        End Property

        Public Property SelectedTab As RibbonTab
            Get
                Return mSelected
            End Get
            Set(value As RibbonTab)
                mSelected = value
                StructureDirty()
            End Set
        End Property

        ''' <summary>The ribbon that shows this one: the one it is merged into, or itself.</summary>
        Friend ReadOnly Property Shown As Ribbon
            Get
                Return If(mParent, Me)
            End Get
        End Property

        Friend Sub OnCommandClick(command As CommandBase)
            RaiseEvent CommandClick(Me, New CommandEventArgs(command))
        End Sub

        Public Sub MergeRibbon(ribbon As Ribbon)
            UnmergeRibbon()
            If ribbon Is Nothing OrElse ribbon Is Me Then Return
            mMerged = ribbon
            ribbon.mParent = Me
            ribbon.Visible = False
            StructureDirty()
        End Sub

        Public Sub UnmergeRibbon()
            If mMerged Is Nothing Then Return
            If mSelected IsNot Nothing AndAlso mSelected.Ribbon Is mMerged Then mSelected = Nothing
            mMerged.mParent = Nothing
            If Not mMerged.IsDisposed Then
                mMerged.Visible = True
                mMerged.StructureDirty()
            End If
            mMerged = Nothing
            StructureDirty()
        End Sub

        ''' <summary>Our visible tabs, then the merged ribbon's visible tabs whose Key none of ours has.</summary>
        Friend Function DisplayTabs() As List(Of RibbonTab)
            Dim list As List(Of RibbonTab) = Tabs.Where(Function(t) t.Visible).ToList()
            If mMerged IsNot Nothing Then
                list.AddRange(mMerged.Tabs.Where(Function(t) t.Visible AndAlso Not Tabs.Any(Function(o) o.Key = t.Key)))
            End If
            Return list
        End Function

        ''' <summary>The tab that shows the given tab's groups here.</summary>
        Friend Function DisplayTab(tab As RibbonTab) As RibbonTab
            If tab.Ribbon Is Me Then Return tab
            Return If(Tabs.FirstOrDefault(Function(o) o.Key = tab.Key), tab)
        End Function

        Private Function Groups(tab As RibbonTab) As IEnumerable(Of RibbonGroup)
            Dim list As IEnumerable(Of RibbonGroup) = tab.Groups
            If tab.Ribbon Is Me AndAlso mMerged IsNot Nothing Then
                For Each t As RibbonTab In mMerged.Tabs.Where(Function(m) m.Visible AndAlso m.Key = tab.Key)
                    list = list.Concat(t.Groups)
                Next
            End If
            Return list.Where(Function(g) g.Visible)
        End Function

        Private Function Context(r As Ribbon) As RenderContext
            Return New RenderContext(r, If(r.ImageList, ImageList), If(r.LargeImageList, LargeImageList), mCreated)
        End Function

        Private Sub StructureDirty()
            If mPending OrElse mParent IsNot Nothing OrElse IsDisposed Then Return
            If IsHandleCreated Then
                mPending = True
                BeginInvoke(New MethodInvoker(AddressOf Rebuild))
            End If
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            Application.AddMessageFilter(mFilter)
            Rebuild()
        End Sub

        Protected Overrides Sub OnHandleDestroyed(e As EventArgs)
            Application.RemoveMessageFilter(mFilter)
            MyBase.OnHandleDestroyed(e)
        End Sub

        Private Sub Rebuild()
            mPending = False
            If IsDisposed Then Return
            RenderContext.Release(mCreated)
            mTop.Items.Clear()
            mGroups.Items.Clear()
            Dim own As RenderContext = Context(Me)

            Dim menu As New ToolStripDropDownButton(If(ApplicationName <> "", ApplicationName, "Menú"))
            For Each list As CommandCollection In {ControlBoxMenu.LeftCommands, ControlBoxMenu.RightCommands, ControlBoxMenu.BottomCommands}
                If list.Count > 0 AndAlso menu.DropDownItems.Count > 0 Then menu.DropDownItems.Add(New ToolStripSeparator())
                For Each c As CommandBase In list
                    menu.DropDownItems.Add(c.Render(own, ItemKind.Menu))
                Next
            Next
            mTop.Items.Add(menu)
            For Each c As CommandBase In QuickAccessCommands
                mTop.Items.Add(c.Render(own, ItemKind.Strip))
            Next
            mTop.Items.Add(New ToolStripSeparator())

            Dim shownTabs As List(Of RibbonTab) = DisplayTabs()
            If mSelected Is Nothing OrElse Not shownTabs.Contains(mSelected) Then mSelected = shownTabs.FirstOrDefault()
            For Each t As RibbonTab In shownTabs
                Dim tab As RibbonTab = t
                Dim button As New ToolStripButton(If(t.Text <> "", t.Text, t.Key)) With {.Checked = t Is mSelected AndAlso Not mMinimized, .Enabled = t.Enabled}
                AddHandler button.Click, Sub() TabClicked(tab, button)
                mTop.Items.Add(button)
            Next

            If mSelected IsNot Nothing AndAlso mSelected.Enabled Then AddGroups(mGroups.Items, mSelected)
            mGroups.Visible = Not mMinimized
            Height = mTop.PreferredSize.Height + If(mMinimized, 0, mGroups.PreferredSize.Height)
        End Sub

        Private Sub AddGroups(items As ToolStripItemCollection, tab As RibbonTab)
            For Each g As RibbonGroup In Groups(tab)
                If items.Count > 0 Then items.Add(New ToolStripSeparator())
                If g.Text <> "" Then items.Add(New ToolStripLabel(g.Text) With {.ForeColor = SystemColors.GrayText})
                Dim ctx As RenderContext = Context(g.Tab.Ribbon)
                For Each c As CommandBase In g.Commands
                    items.Add(c.Render(ctx, ItemKind.Strip))
                Next
            Next
        End Sub

        Private Sub TabClicked(tab As RibbonTab, button As ToolStripButton)
            If Not mMinimized Then
                SelectedTab = tab
                Return
            End If
            mSelected = tab
            Dim popup As New ToolStripDropDown() With {.LayoutStyle = ToolStripLayoutStyle.HorizontalStackWithOverflow}
            AddGroups(popup.Items, tab)
            If popup.Items.Count > 0 Then popup.Show(Me, New Point(0, mTop.Bottom))
        End Sub

        ''' <summary>The button commands of the menu, the quick access bar and the shown tabs, with the ribbon each belongs to.</summary>
        Private Iterator Function ShortcutCommands() As IEnumerable(Of Tuple(Of ButtonCommand, Ribbon))
            Dim lists As New List(Of Tuple(Of IEnumerable(Of CommandBase), Ribbon))
            For Each l As CommandCollection In {ControlBoxMenu.LeftCommands, ControlBoxMenu.RightCommands, ControlBoxMenu.BottomCommands, QuickAccessCommands}
                lists.Add(Tuple.Create(Of IEnumerable(Of CommandBase), Ribbon)(l, Me))
            Next
            For Each t As RibbonTab In DisplayTabs().Where(Function(x) x.Enabled)
                For Each g As RibbonGroup In Groups(t)
                    lists.Add(Tuple.Create(Of IEnumerable(Of CommandBase), Ribbon)(g.Commands, g.Tab.Ribbon))
                Next
            Next
            For Each l As Tuple(Of IEnumerable(Of CommandBase), Ribbon) In lists
                For Each c As CommandBase In l.Item1
                    If TypeOf c Is DropDownCommand Then
                        For Each d As ButtonCommand In DirectCast(c, DropDownCommand).Commands.OfType(Of ButtonCommand)()
                            Yield Tuple.Create(d, l.Item2)
                        Next
                    ElseIf TypeOf c Is ButtonCommand Then
                        Yield Tuple.Create(DirectCast(c, ButtonCommand), l.Item2)
                    End If
                Next
            Next
        End Function

        ''' <summary>Runs the visible, enabled button command whose Shortcut is the key pressed in this ribbon's form.</summary>
        Private Function ProcessShortcut(pressed As Keys, target As IntPtr) As Boolean
            Dim owner As Form = FindForm()
            Dim focused As Control = Control.FromChildHandle(target)
            If Not Visible OrElse mParent IsNot Nothing OrElse owner Is Nothing OrElse focused Is Nothing OrElse focused.FindForm() IsNot owner Then Return False
            For Each t As Tuple(Of ButtonCommand, Ribbon) In ShortcutCommands().ToArray()
                Dim b As ButtonCommand = t.Item1
                If b.Shortcut <> Shortcut.None AndAlso CType(b.Shortcut, Keys) = pressed AndAlso b.Visible AndAlso b.Enabled Then
                    b.PerformClick(t.Item2)
                    Return True
                End If
            Next
            Return False
        End Function

        Private Class ShortcutFilter
            Implements IMessageFilter

            Private ReadOnly mRibbon As Ribbon
            Friend Sub New(ribbon As Ribbon)
                mRibbon = ribbon
            End Sub

            Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
                Const WM_KEYDOWN As Integer = &H100, WM_SYSKEYDOWN As Integer = &H104
                If m.Msg <> WM_KEYDOWN AndAlso m.Msg <> WM_SYSKEYDOWN Then Return False
                Return mRibbon.ProcessShortcut(CType(m.WParam.ToInt32() And &HFFFF, Keys) Or Control.ModifierKeys, m.HWnd)
            End Function
        End Class

        ''' <summary>Writes whether the ribbon is minimized and which tab is selected.</summary>
        Public Sub SaveLayoutFile(stream As Stream)
            Using w As New StreamWriter(stream, System.Text.Encoding.UTF8, 1024, True)
                w.WriteLine("Minimized=" & mMinimized.ToString())
                w.WriteLine("SelectedTab=" & If(mSelected Is Nothing OrElse mSelected.Ribbon IsNot Me, "", mSelected.Key))
            End Using
        End Sub

        Public Sub LoadLayoutFile(stream As Stream)
            Using r As New StreamReader(stream, System.Text.Encoding.UTF8, True, 1024, True)
                Do While r.Peek() >= 0
                    Dim f As String() = r.ReadLine().Split(New Char() {"="c}, 2)
                    If f.Length <> 2 Then Continue Do
                    Select Case f(0)
                        Case "Minimized" : Minimized = CBool(f(1))
                        Case "SelectedTab"
                            Dim t As RibbonTab = Tabs.FirstOrDefault(Function(x) x.Key = f(1))
                            If t IsNot Nothing Then SelectedTab = t
                    End Select
                Loop
            End Using
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                RemoveHandler Rebuilding, AddressOf StructureDirty
                RenderContext.Release(mCreated)
                SuperTipComponent.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Status bar: the left panel commands, then the right ones at the far side.</summary>
    Public Class RibbonStatusBar
        Inherits StatusStrip

        Private ReadOnly mCreated As New List(Of Tuple(Of CommandBase, ToolStripItem))
        Private mPending As Boolean

        Public Sub New()
            AddHandler Ribbon.Rebuilding, AddressOf StructureDirty
        End Sub

        Public ReadOnly Property LeftPanelCommands As New CommandCollection
        Public ReadOnly Property RightPanelCommands As New CommandCollection
        Public ReadOnly Property SuperTipComponent As New JanusSuperTip
        ''' <summary>
        ''' The status bar's colour settings are only stored here and leave the StatusStrip's look
        ''' unchanged, unlike Janus, where they set its colour scheme.
        ''' </summary>
        Public Property Office2007ColorScheme As Office2007ColorScheme
        Public Property Office2007CustomColor As Color
        Public Property UseCompatibleTextRendering As Boolean

        Public Property ShowToolTips As Boolean
            Get
                Return ShowItemToolTips
            End Get
            Set(value As Boolean)
                ShowItemToolTips = value
            End Set
        End Property

        Private Sub StructureDirty()
            If mPending OrElse IsDisposed OrElse Not IsHandleCreated Then Return
            mPending = True
            BeginInvoke(New MethodInvoker(AddressOf Rebuild))
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            Rebuild()
        End Sub

        Private Sub Rebuild()
            mPending = False
            If IsDisposed Then Return
            RenderContext.Release(mCreated)
            Items.Clear()
            Dim ctx As New RenderContext(Nothing, ImageList, Nothing, mCreated)
            For Each c As CommandBase In LeftPanelCommands
                Items.Add(c.Render(ctx, ItemKind.Status))
            Next
            Items.Add(New ToolStripStatusLabel() With {.Spring = True})
            For Each c As CommandBase In RightPanelCommands
                Items.Add(c.Render(ctx, ItemKind.Status))
            Next
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                RemoveHandler Ribbon.Rebuilding, AddressOf StructureDirty
                RenderContext.Release(mCreated)
                SuperTipComponent.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>
    ''' OfficeFormAdorner only adds itself to the container and leaves Form, DocumentName and the
    ''' colour settings unused, unlike Janus, which draws the assigned form's frame and title bar in
    ''' the Office style.
    ''' </summary>
    Public Class OfficeFormAdorner
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property DocumentName As String
        Public Property Form As Form
        Public Property Office2007ColorScheme As Office2007ColorScheme
        Public Property Office2007CustomColor As Color

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
