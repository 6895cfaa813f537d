Imports System.IO
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Garnevik.PuntoVenta.Library.Common.Logistics

''' <summary>
''' The files and the message body that send a sale by e-mail, made from the sale's report data
''' set (IMovimiento.GetReporte): its header table is Ventas.TableName. Files go to the temp
''' folder beside the program.
''' </summary>
Public Module ReportesVenta

    ''' <summary>
    ''' The invoice report (FormatoFactura) of the sale as PDF; returns the file's path.
    ''' </summary>
    Public Function ExportPDF(ByVal dsReporte As DataSet) As String
        Dim FileName As String = GetFileName(dsReporte, ".pdf")

        Dim CR As ReportDocument = New ReportDocument()
        CR.Load(Path.Combine(My.Settings.ReportsPath, My.Settings.FormatoFactura))
        CR.SetDataSource(dsReporte)

        Dim objDestination As New DiskFileDestinationOptions
        objDestination.DiskFileName = FileName
        Dim options As ExportOptions = CR.ExportOptions()
        With options
            .DestinationOptions = objDestination
            .ExportDestinationType = ExportDestinationType.DiskFile
            .ExportFormatType = ExportFormatType.PortableDocFormat
        End With
        CR.Export()

        Return FileName
    End Function

    ''' <summary>
    ''' The sale's data as XML; returns the file's path.
    ''' </summary>
    Public Function ExportXML(ByVal dsReporte As DataSet) As String
        Dim FileName As String = GetFileName(dsReporte, ".xml")
        dsReporte.WriteXml(FileName, XmlWriteMode.IgnoreSchema)
        Return FileName
    End Function

    ''' <summary>
    ''' The summaryVenta.htm template of the reports folder with each &lt;%column%&gt; of the
    ''' sale's header replaced by its value; empty without the template.
    ''' </summary>
    Public Function GetBody(ByVal dsReporte As DataSet) As String
        Dim resumen As String = String.Empty
        Dim fi As New FileInfo(Path.Combine(My.Settings.ReportsPath, "summaryVenta.htm"))
        If fi.Exists Then
            Dim sr As StreamReader = fi.OpenText()
            resumen = sr.ReadToEnd()
            sr.Close()
        End If

        Dim venta As DataRow = dsReporte.Tables(Ventas.TableName).Rows(0)
        For Each column As DataColumn In venta.Table.Columns
            resumen = resumen.Replace("<%" & column.ColumnName & "%>", Convert.ToString(venta(column)))
        Next
        Return resumen
    End Function

    ''' <summary>
    ''' temp\&lt;Mov&gt; &lt;MovID&gt;&lt;extension&gt;; a file left there is replaced.
    ''' </summary>
    Private Function GetFileName(ByVal dsReporte As DataSet, ByVal extension As String) As String
        Dim folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "temp")
        If Not Directory.Exists(folder) Then Directory.CreateDirectory(folder)

        Dim venta As DataRow = dsReporte.Tables(Ventas.TableName).Rows(0)
        Dim FileName As String = Path.Combine(folder, venta("Mov") & " " & venta("MovID") & extension)
        If File.Exists(FileName) Then File.Delete(FileName)
        Return FileName
    End Function

End Module
