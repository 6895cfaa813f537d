' Plain stand-in for the Crystal Reports engine (CrystalDecisions.CrystalReports.Engine). The .rpt
' layouts are not in the project, so a report is rendered plainly from what it was given: its name,
' its parameter values and the rows of its data source, as text. Printing sends that text to the
' named printer through a PrintDocument; exporting writes it to a file (see CrystalDecisions.Shared).
Imports System.Drawing.Printing
Imports System.Text
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Private mName As String = ""
        Private mData As DataSet

        Public ReadOnly Property DataDefinition As New DataDefinition
        Public ReadOnly Property PrintOptions As New PrintOptions
        Public ReadOnly Property ExportOptions As New ExportOptions
        Public ReadOnly Property ReportDefinition As New ReportDefinition

        ''' <summary>Takes the report's name from the file name; the layout itself is not read.</summary>
        Public Sub Load(filename As String)
            ' The file is never opened, so a path to a missing file still loads here, whereas the
            ' real Load fails with a load exception.
            mName = Path.GetFileNameWithoutExtension(filename.Replace("\"c, "/"c))
        End Sub

        Public Sub SetDataSource(dataSet As DataSet)
            mData = dataSet
        End Sub

        Friend Overridable ReadOnly Property Title As String
            Get
                Return If(mName = "", Me.GetType().Name, mName)
            End Get
        End Property

        Public Sub PrintToPrinter(nCopies As Integer, collated As Boolean, startPageN As Integer, endPageN As Integer)
            Dim pages = Paginate(Render())
            Dim current = If(startPageN > 0, startPageN - 1, 0)
            Dim last = If(endPageN > 0, Math.Min(endPageN, pages.Count), pages.Count) - 1
            Using document As New PrintDocument
                document.DocumentName = Title
                If Not String.IsNullOrEmpty(PrintOptions.PrinterName) Then document.PrinterSettings.PrinterName = PrintOptions.PrinterName
                document.PrinterSettings.Copies = CShort(Math.Max(1, nCopies))
                document.PrinterSettings.Collate = collated
                ' In the real engine the paper size and orientation come from PrintOptions and the
                ' layout; here every page gets fixed 50-hundredth-inch margins on the printer's
                ' default paper.
                document.DefaultPageSettings.Margins = New Margins(50, 50, 50, 50)
                AddHandler document.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        Dim lineHeight = CSng(e.MarginBounds.Height / StandIn.PlainPdf.LinesPerPage)
                        Using font As New Font(FontFamily.GenericMonospace, Math.Min(8.0F, lineHeight * 0.72F))
                            Dim y As Single = e.MarginBounds.Top
                            If current <= last Then
                                For Each line In pages(current)
                                    e.Graphics.DrawString(line, font, Brushes.Black, e.MarginBounds.Left, y)
                                    y += lineHeight
                                Next
                            End If
                        End Using
                        current += 1
                        e.HasMorePages = current <= last
                    End Sub
                document.Print()
            End Using
        End Sub

        ''' <summary>Writes the rendered report to the file that ExportOptions names, as a PDF.</summary>
        Public Sub Export()
            Dim target = TryCast(ExportOptions.DestinationOptions, DiskFileDestinationOptions)
            If ExportOptions.ExportDestinationType <> ExportDestinationType.DiskFile OrElse target Is Nothing OrElse String.IsNullOrEmpty(target.DiskFileName) Then
                Throw New InvalidOperationException("Export: no disk file destination was given.")
            End If
            Select Case ExportOptions.ExportFormatType
                Case ExportFormatType.PortableDocFormat
                    File.WriteAllBytes(target.DiskFileName, StandIn.PlainPdf.FromPages(Paginate(Render())))
            End Select
        End Sub

        ''' <summary>The report as lines: title, parameter values, then each table of the data source.</summary>
        Friend Function Render() As List(Of String)
            Dim lines As New List(Of String) From {"REPORTE " & Title}
            For Each field In DataDefinition.ParameterFields.Fields
                If field.Applied.Count > 0 Then lines.Add(field.Name & ": " & Text(field.Applied(field.Applied.Count - 1).Value))
            Next
            If mData IsNot Nothing Then
                For Each table As DataTable In mData.Tables
                    lines.Add("")
                    lines.Add("== " & table.TableName & " (" & table.Rows.Count & " filas) ==")
                    Dim columns = table.Columns.Cast(Of DataColumn)().ToList()
                    Dim rows = table.Rows.Cast(Of DataRow)().ToList()
                    Dim widths = columns.Select(Function(c) Math.Min(40, Math.Max(c.ColumnName.Length, rows.Select(Function(r) Text(r(c)).Length).DefaultIfEmpty(0).Max()))).ToList()
                    If widths.Sum() + 3 * (widths.Count - 1) <= StandIn.PlainPdf.CharsPerLine Then
                        lines.Add(Row(columns.Select(Function(c) c.ColumnName), widths))
                        lines.Add(New String("-"c, widths.Sum() + 3 * (widths.Count - 1)))
                        For Each r In rows
                            lines.Add(Row(r.ItemArray.Select(Function(v) Text(v)), widths))
                        Next
                    Else
                        For Each r In rows
                            For Each c In columns
                                lines.Add("  " & c.ColumnName & ": " & Text(r(c)))
                            Next
                            lines.Add("")
                        Next
                    End If
                Next
            End If
            Return lines
        End Function

        Private Shared Function Text(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            If TypeOf value Is Byte() Then Return "[" & DirectCast(value, Byte()).Length & " bytes]"
            Return value.ToString().Replace(vbCr, " ").Replace(vbLf, " ")
        End Function

        Private Shared Function Row(values As IEnumerable(Of String), widths As List(Of Integer)) As String
            Return String.Join(" | ", values.Select(Function(v, i) If(v.Length > widths(i), v.Substring(0, widths(i)), v.PadRight(widths(i))))).TrimEnd()
        End Function

        ''' <summary>Wraps lines to the page width and cuts them into pages.</summary>
        Friend Shared Function Paginate(lines As List(Of String)) As List(Of List(Of String))
            Dim pages As New List(Of List(Of String)) From {New List(Of String)}
            For Each line In lines
                Do
                    If pages(pages.Count - 1).Count = StandIn.PlainPdf.LinesPerPage Then pages.Add(New List(Of String))
                    pages(pages.Count - 1).Add(Left(line, StandIn.PlainPdf.CharsPerLine))
                    line = If(line.Length > StandIn.PlainPdf.CharsPerLine, "    " & line.Substring(StandIn.PlainPdf.CharsPerLine), "")
                Loop While line <> ""
            Next
            Return pages
        End Function

        Private Shared Function Left(text As String, length As Integer) As String
            Return If(text.Length > length, text.Substring(0, length), text)
        End Function

    End Class

    ''' <summary>Base of the report classes that Visual Studio generates beside an .rpt file.</summary>
    Public Class ReportClass
        Inherits ReportDocument

        ''' <summary>
        ''' Generated classes override this with their .rpt name; the real base class loads that
        ''' embedded layout, but here it only supplies the title when no file was loaded.
        ''' </summary>
        Public Overridable Property ResourceName As String = ""
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String = ""

        Friend Overrides ReadOnly Property Title As String
            Get
                Dim name = MyBase.Title
                Return If(name = Me.GetType().Name AndAlso ResourceName <> "", Path.GetFileNameWithoutExtension(ResourceName), name)
            End Get
        End Property
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New Sections
    End Class

    ''' <summary>Sections come from the layout, which is absent: each index gets a section on first use.</summary>
    Public Class Sections
        Private ReadOnly mItems As New Dictionary(Of Integer, Section)

        Default Public ReadOnly Property Item(index As Integer) As Section
            Get
                If Not mItems.ContainsKey(index) Then mItems(index) = New Section
                Return mItems(index)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' This section has no members here, unlike the real Section, which exposes its format and
    ''' report objects.
    ''' </summary>
    Public Class Section
    End Class

    ''' <summary>
    ''' Only the printer name is kept here, whereas the real PrintOptions also carries paper size,
    ''' orientation and margins.
    ''' </summary>
    Public Class PrintOptions
        Public Property PrinterName As String = ""
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields As New ParameterFieldDefinitions
    End Class

    ''' <summary>The layout that declares the parameters is absent: a parameter exists once it is named.</summary>
    Public Class ParameterFieldDefinitions
        Friend ReadOnly Fields As New List(Of ParameterFieldDefinition)

        Default Public ReadOnly Property Item(fieldName As String) As ParameterFieldDefinition
            Get
                Dim field = Fields.Find(Function(f) String.Equals(f.Name, fieldName, StringComparison.OrdinalIgnoreCase))
                If field Is Nothing Then
                    field = New ParameterFieldDefinition(fieldName)
                    Fields.Add(field)
                End If
                Return field
            End Get
        End Property
    End Class

    Public Class ParameterFieldDefinition
        Friend ReadOnly Name As String
        Friend Applied As New ParameterValues

        Friend Sub New(name As String)
            Me.Name = name
        End Sub

        ''' <summary>A copy of the values last applied; the report shows the last of them.</summary>
        Public ReadOnly Property CurrentValues As ParameterValues
            Get
                Dim values As New ParameterValues
                For Each value In Applied
                    values.Add(value)
                Next
                Return values
            End Get
        End Property

        Public Sub ApplyCurrentValues(currentValues As ParameterValues)
            Applied = New ParameterValues
            For Each value In currentValues
                Applied.Add(value)
            Next
        End Sub
    End Class

End Namespace
