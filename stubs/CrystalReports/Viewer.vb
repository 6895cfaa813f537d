' Plain stand-in for the Crystal Reports viewer control (CrystalDecisions.Windows.Forms): shows the
' report that ReportSource holds, rendered as text, one page at a time, with a list of its tables as
' the group tree.
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly mPage As New TextBox With {.Multiline = True, .ReadOnly = True, .WordWrap = False, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .BackColor = Color.White, .Font = New Font(FontFamily.GenericMonospace, 9)}
        Private ReadOnly mTree As New ListBox With {.Dock = DockStyle.Left, .Width = 180, .Visible = False}
        Private mSource As Object
        Private mPages As New List(Of List(Of String))
        Private mPageIndex As Integer

        ''' <summary>
        ''' This value is stored but never read here; in the real viewer it selects which open view
        ''' tab is shown.
        ''' </summary>
        Public Property ActiveViewIndex As Integer

        Public Sub New()
            Controls.Add(mPage)
            Controls.Add(mTree)
            AddHandler mTree.SelectedIndexChanged, Sub() If mTree.SelectedItem IsNot Nothing Then Find(CStr(mTree.SelectedItem), 0)
        End Sub

        Private ReadOnly Property Report As ReportDocument
            Get
                Return TryCast(mSource, ReportDocument)
            End Get
        End Property

        Public Property ReportSource As Object
            Get
                Return mSource
            End Get
            Set(value As Object)
                mSource = value
                ' The real viewer also accepts a report file path as the source; here any source
                ' that is not a ReportDocument shows one blank page.
                mPages = If(Report Is Nothing, New List(Of List(Of String)) From {New List(Of String)}, ReportDocument.Paginate(Report.Render()))
                mTree.Items.Clear()
                For Each line In mPages.SelectMany(Function(p) p)
                    If line.StartsWith("== ") Then mTree.Items.Add(line)
                Next
                ShowPage(0)
            End Set
        End Property

        Private Sub ShowPage(index As Integer)
            mPageIndex = Math.Max(0, Math.Min(index, mPages.Count - 1))
            mPage.Lines = mPages(mPageIndex).ToArray()
        End Sub

        Public Sub ShowNextPage()
            ShowPage(mPageIndex + 1)
        End Sub

        Public Sub ShowPreviousPage()
            ShowPage(mPageIndex - 1)
        End Sub

        ''' <summary>1 shows the page at its actual size, 2 fits a whole page in the view, any other value is a percentage.</summary>
        Public Sub Zoom(zoomFactor As Integer)
            Dim size As Single
            Select Case zoomFactor
                ' Here 1 means the normal 9-point size, whereas the real viewer reads 1 as fit to
                ' page width.
                Case 1 : size = 9
                Case 2 : size = Math.Max(3.0F, ClientSize.Height / CSng(StandIn.PlainPdf.LinesPerPage) * 0.6F)
                Case Else : size = Math.Max(3.0F, 9.0F * zoomFactor / 100)
            End Select
            mPage.Font = New Font(FontFamily.GenericMonospace, size)
        End Sub

        Public Sub ShowGroupTree()
            mTree.Visible = Not mTree.Visible
        End Sub

        Public Sub ExportReport()
            If Report Is Nothing Then Return
            ' The dialog offers only PDF, whereas the real viewer's export lets the user choose
            ' among several formats.
            Using dialog As New SaveFileDialog With {.Filter = "PDF (*.pdf)|*.pdf", .FileName = Report.Title & ".pdf"}
                If dialog.ShowDialog(Me) <> DialogResult.OK Then Return
                Report.ExportOptions.DestinationOptions = New DiskFileDestinationOptions With {.DiskFileName = dialog.FileName}
                Report.ExportOptions.ExportDestinationType = ExportDestinationType.DiskFile
                Report.ExportOptions.ExportFormatType = ExportFormatType.PortableDocFormat
                Report.Export()
            End Using
        End Sub

        ''' <summary>Shows the next page, from the current one on, that holds the text, and selects it there.</summary>
        Public Function SearchForText(text As String) As Boolean
            If String.IsNullOrEmpty(text) Then Return False
            Return Find(text, If(mPage.SelectionLength > 0, mPage.SelectionStart + mPage.SelectionLength, 0))
        End Function

        Private Function Find(text As String, start As Integer) As Boolean
            For n = 0 To mPages.Count - 1
                Dim index = (mPageIndex + n) Mod mPages.Count
                If index <> mPageIndex Then ShowPage(index)
                Dim at = mPage.Text.IndexOf(text, If(n = 0, Math.Min(start, mPage.TextLength), 0), StringComparison.CurrentCultureIgnoreCase)
                If at >= 0 Then
                    mPage.Select(at, text.Length)
                    mPage.ScrollToCaret()
                    Return True
                End If
            Next
            Return False
        End Function

        Public Sub PrintReport()
            If Report Is Nothing Then Return
            Using dialog As New PrintDialog With {.AllowSomePages = True, .UseEXDialog = True}
                dialog.PrinterSettings.MinimumPage = 1
                dialog.PrinterSettings.MaximumPage = mPages.Count
                If dialog.ShowDialog(Me) <> DialogResult.OK Then Return
                Dim settings = dialog.PrinterSettings
                Report.PrintOptions.PrinterName = settings.PrinterName
                If settings.PrintRange = Drawing.Printing.PrintRange.SomePages Then
                    Report.PrintToPrinter(settings.Copies, settings.Collate, settings.FromPage, settings.ToPage)
                Else
                    Report.PrintToPrinter(settings.Copies, settings.Collate, 0, 0)
                End If
            End Using
        End Sub

    End Class

End Namespace
