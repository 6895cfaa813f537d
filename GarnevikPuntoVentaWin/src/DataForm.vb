' Base edit window that loads, saves, processes, deletes and prints one record, handing the data
' work to a DataControl that a derived form assigns. Edit picks add or edit mode from the key,
' calls StartEdition and then shows the form as a dialog or as a plain window. Save, process,
' delete and cancel commands set Commited, DialogResult and HasChanges before closing. Commited is
' what OnClosing checks: when it is False, closing asks whether to save and goes back through
' UpdateChanges.
Imports System.ComponentModel
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Public Class DataForm

    ''' <summary>
    ''' When True, OnClosing closes without asking to save; set by successful save, process and
    ''' delete, and by cancel depending on a user setting.
    ''' </summary>
    Protected Commited As Boolean
    Dim mChanges As Boolean

    ''' <summary>
    ''' Set by Edit and updated after a save or process; derived StartEdition overrides can read it
    ''' through EditMode.
    ''' </summary>
    Friend mEditMode As DataFormEditMode
    Friend mPrimaryKey As String
    ''' <summary>
    ''' Sent as a string topic id to Help.ShowHelp; derived forms can replace it.
    ''' </summary>
    Protected mHelpTopicID As Integer = 12
    Protected mCanDelete As Boolean = True
    Protected mCanProcess As Boolean = False
    Protected mCanPrint As Boolean = False
    Protected mShowDialog As Boolean = True


    ''' <summary>
    ''' Modo edicion.
    ''' </summary>
    Public ReadOnly Property [EditMode] As DataFormEditMode
        Get
            Return mEditMode
        End Get
    End Property

    Protected Property [PrimaryKey] As String
        Get
            Return mPrimaryKey
        End Get
        Set(value As String)
            mPrimaryKey = value
        End Set
    End Property

    ''' <summary>
    ''' Edit resets this to False; successful save, process and delete set it True, so a caller can
    ''' tell that data was written even when the form is not modal.
    ''' </summary>
    Public Property [HasChanges] As Boolean
        Get
            Return mChanges
        End Get
        Set(value As Boolean)
            mChanges = value
        End Set
    End Property

    ''' <summary>
    ''' The setter shows and enables cmdProcess together, so a hidden process command is never
    ''' clickable.
    ''' </summary>
    Public Property CanProcess As Boolean
        Get
            Return mCanProcess
        End Get
        Set(value As Boolean)
            mCanProcess = value
            cmdProcess.IsVisible = mCanProcess
            cmdProcess.IsEnabled = mCanProcess
        End Set
    End Property


    'Forma de comportarse: ¿guardar cambios y salir o no?
    Public Property [SaveAndClose] As Boolean = True


    ''' <summary>
    ''' Blank or whitespace keys mean a new record: Edit("  ") trims to empty, goes to AddNew and
    ''' stores "-1" as the key. Returns True only for a modal form closed with OK; a non-modal form
    ''' always returns False.
    ''' </summary>
    Public Function Edit(Optional ByVal _PrimaryKey As String = "",
                        Optional ByVal CanDelete As Boolean = True,
                        Optional ByVal CanPrint As Boolean = False,
                        Optional ByVal CanProcess As Boolean = False,
                        Optional ByVal ShowDialog As Boolean = True) As Boolean

        Me.PrimaryKey = _PrimaryKey
        ' Assigned through the property so the process command's visibility updates right away.
        Me.CanProcess = CanProcess
        Me.mCanDelete = CanDelete
        Me.mCanPrint = CanPrint
        Me.mShowDialog = ShowDialog

        If _PrimaryKey.Trim() <> String.Empty Then

            Me.mEditMode = DataFormEditMode.Edit

            Me.btnDelete.Visible = CanDelete
            cmdDelete.IsEnabled = CanDelete

            cmdPrint.IsEnabled = CanPrint

        Else

            Me.mEditMode = DataFormEditMode.AddNew

            ' In add mode the key is "-1", not empty, so later code always finds a key set.
            Me.PrimaryKey = "-1"

            Me.btnDelete.Visible = False
            cmdPrint.IsEnabled = False
            cmdDelete.IsEnabled = False

        End If

        Me.HasChanges = False

        ' Runs after the mode and key are set, so an override can load the right record or prepare
        ' a blank one.
        Me.StartEdition()

        Cursor.Current = Cursors.Default

        If ShowDialog Then
            Dim res As DialogResult = Me.ShowDialog()

            If res = DialogResult.OK Then
                Return True
            Else
                Return False
            End If

        Else
            ' Show returns at once, so no dialog result is available here.
            Me.Show()
            Return False
        End If
    End Function


    '*** Plantilla para uso con controles de datos

    Protected Property [DataControl] As DataControl


    ''' <summary>
    ''' Hook for derived forms to load or reset their controls; the base does nothing. Also called
    ''' again after a save or process that keeps the form open.
    ''' </summary>
    Protected Overridable Sub StartEdition()

    End Sub

    Protected Overridable Function ValidateData() As Boolean
        Return DataControl.ValidateData()
    End Function

    Protected Overridable Function SaveData() As Boolean
        Return DataControl.SaveData()
    End Function

    ''' <summary>
    ''' Kept in a field so OnProcessCommand can read the outcome after UpdateChanges returns; starts
    ''' as Cancelado.
    ''' </summary>
    Private mProcessResult As ProcessResult = ProcessResult.Cancelado

    ''' <summary>
    ''' The record is saved before it is processed. IsProcessing stays True the whole time and is
    ''' reset on every exit path. Only a result other than ErrorDeOrigenDeDatos or Cancelado returns
    ''' True.
    ''' </summary>
    Protected Overridable Function ProcessData() As Boolean


        DataControl.IsProcessing = True

        If DataControl.SaveData Then

            ' A new record gets its key from the save, and the form changes to edit mode before
            ' processing, so it stays on the saved row.
            mPrimaryKey = DataControl.PrimaryKey
            Me.mEditMode = DataFormEditMode.Edit

            StartEdition()

            mProcessResult = DataControl.ProcessData()


            Select Case mProcessResult

                Case ProcessResult.Exito
                    'Esta Ok....
                    If DataControl.HasToPrint = True Then

                        ' Only shown when processing succeeded and the control asks for printing;
                        ' the print preview is sent HasToPrint as its second argument.
                        Dim msgresult As System.Windows.Forms.DialogResult = MessageBox.Show(ControlApp.ControlApplication.AppResources.GetString("PrintConfirmation"), ControlApp.ControlApplication.AppResources.GetString("PrintCaption"), _
                                                                            MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

                        If msgresult = Windows.Forms.DialogResult.Yes Then
                            'Si lo quieren imprimir....
                            DataControl.Print(PrintModeEnum.Preview, DataControl.HasToPrint)

                        End If
                    End If

                ' The key is read back from the source, the form reloads that record, and the call
                ' counts as a failure.
                Case ProcessResult.ErrorDeOrigenDeDatos
                    mPrimaryKey = DataControl.GetFromOrigen()
                    Me.mEditMode = DataFormEditMode.Edit
                    StartEdition()
                    DataControl.IsProcessing = False
                    Return False
                Case ProcessResult.Cancelado
                    DataControl.IsProcessing = False
                    Return False
            End Select


            DataControl.IsProcessing = False
            Return True

        Else

            DataControl.IsProcessing = False
            Return False

        End If

    End Function

    Protected Overridable Function DeleteRow(ByRef strMessage As String) As Boolean
        Return DataControl.DeleteRow(strMessage)
    End Function


    ''' <summary>
    ''' Validation runs first and stops the call before the cursor changes. Any exception from
    ''' saving or processing is shown in a balloon message and turned into False, so callers only
    ''' see a Boolean.
    ''' </summary>
    Public Function UpdateChanges(Optional ByVal Process As Boolean = False) As Boolean

        If Not ValidateData() Then
            Return False
        End If

        Try

            Cursor.Current = Cursors.WaitCursor

            If Process Then
                Return ProcessData()
            Else
                Return SaveData()
            End If

        Catch ex As Exception

            ControlApp.ControlApplication.BallonMsg(ex.Message, CStr(ControlApp.MessageCaption), ToolTipIcon.Error)
            Cursor.Current = Cursors.Arrow
            Return False
        End Try

    End Function

    ''' <summary>
    ''' The button frame is hidden and the "Standard" command bar is shown, so commands reach the
    ''' form through commandManager.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)

        MyBase.OnLoad(e)

        If ControlApp.MainForm IsNot Nothing Then
            ControlApp.MainForm.VisualStyleManager1.AddControl(Me, True)
        End If

        buttonFrame.Visible = False

        commandManager.CommandBars("Standard").Visible = True


    End Sub

    ''' <summary>
    ''' The prompt is skipped if another handler already cancelled the close or the form is
    ''' Commited. Yes saves without processing and cancels the close if the save fails; No discards
    ''' the current edit; Cancel keeps the form open.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As CancelEventArgs)
        MyBase.OnClosing(e)
        If Not e.Cancel Then
            If Not Me.Commited Then

                Select Case MessageBox.Show(ControlApp.ControlApplication.AppResources.GetString("SaveConfirmation"), CStr(ControlApp.MessageCaption), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                    Case Windows.Forms.DialogResult.Yes
                        If Not UpdateChanges() Then
                            e.Cancel = True
                        Else
                            '**** Cerramos la forma ..
                            ' Commited comes before DialogResult on every path: under Mono, setting the
                            ' DialogResult of a modal form runs the closing events at once.
                            Me.Commited = True
                            Me.DialogResult = Windows.Forms.DialogResult.OK
                            Me.HasChanges = True
                        End If
                    Case Windows.Forms.DialogResult.No
                        Me.DataControl.CurrencyManager.CancelCurrentEdit()
                    Case Windows.Forms.DialogResult.Cancel
                        e.Cancel = True
                End Select
            End If
        End If
        ' Runs on every path, including a cancelled close.
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        OnCancelCommand()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        OnSaveCommand()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        onDeleteCommand()
    End Sub

    ''' <summary>
    ''' Built-in commands go to their overridable handlers; any other key goes to
    ''' OnOtherCommandClick so derived forms can add commands.
    ''' </summary>
    Private Sub commandManager_CommandClick(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles commandManager.CommandClick

        Select Case e.Command.Key

            Case Me.cmdProcess.Key : OnProcessCommand()
            Case Me.cmdSave.Key : OnSaveCommand()
            Case Me.cmdCancel.Key : OnCancelCommand()
            Case Me.cmdDelete.Key : onDeleteCommand()
            Case Me.cmdPrint.Key : OnPrintCommand()
            Case Me.cmdHelp.Key : onHelpCommand()
            Case Else
                OnOtherCommandClick(e.Command.Key)

        End Select

    End Sub

    Protected Overridable Sub OnOtherCommandClick(ByVal key As String)

    End Sub

    ''' <summary>
    ''' On success, Commited is set before DialogResult so the closing prompt is skipped; the form
    ''' is closed explicitly only when processing ended with Exito.
    ''' </summary>
    Protected Overridable Sub OnProcessCommand()

        Cursor.Current = Cursors.WaitCursor

        If UpdateChanges(True) Then

            Cursor.Current = Cursors.Default
            Me.Commited = True
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.HasChanges = True

            Select Case Me.mProcessResult
                Case ProcessResult.Exito
                    Me.Close()
                Case ProcessResult.Cancelado

            End Select
        End If

    End Sub

    ''' <summary>
    ''' With SaveAndClose False the form stays open after saving and runs the same mode setup as
    ''' Edit. For example, a new record saved here takes its key from DataControl, changes to Edit,
    ''' and turns on delete and print according to the flags given to Edit.
    ''' </summary>
    Protected Overridable Sub OnSaveCommand()

        Cursor.Current = Cursors.WaitCursor

        If UpdateChanges(Process:=False) Then


            If Me.SaveAndClose Then

                Cursor.Current = Cursors.Default
                'Update state for forms on closing event.
                Me.Commited = True
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.HasChanges = True
                Me.Close()

            Else


                Cursor.Current = Cursors.WaitCursor

                ' Only add mode adopts the key from the control; in edit mode the current key is
                ' kept.
                If Me.mEditMode = DataFormEditMode.AddNew Then Me.PrimaryKey = DataControl.PrimaryKey

                If Me.PrimaryKey.Trim <> String.Empty Then

                    Me.mEditMode = DataFormEditMode.Edit

                    Me.btnDelete.Visible = Me.mCanDelete
                    Me.cmdDelete.IsEnabled = Me.mCanDelete

                    Me.cmdPrint.IsEnabled = Me.mCanPrint

                Else

                    Me.mEditMode = DataFormEditMode.AddNew

                    ' An empty key after saving puts the form back in add mode with the "-1"
                    ' placeholder.
                    Me.PrimaryKey = "-1"

                    Me.btnDelete.Visible = False
                    Me.cmdPrint.IsEnabled = False
                    Me.cmdDelete.IsEnabled = False

                End If

                Me.HasChanges = False

                Me.StartEdition()

                Cursor.Current = Cursors.Default

            End If

        End If

    End Sub

    ''' <summary>
    ''' Pending edits are discarded first. With PromptSaveAtCancel True, Commited stays False, so
    ''' OnClosing still asks whether to save.
    ''' </summary>
    Protected Overridable Sub OnCancelCommand()
        Me.DataControl.CurrencyManager.CancelCurrentEdit()
        Commited = Not My.Settings.PromptSaveAtCancel
        DialogResult = Windows.Forms.DialogResult.Cancel
        HasChanges = False
        Close()
    End Sub

    Protected Overridable Sub onDeleteCommand()

        ' Answering No leaves the form and the record unchanged.
        If MessageBox.Show(ControlApp.ControlApplication.AppResources.GetString("ConfirmDelete"), CStr(ControlApp.MessageCaption), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Dim strMessage As String = String.Empty
        Cursor.Current = Cursors.WaitCursor

        ' DeleteRow can return a reason through strMessage; a failure with a blank message shows
        ' nothing.
        If Me.DeleteRow(strMessage) Then

            Cursor.Current = Cursors.Default
            Me.Commited = True
            Me.HasChanges = True
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        Else

            Cursor.Current = Cursors.Default
            If strMessage.Trim() <> String.Empty Then
                ControlApp.ControlApplication.BallonMsg(strMessage, "", ToolTipIcon.Error)
            End If
        End If
    End Sub


    Protected Overridable Sub OnPrintCommand()
        ' Unlike the print after processing, this always sends False as the second argument.
        DataControl.Print(PrintModeEnum.Preview, False)
    End Sub

    Protected Overridable Sub onHelpCommand()

        Try
            ' The help file comes from the main form's help provider; any error, including a
            ' missing main form, is shown as a balloon using the ErrorHelp resource.
            Help.ShowHelp(Me, ControlApp.MainForm.HelpProvider1.HelpNamespace, HelpNavigator.TopicId, mHelpTopicID.ToString)

        Catch ex As Exception
            ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("ErrorHelp") & vbNewLine & ex.Message, "", ToolTipIcon.Error)
        End Try

    End Sub

End Class
