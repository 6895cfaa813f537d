' Edits, processes, cancels, prints and mails one cyclic inventory count, working on a header row
' and a detail table held in the inherited data set. One data-access object built from application
' settings loads and saves the record. Cast to IMovimiento, it also validates, processes and
' cancels the record and supplies the report data. SetDataSource must run before SetBinding, which
' binds the controls, sets editability by status and fills the detail grid. Processing reloads the
' record and then mails a PDF, an Excel file and an HTML summary built from the report data set.
Imports System.Text
Imports System.IO
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Net.Mail
Imports System.Net
Imports System.Drawing
Imports Garnevik.PuntoVenta.Library.Common.Inventory
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Inventory
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Security.Permissions
Imports System.Diagnostics
Imports Janus.Windows.GridEX.EditControls
Imports Janus.Windows.GridEX

''' <summary>
''' Form-side control for one cyclic inventory; the base DataControl supplies the data set, current
''' row, edit mode and binding helpers used throughout.
''' </summary>
Public NotInheritable Class InventarioCiclicoDataControl
    Inherits DataControl

#Region "Private Fields"
    ''' <summary>
    ''' Built for the configured branch and primary warehouse. In add mode cmbAlmacen_ValueChanged
    ''' replaces it with one built for the chosen warehouse, so every later call goes to that
    ''' warehouse.
    ''' </summary>
    Private ICiclico As IDataClass = Inventory.InventariosCiclicosFactory.Create(My.Settings.OperationMode, My.Settings.WebServiceURL, My.Settings.Sucursal, My.Settings.AlmacenPrimario)

#End Region

#Region "Constructors"

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Replaces the whole data set with the record read for the key and remembers the key.
    ''' ProcessData and the warehouse change handler call it again to reload, which drops any
    ''' unsaved edits.
    ''' </summary>
    Public Overrides Sub SetDataSource(ByVal PrimaryKey As String)
        MyBase.DataSet = ICiclico.GetRecord(PrimaryKey)
        MyBase.PrimaryKey = PrimaryKey
    End Sub


    ''' <summary>
    ''' Keeps the warehouse, the remark and the Conteo column in step with AllowEdit after the base
    ''' class has applied its own changes; Conteo switches between numeric editing and no editing.
    ''' </summary>
    Protected Overrides Sub OnAllowEditChanged()
        MyBase.OnAllowEditChanged()

        cmbAlmacen.ReadOnly = Not Me.AllowEdit
        txtObservaciones.ReadOnly = Not Me.AllowEdit

        ' IIf returns Object, so the chosen value is cast back to EditType.
        grdArticulos.RootTable.Columns("Conteo").EditType = CType(IIf(Me.AllowEdit, EditType.NumericEdit, EditType.NoEdit), EditType)


    End Sub

    ''' <summary>
    ''' Expects SetDataSource to have loaded the data set. Combos are filled first so the bound
    ''' Almacen value finds its entry.
    ''' </summary>
    Public Overrides Sub SetBinding()
        LoadCombos()
        Me.DataMember = InventariosCiclicos.TableName
        Me.AddBinding(cmbAlmacen, "Value", "Almacen", "")
        Me.AddBinding(txtObservaciones, "Text", "Observaciones", "")
        ' Adds up the error flag of every detail row and appends the total to the label's existing
        ' caption. It shows red when the total is above zero and black with "0" otherwise; rows
        ' whose flags add up to 3 show the caption followed by 3 in red.
        If CInt(Me.DataSet.Tables.Item(DetalleInventarioCiclico.TableName).Compute("SUM(PartidaError)", "")) > 0 Then
            lblPartidasError.Text &= Me.DataSet.Tables.Item(DetalleInventarioCiclico.TableName).Compute("SUM(PartidaError)", "")
            lblPartidasError.ForeColor = Color.Red
        Else
            lblPartidasError.ForeColor = Color.Black
            lblPartidasError.Text &= "0"
        End If

        Select Case Me.EditMode
            Case DataFormEditMode.Edit

                ' Only SINAFECTAR records stay editable: the warehouse is locked but counts can
                ' still be typed as numbers. Every other status sets AllowEdit to False.
                Select Case Me.DataRowView("Estatus")
                    Case "SINAFECTAR"

                        cmbAlmacen.ReadOnly = True
                        grdArticulos.RootTable.Columns("Conteo").EditType = CType(IIf(True, EditType.NumericEdit, EditType.NoEdit), EditType)

                    Case "PROCESAR", "CONFIRMAR", "PENDIENTE", "CANCELADO", "CONCLUIDO"
                        Me.AllowEdit = False

                    Case Else
                        Me.AllowEdit = False
                End Select

            Case DataFormEditMode.AddNew
                ' A new count starts on the primary warehouse from settings and is editable.
                cmbAlmacen.Value = My.Settings.AlmacenPrimario
                Me.AllowEdit = True
        End Select

        ' The grid is bound to the detail table of the same data set, so counts typed there land
        ' in the rows that SaveData sends.
        With grdArticulos
            .DataSource = Me.DataSet()
            .DataMember = DetalleInventarioCiclico.TableName
            .MoveFirst()
            .EnsureVisible()
        End With
    End Sub

    Protected Overrides Sub LoadCombos()
        MyBase.LoadCombos()
        ' Only warehouses of the configured branch are listed, selected by a filter expression on
        ' the catalog.
        LoadCombo(cmbAlmacen, ControlApplication.Catalogos.GetCatalog(Utilities.CatalogoEnum.Almacenes, "Sucursal =" & My.Settings.Sucursal), Catalogs.Almacenes.ValueMember, Catalogs.Almacenes.DisplayMember)
    End Sub


    Public Overrides Function SaveData() As Boolean
        ' Pushes the value still being edited in a bound control into the row; without it the last
        ' change would not reach SaveRecord.
        Me.CurrencyManager.EndCurrentEdit()
        Return ICiclico.SaveRecord(Me.PrimaryKey, Me.DataSet)
    End Function


    ''' <summary>
    ''' Runs control validation first; ValidateChildren fires each control's Validating handler, so
    ''' an empty warehouse stops the save there. It then fills the key, branch and warehouse columns
    ''' of the header row, and any exception is shown in a balloon and counts as failure.
    ''' </summary>
    Public Overrides Function ValidateData() As Boolean
        Try
            'Forzar PropertyChanged
            If Not Me.ValidateChildren() Then Return False

            Select Case EditMode
                Case DataFormEditMode.Edit

                    With Me.DataRowView.Row
                        ' In edit mode the key column takes the row's own ID, and branch and
                        ' warehouse are written back from the row unchanged.
                        .Item(InventariosCiclicos.PrimaryKeyName) = DataRowView.Item("ID")
                        .Item("Sucursal") = Me.DataRowView.Item("Sucursal")
                        .Item("Almacen") = Me.DataRowView.Item("Almacen")
                    End With

                Case DataFormEditMode.AddNew

                    With Me.DataRowView.Row
                        ' In add mode the key is the one this control holds, the branch comes from
                        ' settings and the warehouse from the combo.
                        .Item(InventariosCiclicos.PrimaryKeyName) = Me.PrimaryKey
                        .Item("Sucursal") = My.Settings.Sucursal
                        .Item("Almacen") = Me.cmbAlmacen.Value
                    End With

            End Select


            Return True
        Catch ex As Exception
            ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("ValidationError") & ex.Message, "", ToolTipIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Validates the record on the data side, processes it, reloads it and mails the results. A
    ''' false validation, or any message left by Process, is shown as a warning and reported as
    ''' Information rather than OK; success of Process is judged only by whether it leaves a
    ''' message.
    ''' </summary>
    Public Overrides Function ProcessData() As Utilities.ProcessResult
        Dim strMessage As String = String.Empty

        If CType(ICiclico, IMovimiento).Validate(CInt(Me.PrimaryKey), strMessage, 0, -1L) = False Then
            ControlApp.ControlApplication.BallonMsg(strMessage, "", ToolTipIcon.Warning)
            Return Utilities.ProcessResult.Information
        End If

        CType(ICiclico, IMovimiento).Process(Me.PrimaryKey, strMessage, False, False, "")

        If Not String.IsNullOrEmpty(strMessage) Then
            ControlApp.ControlApplication.BallonMsg(strMessage, "", ToolTipIcon.Warning)
            Return Utilities.ProcessResult.Information
        End If

        ' Reloading picks up the status that processing set, which OnEmailCommand needs to pass
        ' its status check and pick the report.
        Me.SetDataSource(Me.PrimaryKey)
        ''SendEmail
        Me.OnEmailCommand()

        Return Library.Common.Utilities.ProcessResult.OK
    End Function

    ''' <summary>
    ''' Cancels the record after a user authorizes it in frmAuthorize; pressing Cancel in the dialog
    ''' returns False without touching the record. The reason box is hidden but given a fixed text,
    ''' and the cancellation is filed under the user the dialog returns.
    ''' </summary>
    Public Overrides Function DeleteRow(ByRef strMessage As String) As Boolean
        Dim strAutorizacion As String = String.Empty

        Dim frm As frmAuthorize = New frmAuthorize()
        With frm
            .Autorizacion = ControlApp.ControlApplication.AppResources.GetString("AuthorizationRequiredCancel")
            .TipoAutorizacion = Utilities.TipoOperacion.Cancelacion
            .id = CLng(Me.PrimaryKey)
            .lblAutorizacion.Text = ControlApp.ControlApplication.AppResources.GetString("AuthorizeCicleInventory")
            .Label3.Visible = False
            .txtMotivo.Visible = False
            .txtMotivo.Text = "Inventario Ciclico"

            Select Case .ShowDialog()
                Case Windows.Forms.DialogResult.OK
                    strAutorizacion = String.Empty
                Case Windows.Forms.DialogResult.Cancel
                    Return False
            End Select

        End With

        ' The result of Cancel is returned as is, with any text it sets passed back through
        ' strMessage.
        If CType(Me.ICiclico, IMovimiento).Cancel(Me.PrimaryKey, frm.Usuario.clv_usuario, strAutorizacion, strMessage) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The report is chosen by status. SINAFECTAR prints crInventarioCiclico.rpt and CONCLUIDO
    ''' prints crInventarioCiclico2.rpt; CANCELADO shows a warning, and any other status prints
    ''' nothing.
    ''' </summary>
    Public Overrides Sub Print(Optional ByVal PrintMode As PrintModeEnum = PrintModeEnum.Preview, Optional ByVal AutomaticPrinting As Boolean = False)
        Dim strReport As String = String.Empty


        Select Case DataRowView.Item("Estatus")
            Case "CANCELADO"
                ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("CannotPrint") & Space(1) & DataRowView.Item("Estatus"), "", ToolTipIcon.Warning)
                Exit Sub
            Case "SINAFECTAR"
                strReport = "crInventarioCiclico.rpt"
            Case "CONCLUIDO"
                strReport = "crInventarioCiclico2.rpt"
            Case Else
                Exit Sub
        End Select

        Try
            Cursor.Current = Cursors.WaitCursor
            Dim cr As ReportDocument = New ReportDocument
            Dim DS As DataSet
            ' The report is fed from the data-side report data set, not from the form's data set.
            DS = CType(ICiclico, IMovimiento).GetReporte(CInt(Me.PrimaryKey))

            ' Report files are looked up in the folder named by the ReportsPath setting.
            cr.Load(IO.Path.Combine(My.Settings.ReportsPath, strReport))
            cr.SetDataSource(DS)
            Cursor.Current = Cursors.Default

            Select Case PrintMode
                Case PrintModeEnum.Preview
                    Dim frm As New frmReportPreview
                    frm.crViewer.ReportSource = cr
                    frm.ShowDialog(Me.DataRowView.Item("ID"))
                Case PrintModeEnum.ToPrinter
                    ' Prints one copy, uncollated, and 0 as both start and end page prints all
                    ' pages.
                    cr.PrintToPrinter(1, False, 0, 0)
            End Select
            cr.Dispose()

        Catch ex As Exception
            ControlApp.ControlApplication.BallonMsg(ex.Message, "", ToolTipIcon.Error)
        End Try

        ' Restores the cursor also when loading or printing failed, since the Catch falls through
        ' to here.
        Cursor.Current = Cursors.Default


    End Sub

    ''' <summary>
    ''' Only in add mode: choosing a warehouse rebuilds the data-access object for it and reloads
    ''' the record through that object.
    ''' </summary>
    Private Sub cmbAlmacen_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAlmacen.ValueChanged

        If Me.EditMode = DataFormEditMode.AddNew Then
            ' Same settings as the field initializer except the warehouse, which now comes from
            ' the combo.
            ICiclico = Inventory.InventariosCiclicosFactory.Create(My.Settings.OperationMode, My.Settings.WebServiceURL, My.Settings.Sucursal, CStr(cmbAlmacen.Value))
            Me.SetDataSource(Me.PrimaryKey)
            ' The reload replaces the data set, so a fresh header row is added for binding and
            ' validation to work on, and the remark is bound to it.
            Me.CurrencyManager.AddNew()
            Me.AddBinding(txtObservaciones, "Text", "Observaciones", "")
            With grdArticulos
                .DataSource = Me.DataSet()
                .DataMember = DetalleInventarioCiclico.TableName
                .MoveFirst()
                .EnsureVisible()
            End With
        End If
    End Sub

#End Region

#Region "Email"

    ''' <summary>
    ''' Writes the report as a PDF in a temp folder under the application folder and returns the
    ''' path. The name is the branch name, " Inventario " and the ID, so branch Centro with ID 15
    ''' gives "Centro Inventario 15.pdf". Both values come from the first row of the header table,
    ''' so that table must hold at least one row.
    ''' </summary>
    Private Function ExportPDF(dsReporte As DataSet, ByVal crTipoReporte As String) As String

        If Not Directory.Exists(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "temp")) Then
            Directory.CreateDirectory(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "temp"))
        End If

        Dim FileName As String = System.IO.Path.Combine(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "temp"), dsReporte.Tables(InventariosCiclicos.TableName).Rows(0).Item("SucursalNombre") & " Inventario " & dsReporte.Tables(InventariosCiclicos.TableName).Rows(0).Item("ID") & ".pdf")
        ' An older file with the same name is deleted first so the export writes a new one.
        If System.IO.File.Exists(FileName) Then
            Dim fi As IO.FileInfo = New IO.FileInfo(FileName)
            fi.Delete()
        End If

        Dim CR As ReportDocument = New ReportDocument()
        Try
            CR.Load(IO.Path.Combine(My.Settings.ReportsPath, crTipoReporte))
            CR.SetDataSource(dsReporte)

            Dim objDestination As New DiskFileDestinationOptions
            objDestination.DiskFileName = FileName
            Dim options As ExportOptions = CR.ExportOptions()
            With options
                .DestinationOptions = objDestination
                .ExportDestinationType = CrystalDecisions.[Shared].ExportDestinationType.DiskFile
                .ExportFormatType = CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat
            End With
            CR.Export()
        Finally
            ' Disposing here releases the report even when Load or Export throws; the exception
            ' still reaches the caller.
            CR.Dispose()
        End Try

        Return FileName

    End Function

    ''' <summary>
    ''' Exports the header table of the report data set to an .xls file in the same temp folder,
    ''' named as in ExportPDF, and returns the path.
    ''' </summary>
    Private Function ExportExcel(dsReporte As DataSet) As String

        If Not Directory.Exists(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "temp")) Then
            Directory.CreateDirectory(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "temp"))
        End If

        Dim FileName As String = System.IO.Path.Combine(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "temp"), dsReporte.Tables(InventariosCiclicos.TableName).Rows(0).Item("SucursalNombre") & " Inventario " & dsReporte.Tables(InventariosCiclicos.TableName).Rows(0).Item("ID") & ".xls")

        If System.IO.File.Exists(FileName) Then
            Dim fi As IO.FileInfo = New IO.FileInfo(FileName)
            fi.Delete()
        End If

        ' The grid is never shown; it only gives the exporter columns and rows, which
        ' RetrieveStructure creates from the table.
        Dim gdx As New GridEX


        With gdx
            .DataSource = dsReporte
            .DataMember = InventariosCiclicos.TableName
            .RetrieveStructure()
        End With

        Dim exp As New Janus.Windows.GridEX.Export.GridEXExporter()
        With exp
            .GridEX = gdx
            ' What the workbook contains (formatting, collapsed rows, child tables, headers) is
            ' set by four user settings.
            .IncludeFormatStyle = My.Settings.ExcelIncludeFormat
            .IncludeCollapsedRows = My.Settings.ExcelIncludeCollapsed
            .IncludeChildTables = My.Settings.ExcelIncludeChild
            .IncludeHeaders = My.Settings.ExcelIncludeHeaders

        End With

        Dim stream As New System.IO.FileStream(FileName, FileMode.Create)
        exp.Export(stream)
        stream.Close()

        ' The path is kept in user settings as the last Excel export.
        My.Settings.LastExcelExportFileName = FileName

        Return FileName
    End Function

    ''' <summary>
    ''' Builds the HTML mail body from the template summaryInventarioCiclico.htm in the reports
    ''' folder. Placeholders of the form &lt;%name%&gt; are replaced with totals over the header
    ''' table of the report data set. Without the template the body is empty.
    ''' </summary>
    Private Function GetBody(dsReporte As DataSet) As String
        Dim resumen As String = String.Empty
        Dim str As String
        str = System.IO.Path.Combine(My.Settings.ReportsPath, "summaryInventarioCiclico.htm")

        Dim fi As System.IO.FileInfo = New System.IO.FileInfo(str)
        If (fi.Exists) Then
            Dim sr As System.IO.StreamReader = fi.OpenText()
            resumen += sr.ReadToEnd()
            sr.Close()
        End If

        ' Compute returns Object; each total is converted to Double on assignment.
        Dim dblTotalExistencia As Double = dsReporte.Tables.Item(InventariosCiclicos.TableName).Compute("SUM(Existencia)", "")
        Dim dblTotalConteo As Double = dsReporte.Tables.Item(InventariosCiclicos.TableName).Compute("SUM(Conteo)", "")
        Dim dblTotalPartidas As Double = dsReporte.Tables.Item(InventariosCiclicos.TableName).Compute("COUNT(ClaveDetalle)", "")
        Dim dblParitdasError As Double = dsReporte.Tables.Item(InventariosCiclicos.TableName).Compute("COUNT(PartidaError)", "")
        Dim dblTotalFaltante As Double = dsReporte.Tables.Item(InventariosCiclicos.TableName).Compute("SUM(Faltantes)", "")
        Dim dblTotalValorFaltante As Double = dsReporte.Tables.Item(InventariosCiclicos.TableName).Compute("SUM(valorFaltante)", "")
        ' Missing pieces as a percentage of stock on hand: 5 missing out of 200 gives 2.5.
        Dim dblTotalDifFaltantes As Double = (dblTotalFaltante * 100) / dblTotalExistencia
        Dim dblTotalSobrantes As Double = dsReporte.Tables.Item(InventariosCiclicos.TableName).Compute("SUM(Sobrantes)", "")
        Dim dblTotalValorSobrante As Double = dsReporte.Tables.Item(InventariosCiclicos.TableName).Compute("SUM(valorSobrante)", "")
        ' Surplus pieces are measured against the counted total, not stock: 4 surplus out of 160
        ' counted gives 2.5.
        Dim dblDifSobrante As Double = (dblTotalSobrantes * 100) / dblTotalConteo
        Dim dblTotalValor As Double = dsReporte.Tables.Item(InventariosCiclicos.TableName).Compute("SUM(totalValor)", "")

        Dim dblTotalFaltanteMaquinaHerramienta As Double = dsReporte.Tables.Item(InventariosCiclicos.TableName).Compute("SUM(FaltanteMaquinaHerramienta)", "")
        Dim dblTotalValorFaltanteMaquinaHerramienta As Double = dsReporte.Tables.Item(InventariosCiclicos.TableName).Compute("SUM(ValorFaltanteMaquinaHerramienta)", "")
        Dim dblTotalValorMaquinaHerramienta As Double = dsReporte.Tables.Item(InventariosCiclicos.TableName).Compute("SUM(valorMaquinaHerramienta)", "")


        Dim dblTotalDifFaltantesMaquinaHerramienta As Double = 0

        ' The value-shortage percentage leaves machine and tool value out of the base. With a
        ' machine-tool shortage only its missing value is removed, and without one all
        ' machine-tool value is removed. Shortage value 500, total value 10000 and machine-tool
        ' value 2000 with no machine-tool shortage give 500*100/8000 = 6.25. A negative
        ' machine-tool total matches neither branch and leaves 0.
        If dblTotalFaltanteMaquinaHerramienta > 0 Then
            dblTotalDifFaltantesMaquinaHerramienta = (dblTotalValorFaltante * 100) / (dblTotalValor - dblTotalValorFaltanteMaquinaHerramienta)
        ElseIf dblTotalFaltanteMaquinaHerramienta = 0 Then
            dblTotalDifFaltantesMaquinaHerramienta = (dblTotalValorFaltante * 100) / (dblTotalValor - dblTotalValorMaquinaHerramienta)
        End If

        ' Surplus value is measured against the full total value, with no machine-tool adjustment.
        Dim dblTotalDifImporteSobrante As Double = (dblTotalValorSobrante * 100) / dblTotalValor

        resumen = resumen.Replace("<%sucursal%>", dsReporte.Tables.Item(InventariosCiclicos.TableName).Rows(0).Item("SucursalNombre"))
        resumen = resumen.Replace("<%folio%>", dsReporte.Tables.Item(InventariosCiclicos.TableName).Rows(0).Item("ID"))
        resumen = resumen.Replace("<%totalExistencia%>", dblTotalExistencia)
        resumen = resumen.Replace("<%totalConteo%>", dblTotalConteo)
        ' Counts are rounded to whole numbers; piece totals are inserted as they are, and money
        ' values with two decimals after "$ ".
        resumen = resumen.Replace("<%totalPartidas%>", Math.Round(dblTotalPartidas))
        resumen = resumen.Replace("<%PartidasError%>", Math.Round(dblParitdasError))
        resumen = resumen.Replace("<%totalFaltantes%>", dblTotalFaltante)
        resumen = resumen.Replace("<%valorFaltantes%>", "$ " & FormatNumber(dblTotalValorFaltante, 2))
        resumen = resumen.Replace("<%difPiezasFaltante%>", FormatNumber(dblTotalDifFaltantes, 2) & " %")
        resumen = resumen.Replace("<%difImporteFaltante%>", FormatNumber(dblTotalDifFaltantesMaquinaHerramienta, 2) & " %")
        resumen = resumen.Replace("<%totalSobrantes%>", dblTotalSobrantes)
        resumen = resumen.Replace("<%valorSobrantes%>", "$ " & FormatNumber(dblTotalValorSobrante, 2))
        resumen = resumen.Replace("<%difSobrante%>", FormatNumber(dblDifSobrante, 2) & " %")
        resumen = resumen.Replace("<%difImporteSobrante%>", FormatNumber(dblTotalDifImporteSobrante, 2) & " %")
        resumen = resumen.Replace("<%Observaciones%>", dsReporte.Tables.Item(InventariosCiclicos.TableName).Rows(0).Item("Observaciones"))
        ' Replace leaves the text unchanged where a placeholder is absent, so the template decides
        ' which values appear.
        resumen = resumen.Replace("<%semana%>", dsReporte.Tables.Item(InventariosCiclicos.TableName).Rows(0).Item("NumeroSemana"))

        Return resumen
    End Function


    ''' <summary>
    ''' Mails the report of a processed count as PDF and Excel attachments with an HTML summary
    ''' body. New records and records in CANCELADO or SINAFECTAR are refused with a warning. After
    ''' that check only CONCLUIDO goes on; other statuses leave without a message.
    ''' </summary>
    Friend Sub OnEmailCommand()

        ' Or evaluates all three tests, so the status is read even in add mode.
        If Me.EditMode = DataFormEditMode.AddNew Or _
        DataRowView.Item("Estatus").ToString = "CANCELADO" Or _
        DataRowView.Item("Estatus").ToString = "SINAFECTAR" Then
            ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("ErrorProcessInventory"), "", ToolTipIcon.Warning)
            Exit Sub
        End If

        Dim dsReporte As DataSet

        Try

            ' The report data set is read once and shared by the PDF, the Excel file and the body.
            dsReporte = CType(ICiclico, IMovimiento).GetReporte(CInt(Me.PrimaryKey))

            Cursor.Current = Cursors.WaitCursor

            If Not Directory.Exists(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "temp")) Then
                Directory.CreateDirectory(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "temp"))
            End If

            ' The recipient is set in code, not in settings.
            Dim mailTo As String = "ciclicos@inventarios.example"
            If String.IsNullOrEmpty(mailTo) Then
                ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("RequieredCustomerEmail"), "", ToolTipIcon.Warning)
                Exit Sub
            End If

            Dim crTipoReporte As String = String.Empty
            Select Case DataRowView.Item("Estatus")
                Case "CANCELADO"
                    ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("CannotPrint") & Space(1) & DataRowView.Item("Estatus"), "", ToolTipIcon.Warning)
                    Exit Sub
                Case "SINAFECTAR"
                    crTipoReporte = "crInventarioCiclico.rpt"
                Case "CONCLUIDO"
                    crTipoReporte = "crInventarioCiclico2.rpt"
                Case Else
                    Exit Sub
            End Select


            Dim fileNamePDF As String = ExportPDF(dsReporte, crTipoReporte)
            Dim fileNameXLS As String = ExportExcel(dsReporte)

            Dim msg As MailMessage = New System.Net.Mail.MailMessage
            With msg
                .IsBodyHtml = True
                ' The sender is the SMTP account from settings, which also logs in below.
                .From = New MailAddress(My.Settings.SMTPAccount)
                .Subject = dsReporte.Tables(InventariosCiclicos.TableName).Rows(0).Item("SucursalNombre") & " Inventario " & dsReporte.Tables(InventariosCiclicos.TableName).Rows(0).Item("ID")
                .Body = GetBody(dsReporte)
                .To.Add(mailTo)
                ' A copy goes to the CC address only when that setting is not empty.
                If My.Settings.SMTPCC <> String.Empty Then
                    .CC.Add(My.Settings.SMTPCC)
                End If
                .Attachments.Clear()
                .Attachments.Add(New Attachment(fileNamePDF))
                ' Attachments built from file names keep the files open until the message is
                ' disposed below, after which the next export can delete and rewrite them.
                .Attachments.Add(New Attachment(fileNameXLS))
            End With

            Dim credentials As New System.Net.NetworkCredential(My.Settings.SMTPAccount, My.Settings.SMTPPassword)
            ' Server, port, account and password come from settings, and the connection always
            ' uses SSL.
            Dim smtp As New System.Net.Mail.SmtpClient(My.Settings.SMTPServer, My.Settings.SMTPPort) With {.Credentials = credentials, .EnableSsl = True}

            Try
                smtp.Send(msg)
            Finally
                ' Client and message are disposed whether or not sending succeeds; a send error
                ' still goes to the outer Catch.
                smtp.Dispose()
                msg.Dispose()
            End Try

            ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("EmailSuccess") & Space(1) & mailTo, "", ToolTipIcon.Info)

        Catch ex As Exception
            ' Any failure in reading, exporting or sending ends here with the error text.
            ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("ErrorEmail") & vbNewLine & ex.Message, "", ToolTipIcon.[Error])
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Requires a warehouse: empty or blank combo text shows the RequiredField error and cancels
    ''' validation, keeping focus on the combo, while a filled one clears the error.
    ''' </summary>
    Private Sub cmbAlmacen_Validating(sender As Object, e As CancelEventArgs) Handles cmbAlmacen.Validating
        If String.IsNullOrEmpty(cmbAlmacen.Text.Trim) Then
            Me.ErrorProvider1.SetError(cmbAlmacen, ControlApp.ControlApplication.AppResources.GetString("RequiredField"))
            e.Cancel = True
        Else
            Me.ErrorProvider1.SetError(cmbAlmacen, "")
        End If
    End Sub
End Class
