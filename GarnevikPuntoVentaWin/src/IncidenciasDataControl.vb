' Edits one attendance incident in two modes: the first tab records a single-day incident for an
' employee, checked against that day's attendance data, and the second records a vacation span
' with start and end dates. SetDataSource loads the record, and SetBinding binds both tabs to the
' same Incidencias row, derives edit rights from Estatus, and picks the tab from Movimiento.
' SetBinding also builds the personnel catalog for the row's branch before LoadCombos fills the
' combos from it. On save, ValidateData copies the active tab's inputs into the row, and SaveData
' sends the DataSet through the save call for that tab. DeleteRow cancels the movement after an
' authorization dialog, and Print previews or prints it.
Imports Garnevik.PuntoVenta.Library.HumanResources
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library
Imports CrystalDecisions.CrystalReports.Engine
Imports Janus.Windows.GridEX
Public NotInheritable Class IncidenciasDataControl

    ''' <summary>
    ''' Built when the control is created, from the operation mode and web service settings. Later
    ''' code casts it to IVacaciones and IMovimiento, so the factory's object must implement both or
    ''' those casts throw InvalidCastException.
    ''' </summary>
    Private IIncidencia As IDataClass = Garnevik.PuntoVenta.Library.HumanResources.IncidenciasFactory.Create(My.Settings.OperationMode, My.Settings.WebServiceURL)
    ''' <summary>
    ''' Stays Nothing until SetBinding creates it for a branch. LoadCombos and cmdSearch_Click
    ''' depend on it, and cmdSearch_Click also casts it to IAsistencia.
    ''' </summary>
    Private IPersonal As IDataCatalog
    Private ds As DataSet

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The stored PrimaryKey is reused by ValidateData, DeleteRow and Print to identify the record.
    ''' </summary>
    Public Overrides Sub SetDataSource(ByVal PrimaryKey As String)
        DataSet = IIncidencia.GetRecord(PrimaryKey)
        Me.PrimaryKey = PrimaryKey
    End Sub

    ''' <summary>
    ''' Every input on both tabs follows AllowEdit. The search button is hidden rather than made
    ''' read-only because it writes into the result labels.
    ''' </summary>
    Protected Overrides Sub OnAllowEditChanged()
        MyBase.OnAllowEditChanged()
        cmbPersonal.ReadOnly = Not AllowEdit
        CalendarCombo1.ReadOnly = Not AllowEdit
        cmbConcepto.ReadOnly = Not AllowEdit
        txtObservaciones.ReadOnly = Not AllowEdit
        cmdSearch.Visible = AllowEdit
        'Vacaciones
        cmbPersonal2.ReadOnly = Not AllowEdit
        cmbFechaDe.ReadOnly = Not AllowEdit
        cmbFechaA.ReadOnly = Not AllowEdit
        cmbConcepto2.ReadOnly = Not AllowEdit
        txtObservaciones2.ReadOnly = Not AllowEdit
    End Sub

    Public Overrides Sub SetBinding()

        DataMember = HumanResources.Incidencias.TableName

        CalendarCombo1.Controls.Clear()
        cmbFechaDe.Controls.Clear()
        cmbFechaA.Controls.Clear()

        ' Both tabs bind their employee, concept and notes controls to the same Personal, Concepto
        ' and Observaciones columns, so ValidateData writes the active tab's values back
        ' explicitly.
        AddBinding(cmbPersonal, "Value", "Personal", "")
        AddBinding(CalendarCombo1, "BindableValue", "FechaEmision", "")
        ' These labels show attendance data. They are bound for existing records and overwritten
        ' by cmdSearch_Click when the user searches.
        AddBinding(lblEstatusDia, "Text", "EstatusDia", "")
        AddBinding(lblHoraEntrada, "Text", "HorarioEntrada", "")
        AddBinding(lblEntrada, "Text", "Entrada", "")
        AddBinding(lblHoraSalida, "Text", "HorarioSalida", "")
        AddBinding(lblSalida, "Text", "Salida", "")
        AddBinding(lblFalta, "Text", "EsFalta", "")
        AddBinding(lblRetardo, "Text", "EsRetardo", "")
        AddBinding(lblJornadaIncompleta, "Text", "EsJornadaIncompleta", "")
        AddBinding(lblMov, "Text", "Mov", "")
        AddBinding(cmbConcepto, "Value", "Concepto", "")
        AddBinding(txtObservaciones, "Text", "Observaciones", "")

        AddBinding(cmbPersonal2, "Value", "Personal", "")
        AddBinding(cmbFechaDe, "BindableValue", "FechaD", "")
        AddBinding(cmbFechaA, "BindableValue", "FechaA", "")
        AddBinding(cmbConcepto2, "Value", "Concepto", "")
        AddBinding(txtObservaciones2, "Text", "Observaciones", "")

        Select Case EditMode
            Case DataFormEditMode.Edit

                ' Estatus is kept as Object, so each test below is a late-bound string comparison.
                Dim _Estatus As Object = DataRowView.Item("Estatus")

                ' Only an unposted record stays editable, and its second movement label turns red.
                If _Estatus = "SINAFECTAR" Then
                    Me.AllowEdit = True
                    Me.lblMov2.ForeColor = System.Drawing.Color.Red
                ElseIf Not (_Estatus <> "PROCESAR" AndAlso _Estatus <> "CONFIRMAR" AndAlso _Estatus <> "PENDIENTE" _
                    AndAlso _Estatus <> "CANCELADO") OrElse _Estatus = "CONCLUIDO" Then
                    Me.AllowEdit = False
                    Me.lblMov2.ForeColor = System.Drawing.Color.Black
                Else
                    Me.AllowEdit = False
                End If


                ' Copies the working branch into Sucursal so the row and the personnel catalog
                ' built next refer to the same branch.
                DataRowView.Row.Item("Sucursal") = DataRowView.Item("SucursalTrabajo")
                IPersonal = PersonalFactory.Create(My.Settings.OperationMode, My.Settings.WebServiceURL, DataRowView.Item("SucursalTrabajo"))

                ' The tab chosen here decides which path ValidateData and SaveData take, because
                ' both check which tab is selected. Disabling the other tab keeps the user on it.
                ' The trimmed value must match "Vacaciones" exactly.
                If DataRowView.Item("Movimiento").ToString.Trim = "Vacaciones" Then
                    MainTab.TabPages.Item(1).Selected = True
                    Me.MainTab.TabPages(0).Enabled = False
                Else
                    Me.MainTab.TabPages(0).Selected = True
                    Me.MainTab.TabPages(1).Enabled = False
                End If


            Case DataFormEditMode.AddNew
                ' AddNew appends a row and makes it current, so DataRowView refers to the new row
                ' before Sucursal is set. No tab is forced here, so the tab the user has selected
                ' at save time decides the save path.
                CurrencyManager.AddNew()
                AllowEdit = True
                DataRowView.Row.Item("Sucursal") = My.Settings.Sucursal
                IPersonal = PersonalFactory.Create(My.Settings.OperationMode, My.Settings.WebServiceURL, My.Settings.Sucursal)
        End Select

        ' Must run after IPersonal is assigned above, because LoadCombos reads it. An EditMode
        ' other than Edit or AddNew reaches this line with IPersonal unset.
        LoadCombos()

    End Sub

    Protected Overrides Sub LoadCombos()
        MyBase.LoadCombos()
        ' The personnel query runs separately for each tab's employee combo. Both concept combos
        ' come from the shared attendance-concepts catalog.
        ControlApp.LoadCombo(cmbPersonal, IPersonal.GetDataSet("1=1").Tables(HumanResources.Personal.TableName), HumanResources.Personal.ValueMember, HumanResources.Personal.DisplayMember)
        ControlApp.LoadCombo(cmbConcepto, ControlApp.ControlApplication.Catalogos.GetCatalog(Utilities.CatalogoEnum.ConceptosAsistencia), Catalogs.Conceptos.ValueMember, Catalogs.Conceptos.DisplayMember)

        ControlApp.LoadCombo(cmbPersonal2, IPersonal.GetDataSet("1=1").Tables(HumanResources.Personal.TableName), HumanResources.Personal.ValueMember, HumanResources.Personal.DisplayMember)
        ControlApp.LoadCombo(cmbConcepto2, ControlApp.ControlApplication.Catalogos.GetCatalog(Utilities.CatalogoEnum.ConceptosAsistencia), Catalogs.Conceptos.ValueMember, Catalogs.Conceptos.DisplayMember)

    End Sub

    Public Overrides Function ValidateData() As Boolean

        ' lblMov is filled only by cmdSearch_Click and cleared by CleanControls when the employee
        ' or date changes. So a single-day incident needs a fresh search after its last edit. The
        ' non-short-circuit And evaluates both sides every time.
        If String.IsNullOrEmpty(lblMov.Text.Trim) And Me.MainTab.TabPages(0).Selected = True Then
            MessageBox.Show(ControlApp.ControlApplication.AppResources.GetString("ValidateIncidence"), String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        ElseIf cmbFechaDe.Value > cmbFechaA.Value And Me.MainTab.TabPages(1).Selected = True Then
            MessageBox.Show(ControlApp.ControlApplication.AppResources.GetString("ErrorInDatesIncidence"), String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False

        Else
            ' Writes the stored key into the row's key column before the row is saved.
            DataRowView.Row.Item(HumanResources.Incidencias.PrimaryKeyName) = PrimaryKey

            ' Because both tabs share columns, whichever tab was bound last may hold stale values.
            ' Copying from the selected tab makes its inputs the ones that are saved.
            If Me.MainTab.TabPages(0).Selected = True Then
                DataRowView.Item("Observaciones") = txtObservaciones.Text
                DataRowView.Item("Concepto") = cmbConcepto.Value
                DataRowView.Item("Personal") = cmbPersonal.Value
            ElseIf Me.MainTab.TabPages(1).Selected = True Then
                DataRowView.Item("Observaciones") = txtObservaciones2.Text
                DataRowView.Item("Concepto") = cmbConcepto2.Value
                DataRowView.Item("Personal") = cmbPersonal2.Value
            End If


            ' ValidateChildren raises each control's Validating handler, and it returns False if
            ' any of them sets e.Cancel. The handlers only block on fields of the selected tab.
            Return ValidateChildren()
        End If

    End Function

    Public Overrides Function SaveData() As Boolean

        ' Commits any pending binding edits into the row, so the saved DataSet includes the latest
        ' control values.
        CurrencyManager.EndCurrentEdit()

        If Me.MainTab.TabPages(0).Selected = True Then
            IIncidencia.SaveDataSet(DataSet)
        ElseIf Me.MainTab.TabPages(1).Selected = True Then
            ' Vacation records go through IVacaciones.SaveVacaciones instead of the generic
            ' SaveDataSet.
            CType(IIncidencia, IVacaciones).SaveVacaciones(DataSet)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Removes a record by cancelling the movement, never by deleting the row. An authorization
    ''' dialog must first succeed for a Cancelacion operation on this record's key.
    ''' </summary>
    Public Overrides Function DeleteRow(ByRef strMessage As String) As Boolean
        Dim motivo As String = String.Empty
        Using _Authorization As New frmAuthorize

            With _Authorization
                .Autorizacion = ControlApp.ControlApplication.AppResources.GetString("AuthorizationRequiredCancel")
                .TipoAutorizacion = Garnevik.PuntoVenta.Library.Common.Utilities.TipoOperacion.Cancelacion
                .id = PrimaryKey

                ' OK supplies the reason and Cancel aborts. Any other dialog result goes on with
                ' an empty reason.
                Select Case .ShowDialog()
                    Case Windows.Forms.DialogResult.OK
                        motivo = .Motivo
                    Case Windows.Forms.DialogResult.Cancel
                        Return False
                End Select

            End With

            ' Passes the authorizing user's key and the reason. strMessage is passed ByRef
            ' straight to Cancel, so the caller sees whatever message Cancel sets.
            If CType(IIncidencia, IMovimiento).Cancel(PrimaryKey, _Authorization.Usuario.clv_usuario, motivo, strMessage) = True Then
                Return True
            Else
                Return False
            End If
        End Using
    End Function

    Public Overrides Sub Print(Optional ByVal PrintMode As PrintModeEnum = PrintModeEnum.Preview, Optional ByVal AutomaticPrinting As Boolean = False)

        Dim Report As String = String.Empty

        ' Only PROCESAR has a report, the vacation format. CANCELADO and SINAFECTAR warn with the
        ' status name appended, and every other status returns without any message.
        Select Case DataRowView.Item("Estatus")

            Case "CANCELADO", "SINAFECTAR"
                ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("CannotPrint") & Space(1) & DataRowView.Item("Estatus"), "", ToolTipIcon.Warning)
                Exit Sub
            Case "PROCESAR"
                Report = "crFormatoVacaciones.rpt"
            Case Else
                Exit Sub
        End Select

        Try

            ' The wait cursor is reset after loading and again at the end of the method, so it
            ' also returns to normal after a caught error.
            Cursor.Current = Cursors.WaitCursor
            Using ObjReport As New ReportDocument

                ' The report is fed from the movement's own reporting DataSet, not the edited row.
                Dim _ds As DataSet = CType(IIncidencia, IMovimiento).GetReporte(PrimaryKey)


                With ObjReport
                    .Load(IO.Path.Combine(My.Settings.ReportsPath, Report))
                    .SetDataSource(_ds)
                End With

                Cursor.Current = Cursors.Default

                Select Case PrintMode

                    Case PrintModeEnum.Preview
                        Dim Reporte As New frmReportPreview
                        Reporte.crViewer.ReportSource = ObjReport
                        Reporte.ShowDialog(DataRowView.Item("ID"))

                    Case PrintModeEnum.ToPrinter

                        ' Prints one uncollated copy. Start and end pages of 0 make Crystal
                        ' Reports print the whole report.
                        ObjReport.PrintToPrinter(1, False, 0, 0)

                End Select
            End Using

        Catch ex As Exception
            ' Load, data or printer errors appear as a balloon message. The Using block still
            ' disposes the report.
            ControlApp.ControlApplication.BallonMsg(ex.Message, "", ToolTipIcon.Error)
        End Try

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Fills the attendance labels for the chosen date and employee. A filled lblMov is what lets
    ''' ValidateData accept a single-day incident.
    ''' </summary>
    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click

        ' Without a date no query runs, and the labels keep whatever they show.
        If CalendarCombo1.Text <> String.Empty Then
            Try
                ' Only the first row of the returned Personal table is read. An empty result, a
                ' missing column, or an IPersonal that is not IAsistencia all end in the generic
                ' search-error message.
                Dim _ds As DataSet = CType(IPersonal, IAsistencia).GetAsistenciasXFecha(CalendarCombo1.Value, cmbPersonal.Value)
                Me.lblEstatusDia.Text = Utilities.SqlValidators.doZeroStringIfDBNull(_ds.Tables(HumanResources.Personal.TableName).Rows(0).Item("EstatusDia"))
                Me.lblHoraEntrada.Text = Utilities.SqlValidators.doZeroStringIfDBNull(_ds.Tables(HumanResources.Personal.TableName).Rows(0).Item("HorarioEntrada"))
                Me.lblEntrada.Text = Utilities.SqlValidators.doZeroStringIfDBNull(_ds.Tables(HumanResources.Personal.TableName).Rows(0).Item("Entrada"))
                Me.lblHoraSalida.Text = Utilities.SqlValidators.doZeroStringIfDBNull(_ds.Tables(HumanResources.Personal.TableName).Rows(0).Item("HorarioSalida"))
                Me.lblSalida.Text = Utilities.SqlValidators.doZeroStringIfDBNull(_ds.Tables(HumanResources.Personal.TableName).Rows(0).Item("Salida"))
                Me.lblFalta.Text = Utilities.SqlValidators.doZeroStringIfDBNull(_ds.Tables(HumanResources.Personal.TableName).Rows(0).Item("EsFalta"))
                Me.lblRetardo.Text = Utilities.SqlValidators.doZeroStringIfDBNull(_ds.Tables(HumanResources.Personal.TableName).Rows(0).Item("EsRetardo"))
                Me.lblJornadaIncompleta.Text = Utilities.SqlValidators.doZeroStringIfDBNull(_ds.Tables(HumanResources.Personal.TableName).Rows(0).Item("EsJornadaIncompleta"))
                Me.lblMov.Text = Utilities.SqlValidators.doZeroStringIfDBNull(_ds.Tables(HumanResources.Personal.TableName).Rows(0).Item("Mov"))
            Catch ex As Exception
                MessageBox.Show(ControlApp.ControlApplication.AppResources.GetString("ErrorInSearchIncidence"), String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Like the other Validating handlers, this one only flags an empty field while its own tab is
    ''' selected. That way the hidden tab's empty fields never make ValidateChildren fail.
    ''' </summary>
    Private Sub CalendarCombo1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CalendarCombo1.Validating

        If String.IsNullOrEmpty(Me.CalendarCombo1.Text.Trim) And Me.MainTab.TabPages(0).Selected = True Then
            ErrorProvider1.SetError(CalendarCombo1, ControlApp.ControlApplication.AppResources.GetString("RequiredDate"))
            e.Cancel = True
        Else
            ErrorProvider1.SetError(CalendarCombo1, String.Empty)
        End If
    End Sub
    Private Sub cmbPersonal_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbPersonal.Validating

        If String.IsNullOrEmpty(Me.cmbPersonal.Text.Trim) And Me.MainTab.TabPages(0).Selected = True Then
            ErrorProvider1.SetError(cmbPersonal, ControlApp.ControlApplication.AppResources.GetString("RequiredName"))
            e.Cancel = True
        Else
            ErrorProvider1.SetError(cmbPersonal, String.Empty)
        End If
    End Sub

    Private Sub EditObservaciones_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtObservaciones.Validating

        If String.IsNullOrEmpty(Me.txtObservaciones.Text.Trim) And Me.MainTab.TabPages(0).Selected = True Then
            ErrorProvider1.SetError(txtObservaciones, ControlApp.ControlApplication.AppResources.GetString("RequiredArguments"))
            e.Cancel = True
        Else
            ErrorProvider1.SetError(txtObservaciones, String.Empty)
        End If
    End Sub

    Private Sub cmbConcepto_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbConcepto.Validating

        If String.IsNullOrEmpty(Me.cmbConcepto.Text.Trim) And Me.MainTab.TabPages(0).Selected = True Then
            ErrorProvider1.SetError(cmbConcepto, ControlApp.ControlApplication.AppResources.GetString("RequiredConcept"))
            e.Cancel = True
        Else
            ErrorProvider1.SetError(cmbConcepto, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Changing the employee invalidates the previous search. CleanControls clears lblMov, and
    ''' ValidateData then requires a new search.
    ''' </summary>
    Private Sub cmbPersonal_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPersonal.ValueChanged
        CleanControls()
    End Sub

    ''' <summary>
    ''' Changing the date has the same effect as changing the employee: the search results are
    ''' cleared and must be fetched again.
    ''' </summary>
    Private Sub CalendarCombo1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CalendarCombo1.ValueChanged
        CleanControls()
    End Sub

    ''' <summary>
    ''' Clears only the first tab's search result labels. The inputs are left as they are.
    ''' </summary>
    Private Sub CleanControls()
        Me.lblEstatusDia.Text = String.Empty
        Me.lblHoraEntrada.Text = String.Empty
        Me.lblEntrada.Text = String.Empty
        Me.lblHoraSalida.Text = String.Empty
        Me.lblSalida.Text = String.Empty
        Me.lblFalta.Text = String.Empty
        Me.lblRetardo.Text = String.Empty
        Me.lblJornadaIncompleta.Text = String.Empty
        Me.lblMov.Text = String.Empty
    End Sub


    ''' <summary>
    ''' The vacation tab's handlers follow the same rule, but they only take effect while the second
    ''' tab is selected.
    ''' </summary>
    Private Sub cmbPersonal2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbPersonal2.Validating
        If String.IsNullOrEmpty(Me.cmbPersonal2.Text.Trim) And Me.MainTab.TabPages(1).Selected = True Then
            ErrorProvider1.SetError(cmbPersonal2, ControlApp.ControlApplication.AppResources.GetString("RequiredName"))
            e.Cancel = True
        Else
            ErrorProvider1.SetError(cmbPersonal2, String.Empty)
        End If
    End Sub
    Private Sub cmbFechaDe_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbFechaDe.Validating

        If String.IsNullOrEmpty(Me.cmbFechaDe.Text.Trim) And Me.MainTab.TabPages(1).Selected = True Then
            ErrorProvider1.SetError(cmbFechaDe, ControlApp.ControlApplication.AppResources.GetString("RequiredDate"))
            e.Cancel = True
        Else
            ErrorProvider1.SetError(cmbFechaDe, String.Empty)
        End If
    End Sub
    Private Sub cmbFechaA_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbFechaA.Validating

        If String.IsNullOrEmpty(Me.cmbFechaA.Text.Trim) And Me.MainTab.TabPages(1).Selected = True Then
            ErrorProvider1.SetError(cmbFechaA, ControlApp.ControlApplication.AppResources.GetString("RequiredDate"))
            e.Cancel = True
        Else
            ErrorProvider1.SetError(cmbFechaA, String.Empty)
        End If
    End Sub
    Private Sub cmbConcepto2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbConcepto2.Validating

        If String.IsNullOrEmpty(Me.cmbConcepto2.Text.Trim) And Me.MainTab.TabPages(1).Selected = True Then
            ErrorProvider1.SetError(cmbConcepto2, ControlApp.ControlApplication.AppResources.GetString("RequiredConcept"))
            e.Cancel = True
        Else
            ErrorProvider1.SetError(cmbConcepto2, String.Empty)
        End If
    End Sub
    Private Sub txtObservaciones2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtObservaciones2.Validating

        If String.IsNullOrEmpty(Me.txtObservaciones2.Text.Trim) And Me.MainTab.TabPages(1).Selected = True Then
            ErrorProvider1.SetError(txtObservaciones2, ControlApp.ControlApplication.AppResources.GetString("RequiredArguments"))
            e.Cancel = True
        Else
            ErrorProvider1.SetError(txtObservaciones2, String.Empty)
        End If
    End Sub

    Private Sub IncidenciasDataControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' With this mode, focus can leave a field whose Validating handler set e.Cancel. The error
        ' icon stays, and ValidateChildren still reports the failure at save.
        Me.AutoValidate = Windows.Forms.AutoValidate.EnableAllowFocusChange
    End Sub
End Class
