Imports Garnevik.PuntoVenta.Library.Common.HumanResources
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Win
Imports Settings = Garnevik.PuntoVenta.Win.My.MySettings

Namespace HumanResources
    ''' <summary>
    ''' Incidents and vacations are tested through the library calls and through their screen, each
    ''' identified afterwards by a unique text written into Observaciones.
    ''' </summary>
    Public Class IncidenciasTests

        ' A new record as IncidenciasDataControl writes it: the empty record "-1" with one row, saved
        ' through LIncidencias, then found again through the grid's query.
        Private Shared Function Guardar(vacacion As Boolean, fields As Object(), observaciones As String) As Integer
            ' "-1" gives the empty record, into which the single new row is added.
            Dim ds As DataSet = Incidencias.GetRecord("-1", "Incidencias", True)
            Dim row As DataRow = ds.Tables("Incidencias").NewRow()
            row("ID") = -1
            row("Sucursal") = 1
            row("Personal") = 1
            row("Concepto") = fields(0)
            row("Observaciones") = observaciones
            ' fields keeps its concept first; a vacation then takes its from and to dates and
            ' saves through Vacaciones, while any other incident takes its Mov and issue date and
            ' saves through Incidencias.
            If vacacion Then
                row("FechaD") = fields(1)
                row("FechaA") = fields(2)
                ds.Tables("Incidencias").Rows.Add(row)
                Vacaciones.Save(ds, "Incidencias")
            Else
                row("Mov") = fields(1)
                row("FechaEmision") = fields(2)
                ds.Tables("Incidencias").Rows.Add(row)
                Incidencias.Save(ds, "Incidencias")
            End If
            ' The row is found again by Observaciones, which callers make unique with a GUID tag
            ' so that Rows(0) is the row just saved; if nothing was saved, Rows(0) throws.
            Return CInt(Incidencias.GetTableDataSet("Observaciones = '" & observaciones & "'").Tables(0).Rows(0)("ID"))
        End Function

        <Fact>
        Public Sub IncidentIsCreatedValidatedProcessedAndCancelled()
            ' The staff combo of the screen, then the attendance search that gives the Mov to justify.
            Assert.NotNull(Personal.GetTableDataSet(1, "1=1", "Personal", True).Tables("Personal").Rows.Find(1))
            ' Staff 1 on 15 January 2024 is a working day with the movement Falta, and that Mov is
            ' the one the incident then justifies.
            Dim asistencia As DataRow = Personal.GetAsistenciasXFecha(#1/15/2024#, 1).Tables("Personal").Rows(0)
            Assert.Equal("LABORABLE", asistencia("EstatusDia"))
            Assert.Equal("Falta", asistencia("Mov"))

            ' The "N" format gives 32 hex digits without hyphens, so each run writes Observaciones
            ' that no earlier row holds.
            Dim tag As String = Guid.NewGuid().ToString("N")
            Dim id As Integer = Guardar(False, {"Enfermedad", asistencia("Mov"), #1/15/2024#}, tag & "1")
            Dim record As DataRow = Incidencias.GetRecord(CStr(id), "Incidencias", True).Tables("Incidencias").Rows(0)
            ' A saved incident starts as SINAFECTAR, with Movimiento Incidencia and EsFalta SI.
            Assert.Equal("SINAFECTAR", record("Estatus"))
            Assert.Equal("Incidencia", record("Movimiento"))
            Assert.Equal("SI", record("EsFalta"))

            Dim mensaje As String = String.Empty
            Assert.True(Incidencias.Validate(id, mensaje))
            ' Validate must pass before processing; IncidenciaProcesar with "Justificada" moves
            ' the status to PROCESAR.
            Assert.Equal(ProcessResult.Correcto, Incidencias.IncidenciaProcesar(id, mensaje, False, "Justificada"))
            Assert.Equal("PROCESAR", Incidencias.GetRecord(CStr(id)).Tables("Incidencias").Rows(0)("Estatus"))
            ' A processed incident is refused a second time, with the reason.
            Assert.False(Incidencias.Validate(id, mensaje))
            Assert.Equal("La incidencia " & id & " no se puede autorizar: su estatus es PROCESAR", mensaje)
            ' Processing again returns Incorrecto, because only an incident still SINAFECTAR can
            ' be processed.
            Assert.Equal(ProcessResult.Incorrecto, Incidencias.IncidenciaProcesar(id, mensaje, False, ""))
            Assert.Equal("Solo se puede afectar una incidencia sin afectar", mensaje)

            ' A second incident, kept separate from the processed one, is used for the
            ' cancellation.
            Dim otra As Integer = Guardar(False, {"Permiso personal", "Falta", #1/15/2024#}, tag & "2")
            Assert.True(Incidencias.Cancelar(otra, 1, "Capturada por error", mensaje))
            Assert.Equal("CANCELADO", Incidencias.GetRecord(CStr(otra)).Tables("Incidencias").Rows(0)("Estatus"))
            ' A second cancellation is refused with the reason, so Cancelar acts only once on each
            ' incident.
            Assert.False(Incidencias.Cancelar(otra, 1, "Otra vez", mensaje))
            Assert.Equal("La incidencia no existe o ya esta cancelada", mensaje)
        End Sub

        <Fact>
        Public Sub VacationIsSavedAndItsFormatRead()
            Dim tag As String = Guid.NewGuid().ToString("N")
            ' From 3/4 to 3/8/2024 inclusive is five days, Monday through Friday, which the format
            ' reports as Dias 5.
            Dim id As Integer = Guardar(True, {"Vacaciones", #3/4/2024#, #3/8/2024#}, tag)
            Dim record As DataRow = Incidencias.GetRecord(CStr(id), "Incidencias", True).Tables("Incidencias").Rows(0)
            ' A vacation gets Movimiento Vacaciones instead of Incidencia, and keeps its to-date.
            Assert.Equal("Vacaciones", record("Movimiento"))
            Assert.Equal(#3/8/2024#, record("FechaA"))
            Dim mensaje As String = String.Empty
            Assert.True(Incidencias.Validate(id, mensaje))
            Dim formato As DataRow = Incidencias.GetReporteVacaciones(id).Tables("FormatoVacaciones").Rows(0)
            Assert.Equal(5, CInt(formato("Dias")))
            ' The full name is that of staff 1 in the data.
            Assert.Equal("Juan Perez Lopez", formato("NombreCompleto"))
        End Sub

        ' IncidenciasDataForm from the list's New, as admin in local mode: the attendance concept and the dates picked in
        ' the empty date boxes reach the saved incident (after its attendance search) and the saved vacation.
        <Fact>
        Public Sub IncidentAndVacationSavedFromTheirScreen()
            Dim tag As String = Guid.NewGuid().ToString("N")
            Win.Ui.Run(Sub()
                           ' Local mode is set for this run only; the Finally sets Remoto again
                           ' whether the screen steps fail or not.
                           Settings.Default.OperationMode = OperationMode.Local
                           Dim main As frmMain = Win.Ui.Start()
                           Try
                               ' The log-in uses the view the main form shows at start.
                               Win.Ui.LogIn(DirectCast(main.CurrentContentView, LoginDashboardView), "admin", "admin")
                               main.CurrentFolder = ControlApp.RootFolder.CatalogsFolder.Folders(GetType(IncidenciasFolder))
                               ' The same form is opened twice: first for an incident, then for a
                               ' vacation, each from a fresh New.
                               For Each vacacion As Boolean In {False, True}
                                   ' The handler is registered before the click on cmdRecordsNew
                                   ' that opens the form, so it can fill the form once it appears.
                                   Win.Ui.Answer(Of IncidenciasDataForm)(
                                       Sub(f)
                                           With f.IncidenciasDataControl1
                                               If vacacion Then
                                                   .TabPageVacaciones.Selected = True
                                                   .cmbPersonal2.Value = 1
                                                   .cmbFechaDe.Value = #3/4/2024#
                                                   .cmbFechaA.Value = #3/8/2024#
                                                   .cmbConcepto2.Value = "Vacaciones"
                                                   .txtObservaciones2.Text = tag & "V"
                                               Else
                                                   .cmbPersonal.Value = 1
                                                   .CalendarCombo1.Value = #1/15/2024#
                                                   ' The search runs before the concept is picked,
                                                   ' because it fills the Mov of the chosen day that
                                                   ' the incident saves.
                                                   .cmdSearch.PerformClick()
                                                   .cmbConcepto.Value = "Enfermedad"
                                                   .txtObservaciones.Text = tag & "I"
                                               End If
                                           End With
                                           Win.Ui.Command(f, "commandManager", "cmdSave")
                                           ' A form still showing after cmdSave was not closed by
                                           ' the save; "No" is given as the reply and the form is
                                           ' cancelled, so the loop goes on and the asserts below
                                           ' report the missing row.
                                           If f.Visible Then Win.Ui.Reply("No") : Win.Ui.Command(f, "commandManager", "cmdCancel")
                                       End Sub)
                                   Win.Ui.Click(main, "cmdRecordsNew")
                               Next
                           Finally
                               main.Close()
                               Settings.Default.OperationMode = OperationMode.Remoto
                           End Try
                       End Sub)
            ' Each saved row is found by its tag plus "I" or "V", then read through GetRecord.
            Dim saved As Func(Of String, DataRow) = Function(t) Incidencias.GetRecord(CStr(Incidencias.GetTableDataSet("Observaciones = '" & tag & t & "'").Tables(0).Rows(0)("ID"))).Tables("Incidencias").Rows(0)
            Dim incidencia As DataRow = saved("I"), vacaciones As DataRow = saved("V")
            ' Mov was never typed on the screen: Falta comes from the attendance search.
            Assert.Equal({"Enfermedad", "Falta"}, {incidencia("Concepto"), incidencia("Mov")})
            ' Only the date part is compared, since FechaEmision may carry a time of day.
            Assert.Equal(#1/15/2024#, CDate(incidencia("FechaEmision")).Date)
            Assert.Equal({"Vacaciones", "Vacaciones", #3/4/2024#, #3/8/2024#}, {vacaciones("Concepto"), vacaciones("Movimiento"), vacaciones("FechaD"), vacaciones("FechaA")})
        End Sub
    End Class
End Namespace
