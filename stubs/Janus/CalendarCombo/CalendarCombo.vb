' Stand-in for the Janus WinForms control suite: Janus.Windows.CalendarCombo, a date box built on
' DateTimePicker that can also be empty (IsNullDate). BindableValue is the date, or DBNull when
' empty, with a BindableValueChanged event for two-way data binding. Styling properties, and the
' settings of the drop-down calendar, are kept and change nothing.
Namespace Janus.Windows.CalendarCombo

    Public Class CalendarCombo
        Inherits DateTimePicker

        Private mNull, mReadOnly, mSetting As Boolean
        Private mLast As Date

        Public Event BindableValueChanged As EventHandler

        Public Sub New()
            Format = DateTimePickerFormat.Custom
            CustomFormat = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
            mLast = Value
        End Sub

        ''' <summary>True shows an empty box; picking a date makes it False.</summary>
        Public Property IsNullDate As Boolean
            Get
                Return mNull
            End Get
            Set(ByVal value As Boolean)
                If value = mNull Then Return
                mNull = value
                ' Only the custom format switches: under Mono a change of Format rebuilds the control, and its
                ' bindings would push the record's value back over a date just picked.
                CustomFormat = If(value, " ", Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern)
                Invalidate()
                RaiseEvent BindableValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>The date, or DBNull when the box is empty. Nothing, DBNull or blank text empties it.</summary>
        Public Property BindableValue As Object
            Get
                If mNull Then Return DBNull.Value
                Return Value
            End Get
            Set(ByVal value As Object)
                If value Is Nothing OrElse IsDBNull(value) OrElse (TypeOf value Is String AndAlso CStr(value).Trim() = "") Then
                    IsNullDate = True
                    Return
                End If
                mSetting = True
                Try
                    Me.Value = CDate(value)
                Finally
                    mSetting = False
                End Try
                IsNullDate = False
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                If mNull Then Return ""
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = value
            End Set
        End Property

        ''' <summary>A read-only box undoes any date the user picks.</summary>
        Public Property [ReadOnly] As Boolean
            Get
                Return mReadOnly
            End Get
            Set(ByVal value As Boolean)
                mReadOnly = value
                mLast = Me.Value
            End Set
        End Property

        Public ReadOnly Property DropDownCalendar As New DropDownCalendar
        Public Property EditStyle As EditStyle
        Public Property Office2007ColorScheme As Office2007ColorScheme
        Public Property VisualStyle As VisualStyle

        Protected Overrides Sub OnValueChanged(ByVal e As EventArgs)
            If mReadOnly AndAlso Not mSetting Then
                If Value <> mLast Then
                    mSetting = True
                    Value = mLast
                    mSetting = False
                End If
                Return
            End If
            mLast = Value
            If mNull AndAlso Not mSetting Then IsNullDate = False
            MyBase.OnValueChanged(e)
            RaiseEvent BindableValueChanged(Me, e)
        End Sub
    End Class

    ''' <summary>The settings of the calendar that drops down (styling only).</summary>
    Public Class DropDownCalendar
        Inherits Control

        Public Property DayOfWeekAbbreviation As DayOfWeekAbbreviation
        Public Property FirstDayOfWeek As CalendarDayOfWeek
        Public Property FirstMonth As Date
        Public Property Office2007ColorScheme As Office2007ColorScheme
        Public Property VisualStyle As VisualStyle
        Public Property WeekNumbers As Boolean
        Public Property WeekRule As System.Globalization.CalendarWeekRule
    End Class

    Public Enum CalendarDayOfWeek
        [Default]
    End Enum

    Public Enum DayOfWeekAbbreviation
        [Default]
    End Enum

    Public Enum EditStyle
        DropDown
        NoArrows
        ResizeWithButtons
        TextBox
    End Enum

    Public Enum Office2007ColorScheme
        Black
        Blue
    End Enum

    Public Enum VisualStyle
        Office2007
    End Enum

End Namespace
