' Stand-in for the Janus WinForms control suite (Janus.Windows.EditControls): the edit controls are
' their WinForms namesakes (Button, CheckBox, RadioButton, ComboBox); the group box is a Panel that
' draws its frame and caption. Visual style and colour scheme settings are kept only.
Imports Janus.Windows.UI

Namespace Janus.Windows.EditControls

    Public Enum BackgroundStyle
        [Default]
        Control
        ControlContainer
        ControlFill
        ControlPanel
        Flat
        Form
        Panel
        Panel1
        PanelInactive
        PanelInner
    End Enum

    Public Enum ButtonStyle
        [Default]
        Button
        Ellipsis
        ImageAndText
        Text
    End Enum

    Public Enum ComboStyle
        [Default]
        DropDownList
    End Enum

    Public Enum FrameStyle
        Etched
        Bottom
        Flat
        None
        Rounded
        Top
    End Enum

    Public Enum ImageHorizontalAlignment
        [Default]
        Far
    End Enum

    Public Class UIButton
        Inherits Button

        Private mAlignment As ImageHorizontalAlignment

        Public Property ButtonStyle As ButtonStyle
        Public Property Office2007ColorScheme As Office2007ColorScheme
        Public Property VisualStyle As VisualStyle

        Public Property ImageHorizontalAlignment As ImageHorizontalAlignment
            Get
                Return mAlignment
            End Get
            Set(value As ImageHorizontalAlignment)
                mAlignment = value
                ImageAlign = If(value = ImageHorizontalAlignment.Far, ContentAlignment.MiddleRight, ContentAlignment.MiddleLeft)
                TextImageRelation = If(value = ImageHorizontalAlignment.Far, TextImageRelation.TextBeforeImage, TextImageRelation.ImageBeforeText)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A check box whose BindableValue is CheckedValue, UncheckedValue or IndeterminatedValue as it
    ''' is checked, unchecked or indeterminate; setting it checks the box to match.
    ''' </summary>
    Public Class UICheckBox
        Inherits CheckBox

        Private mTip As ToolTip
        Private mToolTipText As String
        Private mLastState As CheckState

        Public Event BindableValueChanged As EventHandler

        Public Property Office2007ColorScheme As Office2007ColorScheme
        Public Property VisualStyle As VisualStyle
        Public Property CheckedValue As Object = True
        Public Property UncheckedValue As Object = False
        Public Property IndeterminatedValue As Object = DBNull.Value

        Public Property BindableValue As Object
            Get
                Select Case CheckState
                    Case CheckState.Checked : Return CheckedValue
                    Case CheckState.Unchecked : Return UncheckedValue
                    Case Else : Return IndeterminatedValue
                End Select
            End Get
            Set(value As Object)
                If Same(value, CheckedValue) Then
                    CheckState = CheckState.Checked
                ElseIf Same(value, UncheckedValue) Then
                    CheckState = CheckState.Unchecked
                ElseIf Same(value, IndeterminatedValue) OrElse value Is Nothing OrElse value Is DBNull.Value Then
                    CheckState = If(ThreeState, CheckState.Indeterminate, CheckState.Unchecked)
                Else
                    CheckState = CheckState.Unchecked
                End If
            End Set
        End Property

        ''' <summary>Equal values, also across types (1 and True, "1" and 1).</summary>
        Private Shared Function Same(a As Object, b As Object) As Boolean
            If a Is Nothing OrElse a Is DBNull.Value OrElse b Is Nothing OrElse b Is DBNull.Value Then
                Return (a Is Nothing OrElse a Is DBNull.Value) AndAlso (b Is Nothing OrElse b Is DBNull.Value)
            End If
            If a.Equals(b) Then Return True
            Try
                Return b.Equals(Convert.ChangeType(a, b.GetType()))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Property ToolTipText As String
            Get
                Return mToolTipText
            End Get
            Set(value As String)
                mToolTipText = value
                If mTip Is Nothing Then mTip = New ToolTip()
                mTip.SetToolTip(Me, value)
            End Set
        End Property

        ''' <summary>Checked and CheckState changes both land here (not every runtime raises both).</summary>
        Private Sub StateChanged()
            If mLastState = CheckState Then Return
            mLastState = CheckState
            RaiseEvent BindableValueChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            MyBase.OnCheckedChanged(e)
            StateChanged()
        End Sub

        Protected Overrides Sub OnCheckStateChanged(e As EventArgs)
            MyBase.OnCheckStateChanged(e)
            StateChanged()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso mTip IsNot Nothing Then mTip.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class UIRadioButton
        Inherits RadioButton

        Public Property VisualStyleManager As Janus.Windows.Common.VisualStyleManager

        Public Property WordWrap As Boolean
            Get
                Return Not AutoEllipsis
            End Get
            Set(value As Boolean)
                AutoEllipsis = Not value
            End Set
        End Property
    End Class

    Public Class UIFormatStyle
        Public Property Alpha As Integer
    End Class

    Public Class UIComboBoxItem
        Public Property Text As String = ""
        Public Property Value As Object
        Public Property IsSeparator As Boolean
        Public ReadOnly Property FormatStyle As New UIFormatStyle

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Public Class UIComboBox
        Inherits ComboBox

        Private mStyle As ComboStyle

        Public Property Office2007ColorScheme As Office2007ColorScheme
        Public Property VisualStyle As VisualStyle

        Public Property ComboStyle As ComboStyle
            Get
                Return mStyle
            End Get
            Set(value As ComboStyle)
                mStyle = value
                DropDownStyle = If(value = ComboStyle.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property
    End Class

    ''' <summary>A panel that draws a frame and its Text as FrameStyle asks (None draws nothing).</summary>
    Public Class UIGroupBox
        Inherits Panel
        Implements ISupportInitialize

        Private mFrame As FrameStyle

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Public Property BackgroundStyle As BackgroundStyle
        Public Property BorderColor As Color
        Public Property ImageKey As String
        Public Property Office2007ColorScheme As Office2007ColorScheme
        Public Property VisualStyle As Janus.Windows.UI.Dock.PanelVisualStyle

        Public Property FrameStyle As FrameStyle
            Get
                Return mFrame
            End Get
            Set(value As FrameStyle)
                mFrame = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If mFrame = FrameStyle.None Then Return
            Dim half As Integer = Font.Height \ 2
            Dim lineColor As Color = If(BorderColor.IsEmpty OrElse BorderColor = Color.Transparent, SystemColors.ControlDark, BorderColor)
            Using pen As New Pen(lineColor)
                Select Case mFrame
                    Case FrameStyle.Top : e.Graphics.DrawLine(pen, 0, half, Width, half)
                    Case FrameStyle.Bottom : e.Graphics.DrawLine(pen, 0, Height - 1, Width, Height - 1)
                    ' Etched, Flat and Rounded all fall to this same plain rectangle in this stub,
                    ' where Janus draws each frame style in its own way, Rounded with rounded
                    ' corners.
                    Case Else : e.Graphics.DrawRectangle(pen, 0, half, Width - 1, Height - half - 1)
                End Select
            End Using
            If Text <> "" AndAlso mFrame <> FrameStyle.Bottom Then
                Dim textSize As Size = TextRenderer.MeasureText(Text, Font)
                Using back As New SolidBrush(BackColor)
                    e.Graphics.FillRectangle(back, 6, 0, textSize.Width, textSize.Height)
                End Using
                TextRenderer.DrawText(e.Graphics, Text, Font, New Point(6, 0), ForeColor)
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
