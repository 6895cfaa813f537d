' Runs one configured report. Setting clv_reporte loads the report's metadata through an IReporte
' from ReporteFactory, fills the labels and shows the commands for its type, and gives any
' parameter rows to DynamicPanel1. On a command click the panel's values are sent as JSON with the
' stored procedure and table name, and the returned DataSet goes to a Crystal print or preview, an
' Excel export, a PDF export, or the chart passed in through ChartObject. clv_reporte must be set
' before any command runs, and ChartObject must be set before a graph or chart PDF command.
Imports Janus.Windows.GridEX.Export
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports dotnetCHARTING.WinForms
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Common

Public NotInheritable Class frmReportWizard
    ''' <summary>
    ''' mDataSet holds the metadata tables from GetReportInfo. IReportes supplies both that metadata
    ''' and the report data.
    ''' </summary>
    Dim mDataSet As DataSet, IReportes As IReporte
    ''' <summary>
    ''' Stays Report until OnDataSourceChanged reads clv_tiporeporte. Only the PDF command branches
    ''' on it.
    ''' </summary>
    Dim mReportMode As ReportModeEnum = ReportModeEnum.Report

#Region "Operaciones de Carga"

    Private _clv_reporte As Long
    Private _sp_name As String
    Private _tablename As String
    Private _reportpath As String
    ''' <summary>
    ''' When True, the print command goes to the printer after a print dialog. When False, it opens
    ''' the preview.
    ''' </summary>
    Private _to_printer As Boolean = False

    ''' <summary>
    ''' Setting this creates the report source, fetches the metadata and refreshes the form at once.
    ''' CommandClick uses IReportes, so this must run before any command.
    ''' </summary>
    Public WriteOnly Property clv_reporte() As Long
        Set(ByVal value As Long)
            Me.IReportes = Garnevik.PuntoVenta.Library.Configuration.ReporteFactory.Create(My.Settings.OperationMode, value, My.Settings.WebServiceURL)
            Me.mDataSet = Me.IReportes.GetReportInfo()
            Me.OnDataSourceChanged()
        End Set
    End Property

    ''' <summary>
    ''' Returns 0 when the metadata has no parameter table. mDataSet is only filled by setting
    ''' clv_reporte, so that must happen first.
    ''' </summary>
    Public ReadOnly Property ParametersNumber() As Integer
        Get
            If Me.mDataSet.Tables.Contains(Library.Common.Configuration.ReporteParametros.TableName) Then
                Return Me.mDataSet.Tables(Library.Common.Configuration.ReporteParametros.TableName).Rows.Count
            End If
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Reads only the first row of the report table. If that table is present but empty, Rows(0)
    ''' throws.
    ''' </summary>
    Private Sub OnDataSourceChanged()
        Dim rowReporte As DataRow

        If Me.mDataSet.Tables.Contains(Library.Common.Configuration.Reportes.TableName) Then
            rowReporte = Me.mDataSet.Tables(Library.Common.Configuration.Reportes.TableName).Rows(0)
            Me._clv_reporte = rowReporte(Library.Common.Configuration.Reportes.PrimaryKeyName)
            Me.lblReporte.Text = rowReporte.Item("reporte")
            Me.lblDescripcion.Text = rowReporte.Item("descripcion")
            Me._sp_name = rowReporte.Item("stored_procedure")
            Me._tablename = rowReporte.Item("nombre_tabla")
            ' ruta goes through doZeroStringIfDBNull so that a DBNull does not reach the String
            ' field.
            Me._reportpath = Utilities.SqlValidators.doZeroStringIfDBNull(rowReporte.Item("ruta"))
            ' The same numeric type drives the command visibility below. Type 1 shows Print and
            ' Excel, type 2 shows Graph, and any other value hides all three. cmdPDF is never
            ' changed here.
            Me.mReportMode = CType(rowReporte.Item("clv_tiporeporte"), ReportModeEnum)
            Me._to_printer = Utilities.SqlValidators.doFalseIfDBNull(rowReporte.Item("to_printer"))
            Me.cmdGraph.IsVisible = CInt(rowReporte.Item("clv_tiporeporte")) = 2
            Me.cmdPrint.IsVisible = CInt(rowReporte.Item("clv_tiporeporte")) = 1
            Me.cmdExcel.IsVisible = CInt(rowReporte.Item("clv_tiporeporte")) = 1
        End If

        If Me.mDataSet.Tables.Contains(Library.Common.Configuration.ReporteParametros.TableName) Then
            ' The panel builds its inputs from these rows, and CommandClick later collects their
            ' values through GetParameters.
            Me.DynamicPanel1.ParametersSource = Me.mDataSet.Tables(Library.Common.Configuration.ReporteParametros.TableName)
        End If
    End Sub

    Private mChart As Chart
    ''' <summary>
    ''' The graph command fills this object in place and then closes the form, so the caller reads
    ''' the result from the same object it passed in.
    ''' </summary>
    Public Property ChartObject() As Chart
        Set(ByVal value As Chart)
            Me.mChart = value
        End Set
        Get
            Return Me.mChart
        End Get
    End Property


