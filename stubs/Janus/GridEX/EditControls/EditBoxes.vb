' Stand-in for the Janus WinForms control suite: the text and number boxes of
' Janus.Windows.GridEX.EditControls, built on TextBox, MaskedTextBox and NumericUpDown. Each value
' property has a ...Changed event, so two-way data binding follows it. Styling properties are kept
' and change nothing.
Imports System.Globalization

Namespace Janus.Windows.GridEX.EditControls

    Public Class EditBox
        Inherits TextBox

        Public Property ButtonText As String = ""
        Public Property Office2007ColorScheme As Office2007ColorScheme
        Public Property VisualStyle As VisualStyle
    End Class

    Public Class MaskedEditBox
        Inherits MaskedTextBox
    End Class

    ''' <summary>
    ''' A box for a decimal Value that is DBNull when empty (zero with NullBehavior Zero). The value
    ''' is shown formatted and edited as a plain number.
    ''' </summary>
    Public Class NumericEditBox
        Inherits TextBox

        Private mValue As Object = DBNull.Value
        Private mFormatMask As NumericEditFormatMask
        Private mFormatString As String = ""
        Private mNullBehavior As NumericEditNullBehavior

        Public Event ValueChanged As EventHandler

        Public Sub New()
            TextAlign = HorizontalAlignment.Right
        End Sub

        Public Property Value As Object
            Get
                If IsDBNull(mValue) AndAlso mNullBehavior = NumericEditNullBehavior.Zero Then Return 0D
                Return mValue
            End Get
            Set(ByVal value As Object)
                Dim v As Object = ToValue(value)
                If v Is Nothing Then Return
                Dim changed As Boolean = Not Object.Equals(v, mValue)
                mValue = v
                ShowValue()
                If changed Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property FormatMask As NumericEditFormatMask
            Get
                Return mFormatMask
            End Get
            Set(ByVal value As NumericEditFormatMask)
                mFormatMask = value
                ShowValue()
            End Set
        End Property

        Public Property FormatString As String
            Get
                Return mFormatString
            End Get
            Set(ByVal value As String)
                mFormatString = If(value, "")
                ShowValue()
            End Set
        End Property

        Public Property NullBehavior As NumericEditNullBehavior
            Get
                Return mNullBehavior
            End Get
            Set(ByVal value As NumericEditNullBehavior)
                mNullBehavior = value
                ShowValue()
            End Set
        End Property

        Public Property ButtonText As String = ""
        Public Property ImageKey As String = ""
        Public Property Office2007ColorScheme As Office2007ColorScheme
        Public Property VisualStyle As VisualStyle

        ''' <summary>The decimal for a value or text, DBNull for an empty one, Nothing when the text is not a number.</summary>
        Private Shared Function ToValue(ByVal value As Object) As Object
            If value Is Nothing OrElse IsDBNull(value) Then Return DBNull.Value
            If TypeOf value Is String Then
                Dim s As String = CStr(value).Trim()
                If s = "" Then Return DBNull.Value
                Dim d As Decimal
                If Decimal.TryParse(s, NumberStyles.Any, CultureInfo.CurrentCulture, d) Then Return d
                Return Nothing
            End If
            Return Convert.ToDecimal(value)
        End Function

        Private Sub ShowValue()
            Dim v As Object = Value
            Dim s As String = ""
            If Not IsDBNull(v) Then
                Dim d As Decimal = CDec(v)
                If Focused AndAlso Not [ReadOnly] Then
                    s = d.ToString(CultureInfo.CurrentCulture)
                ElseIf mFormatString <> "" Then
                    s = d.ToString(mFormatString)
                ElseIf mFormatMask <> NumericEditFormatMask.General Then
                    s = d.ToString("C")
                Else
                    s = d.ToString(CultureInfo.CurrentCulture)
                End If
            End If
            If Text <> s Then Text = s
        End Sub

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MyBase.OnEnter(e)
            ShowValue()
        End Sub

        ''' <summary>The text typed is taken as the value when the box is left; text that is no number is undone.</summary>
        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            Dim v As Object = ToValue(Text)
            If v IsNot Nothing Then Value = v
            MyBase.OnLeave(e)
            ShowValue()
        End Sub
    End Class

    ''' <summary>An up-down box for a whole number; BindableValue is the same value as an Object.</summary>
    Public Class IntegerUpDown
        Inherits NumericUpDown

        Private mTextAlignment As TextAlignment

        Public Event BindableValueChanged As EventHandler

        Public Shadows Property Value As Integer
            Get
                Return CInt(MyBase.Value)
            End Get
            Set(ByVal value As Integer)
                MyBase.Value = Math.Min(Maximum, Math.Max(Minimum, value))
            End Set
        End Property

        Public Property BindableValue As Object
            Get
                Return Value
            End Get
            Set(ByVal value As Object)
                Me.Value = If(value Is Nothing OrElse IsDBNull(value), CInt(Minimum), CInt(value))
            End Set
        End Property

        Public Property TextAlignment As TextAlignment
            Get
                Return mTextAlignment
            End Get
            Set(ByVal value As TextAlignment)
                mTextAlignment = value
                TextAlign = If(value = TextAlignment.Far, HorizontalAlignment.Right, If(value = TextAlignment.Center, HorizontalAlignment.Center, HorizontalAlignment.Left))
            End Set
        End Property

        Public Property Office2007ColorScheme As Office2007ColorScheme
        Public Property VisualStyle As VisualStyle

        Protected Overrides Sub OnValueChanged(ByVal e As EventArgs)
            MyBase.OnValueChanged(e)
            RaiseEvent BindableValueChanged(Me, e)
        End Sub
    End Class

End Namespace
