' Stand-in for the Janus WinForms control suite (Janus.Windows.Ribbon): the ribbon's commands. Each
' command renders itself as ToolStrip items for the ribbon or status bar that shows it, and keeps
' those items in step when its text, image, state or check mark changes.
Imports System.Collections.ObjectModel
Imports Janus.Windows.Common

Namespace Janus.Windows.Ribbon

    Public Enum CommandSizeStyle
        [Default]
        ImageAndText
        ImageAndTextBelow
        Large
        Small
    End Enum

    ''' <summary>
    ''' Janus.Windows.Ribbon.Office2007ColorScheme and .CommandEventArgs. They stand in a module so
    ''' that a file importing this namespace beside Janus.Windows.Common or UI.CommandBars, which have
    ''' types of the same names, gets those (Visual Basic looks at types before module members).
    ''' </summary>
    Public Module RibbonNames
        Public Enum Office2007ColorScheme
            [Default]
            Blue
            Silver
            Black
            Custom
            DarkBlue
        End Enum

        Public Class CommandEventArgs
            Inherits EventArgs
            Public Sub New(command As CommandBase)
                Me.Command = command
            End Sub
            Public ReadOnly Property Command As CommandBase
        End Class
    End Module

    Public Delegate Sub CommandEventHandler(sender As Object, e As CommandEventArgs)

    Public Class CommandFormatStyle
        Public Property FontBold As Boolean
    End Class

    Friend Enum ItemKind
        Strip
        Menu
        Status
    End Enum

    ''' <summary>Where rendered items belong: the ribbon whose CommandClick they raise, its images, and the list the renderer clears on rebuild.</summary>
    Friend Class RenderContext
        Friend Owner As Ribbon
        Friend Images As ImageList
        Friend LargeImages As ImageList
        Friend Created As List(Of Tuple(Of CommandBase, ToolStripItem))

        Friend Sub New(owner As Ribbon, images As ImageList, largeImages As ImageList, created As List(Of Tuple(Of CommandBase, ToolStripItem)))
            Me.Owner = owner
            Me.Images = images
            Me.LargeImages = largeImages
            Me.Created = created
        End Sub

        Friend Shared Sub Release(created As List(Of Tuple(Of CommandBase, ToolStripItem)))
            For Each t As Tuple(Of CommandBase, ToolStripItem) In created
                t.Item1.Items.Remove(t.Item2)
            Next
            created.Clear()
        End Sub
    End Class

    Public Class CommandCollection
        Inherits Collection(Of CommandBase)

        Public Sub AddRange(commands As CommandBase())
            For Each c As CommandBase In commands
                Add(c)
            Next
        End Sub

        Default Public Overloads ReadOnly Property Item(key As String) As CommandBase
            Get
                Return Me.FirstOrDefault(Function(c) c.Key = key)
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As CommandBase)
            item.Siblings = Me
            MyBase.InsertItem(index, item)
            Ribbon.StructureChanged()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            Ribbon.StructureChanged()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Ribbon.StructureChanged()
        End Sub
    End Class

    Public Class CommandBase
        Inherits Component
        Implements IImageListProvider

        Private mText As String = ""
        Private mVisible As Boolean = True
        Private mEnabled As Boolean = True
        Friend Siblings As Collection(Of CommandBase)
        Friend ReadOnly Items As New List(Of ToolStripItem)

        Public Property Key As String = ""
        Public Property Name As String
        Public Property Tag As Object
        Public ReadOnly Property SuperTipSettings As New SuperTipSettings

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(value As String)
                mText = value
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value
                Changed()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return mEnabled
            End Get
            Set(value As Boolean)
                mEnabled = value
                Changed()
            End Set
        End Property

        Friend ReadOnly Property DisplayText As String
            Get
                Return If(mText <> "", mText, Key)
            End Get
        End Property

        ''' <summary>Renders the command for one renderer and keeps the item for later updates.</summary>
        Friend Function Render(ctx As RenderContext, kind As ItemKind) As ToolStripItem
            Dim item As ToolStripItem = NewItem(ctx, kind)
            item.Tag = ctx
            Items.Add(item)
            ctx.Created.Add(Tuple.Create(Me, item))
            Apply(item, ctx)
            Return item
        End Function

        Friend Overridable Function NewItem(ctx As RenderContext, kind As ItemKind) As ToolStripItem
            Return If(kind = ItemKind.Status, New ToolStripStatusLabel(), New ToolStripLabel())
        End Function

        Friend Overridable Sub Apply(item As ToolStripItem, ctx As RenderContext)
            item.Visible = mVisible
            item.Enabled = mEnabled
            If TypeOf item Is ToolStripSeparator Then Return
            item.Text = DisplayText
            item.ToolTipText = SuperTipSettings.ToText()
        End Sub

        Protected Sub Changed()
            For Each item As ToolStripItem In Items.ToArray()
                Apply(item, DirectCast(item.Tag, RenderContext))
            Next
        End Sub
    End Class

    Public Class LabelCommand
        Inherits CommandBase
        ''' <summary>
        ''' Nothing reads this style in this stub, so a label's text stays regular weight even with
        ''' FontBold set; in Janus the style formats the label.
        ''' </summary>
        Public ReadOnly Property ForegroundStyle As New CommandFormatStyle
    End Class

    Public Class SeparatorCommand
        Inherits CommandBase

        Private mTitle As String = ""
        ''' <summary>A titled separator shows its title as a heading.</summary>
        Public Property Title As String
            Get
                Return mTitle
            End Get
            Set(value As String)
                mTitle = value
                Changed()
            End Set
        End Property

        Friend Overrides Function NewItem(ctx As RenderContext, kind As ItemKind) As ToolStripItem
            If mTitle <> "" Then Return New ToolStripLabel() With {.Font = New Font(SystemFonts.MenuFont, FontStyle.Bold)}
            Return New ToolStripSeparator()
        End Function

        Friend Overrides Sub Apply(item As ToolStripItem, ctx As RenderContext)
            item.Visible = Visible
            If TypeOf item IsNot ToolStripSeparator Then item.Text = mTitle
        End Sub
    End Class

    Public Class ButtonCommand
        Inherits CommandBase

        Private mChecked As Boolean
        Private mImage, mLargeImage As Image
        Private mImageIndex As Integer = -1
        Private mImageKey, mLargeImageKey As String

        Public Sub New()
        End Sub

        Public Sub New(key As String)
            Me.Key = key
        End Sub

        Public Event Click As CommandEventHandler

        Public Property ActAsOptionButton As Boolean
        Public Property CheckOnClick As Boolean
        Public Property Description As String
        Public Property Shortcut As Shortcut
        Public Property SizeStyle As CommandSizeStyle
        Public ReadOnly Property ForegroundStyle As New CommandFormatStyle

        ''' <summary>An option button that becomes checked unchecks the other option buttons beside it.</summary>
        Public Property Checked As Boolean
            Get
                Return mChecked
            End Get
            Set(value As Boolean)
                mChecked = value
                If value AndAlso ActAsOptionButton AndAlso Siblings IsNot Nothing Then
                    For Each b As ButtonCommand In Siblings.OfType(Of ButtonCommand)()
                        If b IsNot Me AndAlso b.ActAsOptionButton AndAlso b.Checked Then b.Checked = False
                    Next
                End If
                Changed()
            End Set
        End Property

        Public Property Image As Image
            Get
                Return mImage
            End Get
            Set(value As Image)
                mImage = value
                Changed()
            End Set
        End Property
        Public Property LargeImage As Image
            Get
                Return mLargeImage
            End Get
            Set(value As Image)
                mLargeImage = value
                Changed()
            End Set
        End Property
        Public Property ImageIndex As Integer
            Get
                Return mImageIndex
            End Get
            Set(value As Integer)
                mImageIndex = value
                Changed()
            End Set
        End Property
        Public Property ImageKey As String
            Get
                Return mImageKey
            End Get
            Set(value As String)
                mImageKey = value
                Changed()
            End Set
        End Property
        Public Property LargeImageKey As String
            Get
                Return mLargeImageKey
            End Get
            Set(value As String)
                mLargeImageKey = value
                Changed()
            End Set
        End Property

        ''' <summary>Checks or unchecks as CheckOnClick asks, then raises Click and the owning ribbon's CommandClick.</summary>
        Friend Sub PerformClick(owner As Ribbon)
            If Not Enabled Then Return
            If CheckOnClick Then Checked = ActAsOptionButton OrElse Not Checked
            RaiseEvent Click(Me, New CommandEventArgs(Me))
            If owner IsNot Nothing Then owner.OnCommandClick(Me)
        End Sub

        Friend Overrides Function NewItem(ctx As RenderContext, kind As ItemKind) As ToolStripItem
            Dim item As ToolStripItem
            Select Case kind
                Case ItemKind.Menu : item = New ToolStripMenuItem()
                Case ItemKind.Status : item = New ToolStripStatusLabel()
                Case Else : item = New ToolStripButton()
            End Select
            AddHandler item.Click, Sub() PerformClick(ctx.Owner)
            Return item
        End Function

        Private Shared Function FromList(list As ImageList, key As String, index As Integer) As Image
            If list Is Nothing Then Return Nothing
            If Not String.IsNullOrEmpty(key) AndAlso list.Images.ContainsKey(key) Then Return list.Images(key)
            If index >= 0 AndAlso index < list.Images.Count Then Return list.Images(index)
            Return Nothing
        End Function

        Friend Overrides Sub Apply(item As ToolStripItem, ctx As RenderContext)
            MyBase.Apply(item, ctx)
            If ForegroundStyle.FontBold Then item.Font = New Font(item.Font, FontStyle.Bold)
            If String.IsNullOrEmpty(item.ToolTipText) Then item.ToolTipText = Description
            Dim small As Image = If(mImage, FromList(ctx.Images, mImageKey, mImageIndex))
            Dim large As Image = If(mLargeImage, FromList(ctx.LargeImages, mLargeImageKey, -1))
            Dim big As Boolean = TypeOf item Is ToolStripButton AndAlso SizeStyle <> CommandSizeStyle.Small AndAlso SizeStyle <> CommandSizeStyle.ImageAndText AndAlso large IsNot Nothing
            item.Image = If(big, large, small)
            item.ImageScaling = ToolStripItemImageScaling.None
            item.TextImageRelation = If(big, TextImageRelation.ImageAboveText, TextImageRelation.ImageBeforeText)
            If TypeOf item Is ToolStripButton Then DirectCast(item, ToolStripButton).Checked = mChecked
            If TypeOf item Is ToolStripMenuItem Then
                DirectCast(item, ToolStripMenuItem).Checked = mChecked
                Try
                    DirectCast(item, ToolStripMenuItem).ShortcutKeys = CType(Shortcut, Keys)
                Catch ex As ComponentModel.InvalidEnumArgumentException
                End Try
            End If
        End Sub
    End Class

    Public Class StatusBarPanel
        Inherits ButtonCommand
        ''' <summary>
        ''' This value is kept but never applied in this stub, so a panel is not sized by it; Janus
        ''' sizes status bar panels by this setting.
        ''' </summary>
        Public Property AutoSize As StatusBarPanelAutoSize
    End Class

    ''' <summary>A button whose commands drop down from it.</summary>
    Public Class DropDownCommand
        Inherits ButtonCommand

        Public ReadOnly Property Commands As New CommandCollection

        Friend Overrides Function NewItem(ctx As RenderContext, kind As ItemKind) As ToolStripItem
            Dim item As ToolStripDropDownItem = If(kind = ItemKind.Menu, DirectCast(New ToolStripMenuItem(), ToolStripDropDownItem), New ToolStripDropDownButton())
            For Each c As CommandBase In Commands
                item.DropDownItems.Add(c.Render(ctx, ItemKind.Menu))
            Next
            Return item
        End Function
    End Class

    Public Class GalleryItem
        Inherits CommandBase

        Private mChecked As Boolean
        Private mImage As Image
        Friend Gallery As Gallery

        Public Sub New(key As String)
            Me.Key = key
        End Sub

        Public Property Checked As Boolean
            Get
                Return mChecked
            End Get
            Set(value As Boolean)
                mChecked = value
                Changed()
            End Set
        End Property

        Public Property Image As Image
            Get
                Return mImage
            End Get
            Set(value As Image)
                mImage = value
                Changed()
            End Set
        End Property

        Friend Overrides Function NewItem(ctx As RenderContext, kind As ItemKind) As ToolStripItem
            Dim item As New ToolStripMenuItem()
            AddHandler item.Click, Sub()
                                       If Gallery IsNot Nothing Then
                                           For Each g As GalleryItem In Gallery.GalleryItems
                                               g.Checked = g Is Me
                                           Next
                                       End If
                                       If ctx.Owner IsNot Nothing Then ctx.Owner.OnCommandClick(Me)
                                   End Sub
            Return item
        End Function

        Friend Overrides Sub Apply(item As ToolStripItem, ctx As RenderContext)
            MyBase.Apply(item, ctx)
            item.Image = mImage
            DirectCast(item, ToolStripMenuItem).Checked = mChecked
        End Sub
    End Class

    Public Class GalleryItemCollection
        Inherits Collection(Of GalleryItem)

        Private ReadOnly mGallery As Gallery
        Friend Sub New(gallery As Gallery)
            mGallery = gallery
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GalleryItem)
            item.Gallery = mGallery
            MyBase.InsertItem(index, item)
            Ribbon.StructureChanged()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Ribbon.StructureChanged()
        End Sub
    End Class

    ''' <summary>A drop-down of gallery items; clicking one checks it alone and raises the ribbon's CommandClick.</summary>
    Public Class Gallery
        Inherits CommandBase

        Public Sub New()
            GalleryItems = New GalleryItemCollection(Me)
        End Sub

        Public ReadOnly Property GalleryItems As GalleryItemCollection
        ''' <summary>
        ''' This colour is kept but never applied to the drop-down items in this stub; Janus uses it
        ''' to paint the gallery's items.
        ''' </summary>
        Public Property ItemsBackColor As Color

        Friend Overrides Function NewItem(ctx As RenderContext, kind As ItemKind) As ToolStripItem
            Dim item As ToolStripDropDownItem = If(kind = ItemKind.Menu, DirectCast(New ToolStripMenuItem(), ToolStripDropDownItem), New ToolStripDropDownButton())
            For Each g As GalleryItem In GalleryItems
                item.DropDownItems.Add(g.Render(ctx, ItemKind.Menu))
            Next
            Return item
        End Function
    End Class

End Namespace
