' Stand-in for the Janus WinForms control suite (Janus.Windows.Common): super tips shown as plain
' tool tips, and colour schemes kept as settings (styling does nothing).
Namespace Janus.Windows.Common

    ''' <summary>Marks the objects whose images a super tip may show.</summary>
    Public Interface IImageListProvider
    End Interface

    Public Class SuperTipSettings
        Public Property HeaderText As String = ""
        Public Property Text As String = ""
        Public Property FooterText As String = ""
        Public Property ImageListProvider As IImageListProvider

        ''' <summary>The tip as one text: header, body and footer on their own lines.</summary>
        Friend Function ToText() As String
            ' Header, body and footer become plain lines of one text, with empty parts dropped;
            ' the Janus super tip draws header and footer as separate styled parts, which this
            ' stub does not.
            Return String.Join(vbCrLf, New String() {HeaderText, Text, FooterText}.Where(Function(s) Not String.IsNullOrEmpty(s)))
        End Function
    End Class

    Public Class JanusSuperTip
        Inherits Component

        Private ReadOnly mTip As New ToolTip()

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Friend Sub New()
        End Sub

        Public Property AutoPopDelay As Integer
            Get
                Return mTip.AutoPopDelay
            End Get
            Set(value As Integer)
                mTip.AutoPopDelay = value
            End Set
        End Property
        Public Property Font As Font
        Public Property ImageList As ImageList
        Public Property ShowAlways As Boolean
            Get
                Return mTip.ShowAlways
            End Get
            Set(value As Boolean)
                mTip.ShowAlways = value
            End Set
        End Property

        Public Sub SetSuperTip(control As Control, settings As SuperTipSettings)
            mTip.SetToolTip(control, If(settings Is Nothing, Nothing, settings.ToText()))
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then mTip.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class JanusColorScheme
        Public Sub New()
        End Sub
        Public Sub New(name As String)
            Me.Name = name
        End Sub
        Public Property Name As String
        Public Property VisualStyle As VisualStyle
        Public Property UseThemes As Boolean
        Public Property Office2007ColorScheme As Office2007ColorScheme
        Public Property Office2007CustomColor As Color
        Public Property HighlightTextColor As Color
    End Class

    Public Class ColorSchemeCollection
        Inherits System.Collections.ObjectModel.Collection(Of JanusColorScheme)
    End Class


End Namespace
