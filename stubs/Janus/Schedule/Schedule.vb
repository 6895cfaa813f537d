' Stand-in for the Janus WinForms control suite (Janus.Windows.Schedule): a day schedule (a date
' picker over a list of the day's appointments), its print document, and the reminder and
' recurrence dialogs that the schedule's events open. A double-click on the list adds an
' appointment (AddingAppointment may cancel it); its text is edited in place.
Imports System.Collections.ObjectModel
Imports System.Drawing.Printing
Imports System.IO

Namespace Janus.Windows.Schedule

    Public Enum AddAction
        [Default]
        Custom
    End Enum
    Public Enum BorderStyle
        [Default]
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

    Public Class Appointment
        Friend Schedule As Schedule
        Public Property Text As String = ""
        Friend Property StartTime As DateTime
        Friend Property EndTime As DateTime

        Public Sub Delete()
            If Schedule IsNot Nothing Then Schedule.Remove(Me)
        End Sub
    End Class

    Public Class ScheduleAppointmentCollection
        Inherits ReadOnlyCollection(Of Appointment)
        Friend Sub New(list As IList(Of Appointment))
            MyBase.New(list)
        End Sub
    End Class

    Public Class ScheduleDates
        Inherits ReadOnlyCollection(Of DateTime)
        Friend Sub New(list As IList(Of DateTime))
            MyBase.New(list)
        End Sub
    End Class

    Public Class DateRange
        Friend Sub New(start As DateTime, [end] As DateTime)
            Me.Start = start
            Me.End = [end]
        End Sub
        Public ReadOnly Property Start As DateTime
        Public ReadOnly Property [End] As DateTime
    End Class

    Public Class AddAppointmentEventArgs
        Inherits CancelEventArgs
        Public Sub New(action As AddAction)
            AddAction = action
        End Sub
        Public ReadOnly Property AddAction As AddAction
    End Class

    Public Class AppointmentEventArgs
        Inherits EventArgs
        Public Sub New(appointment As Appointment)
            Me.Appointment = appointment
        End Sub
        Public ReadOnly Property Appointment As Appointment
    End Class

    Public Class AppointmentChangeEventArgs
        Inherits AppointmentEventArgs
        Public Sub New(appointment As Appointment)
            MyBase.New(appointment)
        End Sub
    End Class

    Public Class RemovingRecurrentAppointmentEventArgs
        Inherits CancelEventArgs
        Public Sub New(appointment As Appointment)
            RecurrentAppointment = appointment
        End Sub
        Public ReadOnly Property RecurrentAppointment As Appointment
        Public Property DeleteTheSeries As Boolean
    End Class

    ''' <summary>
    ''' The schedule shows only the picked day as a plain list of appointments, unlike Janus, which
    ''' draws day, week and month calendar views.
    ''' </summary>
    Public Class Schedule
        Inherits UserControl
        Implements ISupportInitialize

        Private ReadOnly mAppointments As New List(Of Appointment)
        Private ReadOnly mPicker As New DateTimePicker() With {.Dock = DockStyle.Top, .Format = DateTimePickerFormat.Long}
        Private ReadOnly mList As New ListView() With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .LabelEdit = True, .HideSelection = False}

        Public Sub New()
            mList.Columns.Add("", 200)
            mList.Columns.Add("", 120)
            Controls.Add(mList)
            Controls.Add(mPicker)
            AddHandler mPicker.ValueChanged, Sub()
                                                 ShowDay()
                                                 RaiseEvent DatesChanged(Me, EventArgs.Empty)
                                             End Sub
            AddHandler mList.SelectedIndexChanged, Sub() RaiseEvent SelectedAppointmentsChanged(Me, EventArgs.Empty)
            AddHandler mList.MouseDoubleClick, Sub(s, e) If mList.GetItemAt(e.X, e.Y) Is Nothing Then AddAppointment()
            AddHandler mList.AfterLabelEdit, AddressOf LabelEdited
            ShowDay()
        End Sub

        Public Event AddingAppointment(sender As Object, e As AddAppointmentEventArgs)
        Public Event AppointmentChanged(sender As Object, e As AppointmentChangeEventArgs)
        Public Event DatesChanged As EventHandler
        ''' <summary>
        ''' Reminder is never raised in this stub, unlike Janus, which raises it when an
        ''' appointment's reminder comes due.
        ''' </summary>
        Public Event Reminder(sender As Object, e As AppointmentEventArgs)
        ''' <summary>
        ''' RemovingRecurrentAppointment is never raised here, since this stub has no recurring
        ''' appointments.
        ''' </summary>
        Public Event RemovingRecurrentAppointment(sender As Object, e As RemovingRecurrentAppointmentEventArgs)
        Public Event SelectedAppointmentsChanged As EventHandler

        Public Shadows Property BorderStyle As BorderStyle
        Public Property ImageList As ImageList
        Public Property Office2007ColorScheme As Office2007ColorScheme
        Public Property VisualStyle As VisualStyle
        ''' <summary>
        ''' VerticalScrollPosition is only stored and scrolls nothing here.
        ''' </summary>
        Public Property VerticalScrollPosition As Integer
        Public ReadOnly Property AllowDelete As Boolean = True
        Public ReadOnly Property AllowEdit As Boolean = True

        Public ReadOnly Property [Date] As DateTime
            Get
                Return mPicker.Value.Date
            End Get
        End Property

        ''' <summary>
        ''' Dates always holds exactly the one picked date here, unlike Janus, where it lists every
        ''' date the schedule shows.
        ''' </summary>
        Public ReadOnly Property Dates As ScheduleDates
            Get
                Return New ScheduleDates(New DateTime() {[Date]})
            End Get
        End Property

        Public ReadOnly Property DateRange As DateRange
            Get
                Return New DateRange([Date], [Date].AddDays(1).AddTicks(-1))
            End Get
        End Property

        Public ReadOnly Property SelectedAppointments As ScheduleAppointmentCollection
            Get
                Return New ScheduleAppointmentCollection(mList.SelectedItems.Cast(Of ListViewItem).Select(Function(i) DirectCast(i.Tag, Appointment)).ToList())
            End Get
        End Property

        Private Sub ShowDay()
            mList.Items.Clear()
            For Each a As Appointment In mAppointments.Where(Function(x) x.StartTime.Date = [Date]).OrderBy(Function(x) x.StartTime)
                mList.Items.Add(New ListViewItem(New String() {a.Text, a.StartTime.ToShortTimeString() & " - " & a.EndTime.ToShortTimeString()}) With {.Tag = a})
            Next
        End Sub

        Private Sub AddAppointment()
            Dim e As New AddAppointmentEventArgs(AddAction.Default)
            RaiseEvent AddingAppointment(Me, e)
            If e.Cancel Then Return
            Dim start As DateTime = [Date].AddHours(DateTime.Now.Hour + 1)
            Dim a As New Appointment() With {.Schedule = Me, .StartTime = start, .EndTime = start.AddHours(1)}
            mAppointments.Add(a)
            ShowDay()
            Dim item As ListViewItem = mList.Items.Cast(Of ListViewItem).First(Function(i) i.Tag Is a)
            item.Selected = True
            item.BeginEdit()
        End Sub

        Private Sub LabelEdited(sender As Object, e As LabelEditEventArgs)
            If e.Label Is Nothing Then Return
            Dim a As Appointment = DirectCast(mList.Items(e.Item).Tag, Appointment)
            a.Text = e.Label
            RaiseEvent AppointmentChanged(Me, New AppointmentChangeEventArgs(a))
        End Sub

        Friend Sub Remove(a As Appointment)
            mAppointments.Remove(a)
            a.Schedule = Nothing
            ShowDay()
            RaiseEvent SelectedAppointmentsChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Ends an edit in progress in the list.</summary>
        Public Sub EndEdit()
            If mList.Focused Then mList.Parent.Focus()
        End Sub

        Friend Function Lines() As IEnumerable(Of String)
            Return mList.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text & "  " & i.Text)
        End Function

        ''' <summary>Writes the date shown; LoadLayoutFile shows it again.</summary>
        Public Sub SaveLayoutFile(stream As Stream)
            Using w As New StreamWriter(stream, System.Text.Encoding.UTF8, 1024, True)
                w.WriteLine("Date=" & [Date].ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture))
            End Using
        End Sub

        Public Sub LoadLayoutFile(stream As Stream)
            Using r As New StreamReader(stream, System.Text.Encoding.UTF8, True, 1024, True)
                Dim line As String = r.ReadLine()
                Dim d As DateTime
                If line IsNot Nothing AndAlso line.StartsWith("Date=") AndAlso
                    DateTime.TryParseExact(line.Substring(5), "yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then
                    mPicker.Value = d
                End If
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Prints the schedule's date and the day's appointments.</summary>
    Public Class SchedulePrintDocument
        Inherits PrintDocument

        Public Property Schedule As Schedule
        ''' <summary>
        ''' GrayShading is ignored, and the page prints the day's date and text lines only, unlike
        ''' the Janus print document, which prints the schedule's view.
        ''' </summary>
        Public Property GrayShading As Boolean

        Protected Overrides Sub OnPrintPage(e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            If Schedule Is Nothing Then Return
            Dim y As Single = e.MarginBounds.Top
            Using f As New Font(FontFamily.GenericSansSerif, 10), bold As New Font(FontFamily.GenericSansSerif, 12, FontStyle.Bold)
                e.Graphics.DrawString(Schedule.Date.ToLongDateString(), bold, Brushes.Black, e.MarginBounds.Left, y)
                y += bold.GetHeight(e.Graphics) * 2
                For Each line As String In Schedule.Lines()
                    e.Graphics.DrawString(line, f, Brushes.Black, e.MarginBounds.Left, y)
                    y += f.GetHeight(e.Graphics)
                Next
            End Using
        End Sub
    End Class

    ''' <summary>Lists the appointments whose reminders are due.</summary>
    Public Class ReminderForm
        Inherits Form

        Private ReadOnly mList As New ListBox() With {.Dock = DockStyle.Fill}

        Public Sub New()
            Text = "Recordatorios"
            Size = New Size(360, 220)
            Controls.Add(mList)
        End Sub

        Public Sub ShowReminderForm(schedule As Schedule, appointment As Appointment)
            AddItem(appointment)
            Show(schedule.FindForm())
        End Sub

        Public Sub AddItem(appointment As Appointment)
            mList.Items.Add(appointment.StartTime.ToString("g") & "  " & appointment.Text)
        End Sub
    End Class

    ''' <summary>Asks whether a change applies to one occurrence or to the whole series.</summary>
    Public Class RecurrenceOptionDialog
        Inherits Form

        Private ReadOnly mLabel As New Label() With {.Dock = DockStyle.Top, .Height = 40}
        Private ReadOnly mOne As New RadioButton() With {.Text = "Solo esta ocurrencia", .Checked = True, .Location = New Point(12, 48), .AutoSize = True}
        Private ReadOnly mSeries As New RadioButton() With {.Text = "Toda la serie", .Location = New Point(12, 72), .AutoSize = True}

        Public Sub New()
            FormBorderStyle = FormBorderStyle.FixedDialog
            ClientSize = New Size(320, 140)
            Dim ok As New Button() With {.Text = "Aceptar", .DialogResult = DialogResult.OK, .Location = New Point(150, 104)}
            Dim cancel As New Button() With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel, .Location = New Point(235, 104)}
            Controls.AddRange(New Control() {mLabel, mOne, mSeries, ok, cancel})
            AcceptButton = ok
            CancelButton = cancel
        End Sub

        Public ReadOnly Property ApplyToTheSeries As Boolean
            Get
                Return mSeries.Checked
            End Get
        End Property

        Public Sub ShowRecurrenceOptionDialog(text As String, deleting As Boolean)
            Me.Text = text
            mLabel.Text = """" & text & """" & If(deleting, " es una cita periódica. ¿Qué desea eliminar?", " es una cita periódica. ¿Qué desea cambiar?")
            ShowDialog()
        End Sub
    End Class

End Namespace
