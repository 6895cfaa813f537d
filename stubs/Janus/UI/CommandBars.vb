' Stand-in for the Janus WinForms control suite (Janus.Windows.UI.CommandBars): command bars are
' ToolStrips in rebar panels, context menus are ContextMenuStrips. A command placed in a bar or menu
' is an instance of the manager's command with the same Key: it takes that command's text, state
' and sub-commands unless it sets its own. Clicks raise CommandClick with the clicked command.
Imports System.Collections.ObjectModel
Imports Janus.Windows.UI

Namespace Janus.Windows.UI.CommandBars

    Public Enum CommandStyle
        [Default]
        ImageAndText
    End Enum

    Public Enum CommandType
        Command
        Separator
        SeparatorCommand
    End Enum

    Public Class CommandEventArgs
        Inherits EventArgs
        Public Sub New(command As UICommand)
            Me.Command = command
        End Sub
        Public ReadOnly Property Command As UICommand
    End Class

    Public Delegate Sub CommandEventHandler(sender As Object, e As CommandEventArgs)

    Public Class UICommandCollection
        Inherits Collection(Of UICommand)

        Private ReadOnly mOwner As Object
        Friend Sub New(owner As Object)
            mOwner = owner
        End Sub

        Public Sub AddRange(commands As UICommand())
            For Each c As UICommand In commands
                Add(c)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As UICommand)
            item.Owner = mOwner
            MyBase.InsertItem(index, item)
            Changed()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            Changed()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Changed()
        End Sub

        Private Sub Changed()
            If TypeOf mOwner Is UICommandBar Then
                DirectCast(mOwner, UICommandBar).Rebuild()
            ElseIf TypeOf mOwner Is UICommand Then
                DirectCast(mOwner, UICommand).NotifyChanged()
            ElseIf TypeOf mOwner Is UICommandManager Then
                DirectCast(mOwner, UICommandManager).RefreshBars()
            End If
        End Sub
    End Class

    Public Class UICommand
        Inherits Component

        Private mText As String = ""
        Private mEnabled As InheritableBoolean = InheritableBoolean.Default
        Private mVisible As InheritableBoolean = InheritableBoolean.Default
        Private mImageIndex As Integer = -1
        Friend Owner As Object

        Public Sub New(key As String)
            Me.Key = key
            Commands = New UICommandCollection(Me)
        End Sub

        Public Property Key As String
        Public Property Name As String
        Public Property CommandStyle As CommandStyle
        Public Property CommandType As CommandType
        Public ReadOnly Property Commands As UICommandCollection

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(value As String)
                mText = value
                NotifyChanged()
            End Set
        End Property

        Public Property ImageIndex As Integer
            Get
                Return mImageIndex
            End Get
            Set(value As Integer)
                mImageIndex = value
                NotifyChanged()
            End Set
        End Property

        Public Property Enabled As InheritableBoolean
            Get
                Return mEnabled
            End Get
            Set(value As InheritableBoolean)
                mEnabled = value
                NotifyChanged()
            End Set
        End Property

        Public Property Visible As InheritableBoolean
            Get
                Return mVisible
            End Get
            Set(value As InheritableBoolean)
                mVisible = value
                NotifyChanged()
            End Set
        End Property

        ''' <summary>True unless this command, or the manager's command it stands for, is disabled.</summary>
        Public Property IsEnabled As Boolean
            Get
                If mEnabled <> InheritableBoolean.Default Then Return mEnabled = InheritableBoolean.True
                Dim m As UICommand = Master
                Return m Is Nothing OrElse m.IsEnabled
            End Get
            Set(value As Boolean)
                Enabled = If(value, InheritableBoolean.True, InheritableBoolean.False)
            End Set
        End Property

        Public Property IsVisible As Boolean
            Get
                If mVisible <> InheritableBoolean.Default Then Return mVisible = InheritableBoolean.True
                Dim m As UICommand = Master
                Return m Is Nothing OrElse m.IsVisible
            End Get
            Set(value As Boolean)
                Visible = If(value, InheritableBoolean.True, InheritableBoolean.False)
            End Set
        End Property

        Friend ReadOnly Property Manager As UICommandManager
            Get
                If TypeOf Owner Is UICommandManager Then Return DirectCast(Owner, UICommandManager)
                If TypeOf Owner Is UICommandBar Then Return DirectCast(Owner, UICommandBar).CommandManager
                If TypeOf Owner Is UIContextMenu Then Return DirectCast(Owner, UIContextMenu).CommandManager
                If TypeOf Owner Is UICommand Then Return DirectCast(Owner, UICommand).Manager
                Return Nothing
            End Get
        End Property

        ''' <summary>The manager's command with this Key, when this is an instance of it.</summary>
        Friend ReadOnly Property Master As UICommand
            Get
                Dim m As UICommandManager = Manager
                If m Is Nothing Then Return Nothing
                Return m.Commands.FirstOrDefault(Function(c) c IsNot Me AndAlso c.Key = Key)
            End Get
        End Property

        Friend ReadOnly Property IsSeparator As Boolean
            Get
                Return CommandType = CommandType.Separator OrElse CommandType = CommandType.SeparatorCommand
            End Get
        End Property

        Friend ReadOnly Property DisplayText As String
            Get
                If mText <> "" Then Return mText
                Dim m As UICommand = Master
                If m IsNot Nothing AndAlso m.Text <> "" Then Return m.Text
                Return Key
            End Get
        End Property

        Friend ReadOnly Property SubCommands As UICommandCollection
            Get
                Dim m As UICommand = Master
                If Commands.Count = 0 AndAlso m IsNot Nothing Then Return m.Commands
                Return Commands
            End Get
        End Property

        Friend Sub NotifyChanged()
            Dim m As UICommandManager = Manager
            If m IsNot Nothing Then
                m.RefreshBars()
            ElseIf TypeOf Owner Is UICommandBar Then
                DirectCast(Owner, UICommandBar).RefreshItems()
            End If
        End Sub

        ''' <summary>A tool strip item showing this command; a click hands the command to onClick.</summary>
        Friend Function CreateItem(inMenu As Boolean, images As ImageList, onClick As Action(Of UICommand)) As ToolStripItem
            If IsSeparator Then Return New ToolStripSeparator() With {.Tag = Me}
            Dim item As ToolStripItem
            Dim subs As UICommandCollection = SubCommands
            If inMenu Then
                Dim mi As New ToolStripMenuItem()
                For Each c As UICommand In subs
                    mi.DropDownItems.Add(c.CreateItem(True, images, onClick))
                Next
                item = mi
            ElseIf subs.Count > 0 Then
                Dim dd As New ToolStripDropDownButton()
                For Each c As UICommand In subs
                    dd.DropDownItems.Add(c.CreateItem(True, images, onClick))
                Next
                item = dd
            Else
                item = New ToolStripButton()
            End If
            item.Tag = Me
            If subs.Count = 0 Then AddHandler item.Click, Sub() onClick(Me)
            ApplyTo(item, images)
            Return item
        End Function

        Friend Sub ApplyTo(item As ToolStripItem, images As ImageList)
            item.Visible = IsVisible
            If TypeOf item Is ToolStripSeparator Then Return
            item.Enabled = IsEnabled
            item.Text = DisplayText
            Dim index As Integer = If(mImageIndex >= 0 OrElse Master Is Nothing, mImageIndex, Master.ImageIndex)
            item.Image = If(images IsNot Nothing AndAlso index >= 0 AndAlso index < images.Images.Count, images.Images(index), Nothing)
            item.DisplayStyle = If(item.Image IsNot Nothing AndAlso CommandStyle <> CommandStyle.ImageAndText AndAlso TypeOf item IsNot ToolStripMenuItem,
                                   ToolStripItemDisplayStyle.Image, ToolStripItemDisplayStyle.ImageAndText)
            item.ToolTipText = DisplayText
        End Sub
    End Class

    Public Class UICommandBarCollection
        Inherits Collection(Of UICommandBar)

        Private ReadOnly mOwner As Object
        Friend Sub New(owner As Object)
            mOwner = owner
        End Sub

        Public Sub AddRange(bars As UICommandBar())
            For Each b As UICommandBar In bars
                Add(b)
            Next
        End Sub

        ''' <summary>The bar with this Key (or, failing that, this Text).</summary>
        Default Public Overloads ReadOnly Property Item(key As String) As UICommandBar
            Get
                Return If(Me.FirstOrDefault(Function(b) b.Key = key), Me.FirstOrDefault(Function(b) b.Text = key))
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As UICommandBar)
            MyBase.InsertItem(index, item)
            If TypeOf mOwner Is UIRebar Then
                DirectCast(mOwner, UIRebar).Controls.Add(item)
            ElseIf TypeOf mOwner Is UICommandManager Then
                item.CommandManager = DirectCast(mOwner, UICommandManager)
                DirectCast(mOwner, UICommandManager).PlaceBars()
            End If
        End Sub
    End Class

    Public Class UIContextMenuCollection
        Inherits Collection(Of UIContextMenu)

        Public Sub AddRange(menus As UIContextMenu())
            For Each m As UIContextMenu In menus
                Add(m)
            Next
        End Sub
    End Class

    Public Class UICommandManager
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly mBars As New List(Of UICommandBar)
        Private mTop, mBottom, mLeft, mRight As UIRebar
        Private mInitializing As Boolean

        Public Sub New(container As IContainer)
            container.Add(Me)
            Commands = New UICommandCollection(Me)
            CommandBars = New UICommandBarCollection(Me)
            EditContextMenu = New UIContextMenu() With {.CommandManager = Me}
        End Sub

        Public Event CommandClick As CommandEventHandler

        Public ReadOnly Property Commands As UICommandCollection
        Public ReadOnly Property CommandBars As UICommandBarCollection
        Public ReadOnly Property ContextMenus As New UIContextMenuCollection
        Public ReadOnly Property EditContextMenu As UIContextMenu
        Public Property ContainerControl As Control
        Public Property Id As Guid
        Public Property ImageList As ImageList
        ''' <summary>
        ''' Office2007ColorScheme and VisualStyle are only stored here. The bars stay plain
        ''' ToolStrips whatever the values, while Janus paints its command bars in the chosen style.
        ''' </summary>
        Public Property Office2007ColorScheme As Office2007ColorScheme
        Public Property VisualStyle As VisualStyle
        Public Property SettingsKey As String

        Public Property TopRebar As UIRebar
            Get
                Return mTop
            End Get
            Set(value As UIRebar)
                mTop = SetRebar(value, DockStyle.Top)
                PlaceBars()
            End Set
        End Property
        Public Property BottomRebar As UIRebar
            Get
                Return mBottom
            End Get
            Set(value As UIRebar)
                mBottom = SetRebar(value, DockStyle.Bottom)
            End Set
        End Property
        Public Property LeftRebar As UIRebar
            Get
                Return mLeft
            End Get
            Set(value As UIRebar)
                mLeft = SetRebar(value, DockStyle.Left)
            End Set
        End Property
        Public Property RightRebar As UIRebar
            Get
                Return mRight
            End Get
            Set(value As UIRebar)
                mRight = SetRebar(value, DockStyle.Right)
            End Set
        End Property

        Private Function SetRebar(rebar As UIRebar, dock As DockStyle) As UIRebar
            If rebar IsNot Nothing Then rebar.Dock = dock
            Return rebar
        End Function

        ''' <summary>Shows the menu's commands as the control's context menu.</summary>
        Public Sub SetContextMenu(control As Control, contextMenu As UIContextMenu)
            control.ContextMenuStrip = If(contextMenu Is Nothing, Nothing, contextMenu.Strip)
        End Sub

        Friend Sub OnCommandClick(command As UICommand)
            RaiseEvent CommandClick(Me, New CommandEventArgs(command))
        End Sub

        Friend Sub Register(bar As UICommandBar)
            If Not mBars.Contains(bar) Then mBars.Add(bar)
        End Sub

        Friend Sub RefreshBars()
            For Each b As UICommandBar In mBars
                b.RefreshItems()
            Next
        End Sub

        ''' <summary>Bars of this manager that no rebar holds yet go to the top rebar.</summary>
        Friend Sub PlaceBars()
            If mInitializing OrElse mTop Is Nothing Then Return
            For Each b As UICommandBar In CommandBars
                If b.Parent Is Nothing Then mTop.CommandBars.Add(b)
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInitializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInitializing = False
            PlaceBars()
        End Sub
    End Class

    ''' <summary>A row of command bars docked at one side of the container; it is as high (or wide) as its visible bars.</summary>
    Public Class UIRebar
        Inherits Panel
        Implements ISupportInitialize

        Public Sub New()
            CommandBars = New UICommandBarCollection(Me)
            Height = 0
        End Sub

        Public Property CommandManager As UICommandManager
        Public ReadOnly Property CommandBars As UICommandBarCollection

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            If Dock = DockStyle.Left OrElse Dock = DockStyle.Right Then
                e.Control.Dock = DockStyle.Left
            Else
                e.Control.Dock = DockStyle.Top
            End If
            MyBase.OnControlAdded(e)
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim vertical As Boolean = Dock = DockStyle.Left OrElse Dock = DockStyle.Right
            Dim size As Integer = Controls.Cast(Of Control).Where(Function(c) c.Visible).Sum(Function(c) If(vertical, c.Width, c.Height))
            If vertical AndAlso Width <> size Then
                Width = size
            ElseIf Not vertical AndAlso Height <> size Then
                Height = size
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UICommandBar
        Inherits ToolStrip
        Implements ISupportInitialize

        Private mManager As UICommandManager

        Public Sub New()
            MyBase.New(New ToolStripItem() {})
            Commands = New UICommandCollection(Me)
            GripStyle = ToolStripGripStyle.Hidden
        End Sub

        Public ReadOnly Property Commands As UICommandCollection
        Public Property Key As String = ""

        Public Property CommandManager As UICommandManager
            Get
                Return mManager
            End Get
            Set(value As UICommandManager)
                mManager = value
                If value IsNot Nothing Then value.Register(Me)
                Rebuild()
            End Set
        End Property

        Private ReadOnly Property Images As ImageList
            Get
                Return If(mManager Is Nothing, Nothing, mManager.ImageList)
            End Get
        End Property

        Friend Sub Rebuild()
            Items.Clear()
            For Each c As UICommand In Commands
                Items.Add(c.CreateItem(False, Images, AddressOf Clicked))
            Next
        End Sub

        Friend Sub RefreshItems()
            RefreshItems(Items)
        End Sub

        Private Sub RefreshItems(list As ToolStripItemCollection)
            For Each item As ToolStripItem In list
                If TypeOf item.Tag Is UICommand Then DirectCast(item.Tag, UICommand).ApplyTo(item, Images)
                If TypeOf item Is ToolStripDropDownItem Then RefreshItems(DirectCast(item, ToolStripDropDownItem).DropDownItems)
            Next
        End Sub

        Private Sub Clicked(command As UICommand)
            If mManager IsNot Nothing Then mManager.OnCommandClick(command)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Rebuild()
        End Sub
    End Class

    ''' <summary>A context menu of commands, shown by Show() at the mouse or set on controls by the manager.</summary>
    Public Class UIContextMenu
        Inherits Component
        Implements ISupportInitialize

        Friend ReadOnly Strip As New ContextMenuStrip()

        Public Sub New()
            Commands = New UICommandCollection(Me)
            AddHandler Strip.Opening, Sub(s, e)
                                          Fill()
                                          e.Cancel = Strip.Items.Count = 0
                                      End Sub
        End Sub

        Public Event CommandClick As CommandEventHandler

        Public ReadOnly Property Commands As UICommandCollection
        Public Property CommandManager As UICommandManager
        Public Property ImageList As ImageList
        Public Property LargeImageList As ImageList
        Public Property Key As String
        ''' <summary>
        ''' The stored Office2007ColorScheme and VisualStyle change nothing in this stub, because
        ''' Fill builds a plain ContextMenuStrip. Janus draws its context menus in the chosen style.
        ''' </summary>
        Public Property Office2007ColorScheme As Office2007ColorScheme
        Public Property VisualStyle As VisualStyle

        ''' <summary>Janus draws its own edit menu on the control; the standard one stays here.</summary>
        Public Sub SetUseJanusEditMenu(control As Control, value As Boolean)
        End Sub

        Public Sub Show()
            Fill()
            Strip.Show(Cursor.Position)
        End Sub

        Private Sub Fill()
            Strip.Items.Clear()
            Dim images As ImageList = If(ImageList, If(CommandManager Is Nothing, Nothing, CommandManager.ImageList))
            For Each c As UICommand In Commands
                Strip.Items.Add(c.CreateItem(True, images, AddressOf Clicked))
            Next
        End Sub

        Private Sub Clicked(command As UICommand)
            RaiseEvent CommandClick(Me, New CommandEventArgs(command))
            If CommandManager IsNot Nothing Then CommandManager.OnCommandClick(command)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Strip.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