#End Region

#Region "Operaciones de Usuario"

    Private Sub frmReportWizard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Every command first fetches fresh data with the current parameters. A non-empty message
    ''' stops the command before any output is made.
    ''' </summary>
    Private Sub CommandManager_CommandClick(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CommandManager.CommandClick
        Dim message = String.Empty
        Try
            Cursor.Current = Cursors.WaitCursor

            Dim parameters = New ReportInfo
            With parameters
                .sp_name = Me._sp_name
                .tablename = Me._tablename
                .params = Me.DynamicPanel1.GetParameters()
            End With

            ' The message argument comes back holding any error text from the source. Success is
            ' judged by that text, not by the returned data.
            Dim data = Me.IReportes.GetReportSource(Serialization.Newtonsoft.SerializeJSON(Of ReportInfo)(parameters), message)

            If Not message = String.Empty Then
                ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("ErrorReport") & vbCrLf & message, "", ToolTipIcon.Warning)
                Cursor.Current = Cursors.Default
                Exit Sub
            End If

            Select Case e.Command.Key
                Case Me.cmdPrint.Key

                    Using reporte As New ReportDocument
                        ' Path.Combine puts the report path from the metadata under the settings
                        ' folder. A rooted ruta replaces the folder.
                        reporte.Load(IO.Path.Combine(My.Settings.ReportsPath, Me._reportpath))
                        reporte.SetDataSource(data)

                        Dim copies As Integer

                        If Me._to_printer Then

                            copies = My.Settings.NoCopias

                            '--Prepara print dialog para su uso
                            Cursor.Current = Cursors.Default
                            With PrintDialog1
                                ' The dialog starts at the NoCopias setting, and the user may
                                ' change it. For example, NoCopias 2 raised to 3 in the dialog
                                ' gives three separate one-copy print jobs in the loop below.
                                .PrinterSettings.Copies = copies
                                Cursor.Current = Cursors.Default

                                Select Case .ShowDialog()
                                    Case DialogResult.Cancel
                                        Cursor.Current = Cursors.Default
                                        ' Returning inside the Try still runs Finally, so the
                                        ' cursor is reset on cancel.
                                        Return
                                End Select

                                copies = .PrinterSettings.Copies
                                reporte.PrintOptions.PrinterName = .PrinterSettings.PrinterName
                            End With

                            For i = 1 To copies
                                reporte.PrintToPrinter(1, False, 0, 0)
                            Next
                        Else
                            ' The preview is modal, so the report stays open until the viewer
                            ' closes and only then is disposed by Using.
                            With New frmReportPreview
                                .crViewer.ReportSource = CType(reporte, Object)
                                Cursor.Current = Cursors.Default
                                .ShowDialog(lblReporte.Text)
                            End With
                        End If
                    End Using
                Case Me.cmdGraph.Key
                    ' Loads the data and report key into the caller's chart, then closes the
                    ' wizard, which hands the result back through ChartObject.
                    ChartInitializer.ConfigureChart(Me.mChart, data, Me._clv_reporte, "")
                    Cursor.Current = Cursors.Default
                    Me.Close()
                Case Me.cmdExcel.Key
                    Me.OnExportExcelCommand(data)

                Case Me.cmdPDF.Key
                    ' Picks between the Crystal report and the chart by the metadata's report
                    ' type. Which buttons are visible does not matter here.
                    Select Case mReportMode
                        Case Library.ReportModeEnum.Report
                            Using reporte As New ReportDocument
                                reporte.Load(IO.Path.Combine(My.Settings.ReportsPath, Me._reportpath))
                                reporte.SetDataSource(data)
                                Me.OnExportPDFCommand(reporte)
                            End Using
                        Case Library.ReportModeEnum.Chart
                            ' The chart is configured again from this fetch before export, so it
                            ' matches the current parameters.
                            ChartInitializer.ConfigureChart(Me.mChart, data, Me._clv_reporte, "")
                            Me.OnExportPDFCommand(Me.mChart)
                            Cursor.Current = Cursors.Default
                    End Select

            End Select

        Catch ex As Exception
            ' Any failure in fetching, loading, printing or exporting ends here as a warning
            ' balloon instead of reaching the caller.
            ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("ErrorReport") & vbCrLf & ex.Message, "", ToolTipIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' This parameter hides the mDataSet field. Here it is the fetched report data, not the
    ''' metadata.
    ''' </summary>
    Private Sub OnExportExcelCommand(ByVal mDataSet As DataSet)
        Dim ObjGrid As Janus.Windows.GridEX.GridEX
        Dim exporter As GridEXExporter, output As FileStream

        Cursor.Current = Cursors.WaitCursor

        ' The suggested file name is the report title with an .xlsm extension.
        Me.SaveExcelFileDialog.FileName = Me.lblReporte.Text.Trim & ".xlsm"

        If Me.SaveExcelFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If Not Me.SaveExcelFileDialog.FileName = String.Empty Then

                ' A grid that is never shown is bound to the table named in the metadata.
                ' RetrieveStructure creates its columns from that table before the export.
                ObjGrid = New Janus.Windows.GridEX.GridEX
                With ObjGrid
                    .DataSource = mDataSet
                    .DataMember = Me._tablename
                    .RetrieveStructure()
                End With

                exporter = New GridEXExporter
                With exporter
                    .GridEX = ObjGrid
                    ' What the export includes (formatting, collapsed rows, child tables, headers)
                    ' comes from user settings.
                    .IncludeFormatStyle = My.Settings.ExcelIncludeFormat
                    .IncludeCollapsedRows = My.Settings.ExcelIncludeCollapsed
                    .IncludeChildTables = My.Settings.ExcelIncludeChild
                    .IncludeHeaders = My.Settings.ExcelIncludeHeaders
                End With

                ' FileMode.Create overwrites any file already at the chosen path.
                output = New FileStream(Me.SaveExcelFileDialog.FileName, FileMode.Create)
                exporter.Export(output)
                output.Close()

                ' The chosen path is saved in the settings and shown back to the user.
                My.Settings.LastExcelExportFileName = Me.SaveExcelFileDialog.FileName
                ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("ExportReportPath") & My.Settings.LastExcelExportFileName, "", ToolTipIcon.Info)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends the loaded Crystal report to the chosen file as PDF. The caller's Using disposes the
    ''' report afterwards.
    ''' </summary>
    Private Sub OnExportPDFCommand(ByRef crReport As ReportDocument)
        Me.SavePDFFileDialog.FileName = Me.lblReporte.Text.Trim & ".pdf"

        If Me.SavePDFFileDialog.ShowDialog() = DialogResult.OK Then
            If Not Me.SavePDFFileDialog.FileName = String.Empty Then

                ' The chosen path goes into the disk destination options, which Export reads
                ' together with the destination type and format set below.
                Dim CrDiskFileDestinationOptions As New DiskFileDestinationOptions() With {.DiskFileName = Me.SavePDFFileDialog.FileName}
                With crReport.ExportOptions
                    .DestinationOptions = CrDiskFileDestinationOptions
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.PortableDocFormat
                End With

                crReport.Export()

                My.Settings.LastPDFExportFileName = Me.SavePDFFileDialog.FileName
                ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("ExportReportPath") & My.Settings.LastPDFExportFileName, "", ToolTipIcon.Info)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This overload is chosen when the argument is a Chart. No save dialog is shown. The path
    ''' reported is whatever the chart's FileManager returns from SaveImage.
    ''' </summary>
    Private Sub OnExportPDFCommand(ByRef chart As Chart)
        With chart
            .ImageFormat = ImageFormat.PDF
            .FileName = Me.lblReporte.Text.Trim & ".pdf"
            ' After ImageFormat is set to PDF, the chart is rendered to a stream, which is then
            ' passed to SaveImage.
            Dim m As System.IO.MemoryStream = .GetChartStream()
            Dim thefilename As String = .FileManager.SaveImage(m)
            Garnevik.PuntoVenta.Win.ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("ExportReportPath") & thefilename, "", ToolTipIcon.Info)
        End With
    End Sub

#End Region

End Class
