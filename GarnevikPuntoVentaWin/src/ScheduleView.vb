' Hosts a Janus schedule control as a content view that offers a single Day/Week/Month view
' definition and prints through one print document. Delete and edit availability depend on the
' schedule's first selected appointment, and each selection change raises the current-item
' notification so the host can re-read CurrentItem, CanDelete and CanEdit. Reminders from the
' schedule are gathered into one ReminderForm that is created on demand and released when it
' closes. The layout is stored as a Base64 string in a settings row keyed by the class's full type
' name, and date changes ask the main form to refresh the status bar text.
Imports Janus.Windows.Schedule
Imports Janus.Windows.Schedule.Descriptors
Imports Janus.Windows.UI.CommandBars
Imports Janus.Windows.CalendarCombo
Imports System.IO
Imports System.Windows.Forms

Public Class ScheduleView
    Inherits ContentViewControl


#Region "Custom Designer Methods and Properties"
    Public Sub New()
        MyBase.New()

        'Llamada necesaria para el Diseñador.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    Public Overrides Function GetDefinedViews() As FolderView()
        Dim v As New FolderView("Day/Week/Month", ContentViewType.ScheduleView, String.Empty, Nothing)
        Return New FolderView() {v}
    End Function

    Public Overrides ReadOnly Property Printable() As Boolean
        Get
            Return True
        End Get
    End Property


    ''' <summary>
    ''' The preview and Print both use the same printDocument, so whatever the preview shows is what
    ''' Print sends.
    ''' </summary>
    Public Overrides Sub PrintPreview(ByVal ownerForm As System.Windows.Forms.Form)
        Dim dlg As New frmPrintPreview
        dlg.Show(Me.printDocument, ownerForm)
    End Sub

    Public Overrides Sub Print()
        Try
            Me.printDocument.Print()
        Catch ex As Exception
            ' A printing failure is shown as an error message box and not rethrown, so the caller
            ' cannot tell that printing failed.
            MessageBox.Show(ex.Message, ControlApp.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Overrides ReadOnly Property CurrentItem() As Object
        Get
            ' Only the first selected appointment counts as the current item. With nothing
            ' selected the result is Nothing, which makes CanDelete and CanEdit false.
            If Me.Schedule.SelectedAppointments.Count > 0 Then
                Return Me.Schedule.SelectedAppointments(0)
            Else : Return Nothing
            End If
        End Get
    End Property
    Public Overrides ReadOnly Property CanDelete() As Boolean
        Get
            ' The non-short-circuit And evaluates both operands, so AllowDelete is read even when
            ' nothing is selected. The result is True only when there is a selection and the
            ' schedule allows deletion.
            If Not CurrentItem Is Nothing And Me.Schedule.AllowDelete Then Return True Else : Return False
        End Get
    End Property
    Public Overrides ReadOnly Property CanEdit() As Boolean
        Get
            If Not CurrentItem Is Nothing And Me.Schedule.AllowEdit Then Return True Else : Return False
        End Get
    End Property

    Public Overrides Sub Delete()
        Dim i As Integer = 0
        ' The loop counts down from the last index. If a deletion removes the appointment from the
        ' selection, the lower indices still point at the same items. With three selected, it
        ' deletes indices 2, 1 and 0.
        For i = Me.Schedule.SelectedAppointments.Count - 1 To 0 Step -1
            Me.Schedule.SelectedAppointments(i).Delete()
        Next
    End Sub

    Public Overrides ReadOnly Property ControlCommandManager() As UICommandManager
        Get
            Return Me.commandManager
        End Get
    End Property

    Private Sub Schedule_SelectedAppointmentsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Schedule.SelectedAppointmentsChanged
        Me.OnCurrentItemChanged(EventArgs.Empty)
    End Sub

    Private Sub Schedule_AddingAppointment(ByVal sender As Object, ByVal e As Janus.Windows.Schedule.AddAppointmentEventArgs) Handles Schedule.AddingAppointment
        ' Only custom add actions are cancelled, so the schedule never performs them. Every other
        ' add action goes ahead.
        If e.AddAction = Janus.Windows.Schedule.AddAction.Custom Then e.Cancel = True

    End Sub

    Private Sub schedule1_RemovingRecurrentAppointment(ByVal sender As Object, ByVal e As Janus.Windows.Schedule.RemovingRecurrentAppointmentEventArgs) Handles Schedule.RemovingRecurrentAppointment
        Dim dlg As New RecurrenceOptionDialog
        ' The dialog lets the user choose between the single occurrence and the whole series. Any
        ' result other than OK cancels the removal entirely.
        dlg.ShowRecurrenceOptionDialog(e.RecurrentAppointment.Text, True)
        If dlg.DialogResult = System.Windows.Forms.DialogResult.OK Then
            e.DeleteTheSeries = dlg.ApplyToTheSeries
        Else : e.Cancel = True
        End If

    End Sub

    Public Overrides Function UpdateChanges() As Boolean
        ' Ends any pending in-place edit so callers see committed appointment data. This method
        ' always reports success.
        Me.Schedule.EndEdit()
        Return True
    End Function

    Private mReminderForm As ReminderForm
    Public Property ReminderForm() As ReminderForm
        Get
            Return mReminderForm
        End Get
        Set(ByVal value As ReminderForm)
            ' Assigning the same form does nothing. When the form is replaced, the old form is
            ' detached from its Closed event before it is disposed, so its closing cannot clear
            ' the new form.
            If mReminderForm Is value Then Exit Property
            If Not mReminderForm Is Nothing Then
                RemoveHandler mReminderForm.Closed, AddressOf ReminderForm_Closed
                mReminderForm.Dispose()
            End If
            mReminderForm = value
            If Not mReminderForm Is Nothing Then
                ' Closing the form sets the property back to Nothing, and the setter then disposes
                ' the closed form.
                AddHandler mReminderForm.Closed, AddressOf ReminderForm_Closed
            End If
        End Set
    End Property
    Private Sub ReminderForm_Closed(ByVal sender As Object, ByVal e As EventArgs)
        Me.ReminderForm = Nothing
    End Sub

    Private Sub Schedule_Reminder(ByVal sender As Object, ByVal e As Janus.Windows.Schedule.AppointmentEventArgs) Handles Schedule.Reminder

        ' The first reminder creates and shows the form. Later reminders that arrive while the
        ' form is open are added to it, and the form is brought to the front in both cases.
        If Me.ReminderForm Is Nothing Then
            Me.ReminderForm = New ReminderForm
            Me.ReminderForm.ShowReminderForm(Me.Schedule, e.Appointment)
            Me.ReminderForm.Focus()
            Me.ReminderForm.Update()
        Else
            Me.ReminderForm.AddItem(e.Appointment)
            Me.ReminderForm.Update()
        End If

        Me.ReminderForm.BringToFront()

    End Sub
#End Region

#Region "Appearance Settings"

    Public Overrides Sub SaveSettings()
        Dim dr As ConfigDataSet.ContentViewSettingsRow = ControlApp.ConfigDataSet.ContentViewSettings.FindByViewName(Me.GetType.FullName)
        If dr Is Nothing Then
            ' When no row exists yet, one is added with an empty layout, which the assignment
            ' below then fills.
            dr = ControlApp.ConfigDataSet.ContentViewSettings.AddContentViewSettingsRow(Me.GetType.FullName, String.Empty)
        End If
        dr.BeginEdit()
        Dim mstream As New MemoryStream
        ' The layout is written in binary to memory and then Base64-encoded so it fits the string
        ' Layout column.
        Me.Schedule.SaveLayoutFile(mstream)
        dr.Layout = Convert.ToBase64String(mstream.ToArray())
        mstream.Close()
        dr.EndEdit()
    End Sub

    Public Overrides Sub LoadSettings()
        ' Settings are read only when ReadSettingsFromDS is set. A missing row, or a null or empty
        ' layout, leaves the current layout unchanged.
        If (ControlApp.ReadSettingsFromDS) Then
            Dim dr As ConfigDataSet.ContentViewSettingsRow = ControlApp.ConfigDataSet.ContentViewSettings.FindByViewName(Me.GetType.FullName)
            If Not dr Is Nothing Then
                If Not dr.IsLayoutNull AndAlso dr.Layout.Length > 0 Then
                    Dim mstream As New MemoryStream(Convert.FromBase64String(dr.Layout))
                    Me.Schedule.LoadLayoutFile(mstream)
                    mstream.Close()
                End If
            End If
        End If
    End Sub

#End Region

#Region "Status Bar Info"
    Public Overrides ReadOnly Property StatusBarInfo() As String
        Get
            ' When more than one date is visible, the text shows the range, for example "March 03
            ' - March 09". Otherwise it shows the single date in the same month-and-day format.
            If Me.Schedule.Dates.Count > 1 Then
                Return (Me.Schedule.DateRange.Start.ToString("MMMM dd") + " - " + Me.Schedule.DateRange.End.ToString("MMMM dd"))
            Else : Return Me.Schedule.Date.ToString("MMMM dd")
            End If
        End Get
    End Property

    Private Sub Schedule_DatesChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Schedule.DatesChanged
        ' The main form may not exist yet, so the status bar refresh is skipped in that case.
        If Not ControlApp.MainForm Is Nothing Then
            ControlApp.MainForm.ResetStatusBarInfo("")
        End If
    End Sub

#End Region

    ''' <summary>
    ''' This override is empty and never calls the base method, so a dock change does nothing
    ''' through this path.
    ''' </summary>
    Protected Overrides Sub OnDockChanged(ByVal e As System.EventArgs)
    End Sub

#Region "Ribbon"

    Public Overloads Overrides ReadOnly Property RibbonControl() As Janus.Windows.Ribbon.Ribbon
        Get
            Return ribbon1
        End Get
    End Property
#End Region

    Private Sub Schedule_AppointmentChanged(ByVal sender As Object, ByVal e As Janus.Windows.Schedule.AppointmentChangeEventArgs) Handles Schedule.AppointmentChanged

    End Sub
End Class
