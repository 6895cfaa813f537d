' Stand-in for the Janus WinForms control suite: Janus.Windows.GridEX.GridEXPrintDocument, a
' PrintDocument that prints the rows of its grid as a table, page after page, with the page header
' and footer texts.
Imports System.Drawing.Printing

Namespace Janus.Windows.GridEX

    Public Class GridEXPrintDocument
        Inherits PrintDocument

        Private mNext As Integer

        Public Property GridEX As GridEX
        Public Property PageHeaderCenter As String = ""
        Public Property PageFooterRight As String = ""

        Protected Overrides Sub OnBeginPrint(ByVal e As PrintEventArgs)
            MyBase.OnBeginPrint(e)
            mNext = 0
        End Sub

        Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            Dim area As Rectangle = e.MarginBounds
            ' Every page uses fixed Arial fonts and black text in this stub, whatever format
            ' styles the grid has; Janus prints the grid with its own formatting.
            Using font As New Font("Arial", 8), bold As New Font("Arial", 8, FontStyle.Bold), title As New Font("Arial", 11, FontStyle.Bold)
                Dim g As Graphics = e.Graphics
                Dim center As New StringFormat() With {.Alignment = StringAlignment.Center}
                Dim right As New StringFormat() With {.Alignment = StringAlignment.Far}
                Dim cellFormat As New StringFormat(StringFormatFlags.NoWrap) With {.Trimming = StringTrimming.EllipsisCharacter}
                g.DrawString(PageHeaderCenter, title, Brushes.Black, New RectangleF(area.Left, area.Top - title.Height - 10, area.Width, title.Height + 2), center)
                g.DrawString(PageFooterRight, font, Brushes.Black, New RectangleF(area.Left, area.Bottom + 10, area.Width, font.Height + 2), right)
                If GridEX Is Nothing Then Return

                ' Columns keep the proportions they have on screen across the page width.
                Dim columns As List(Of GridEXColumn) = GridEX.VisibleColumns()
                Dim total As Integer = Math.Max(1, columns.Sum(Function(c) GridEX.ColumnWidth(c)))
                Dim lefts As New List(Of Single), widths As New List(Of Single)
                Dim x As Single = area.Left
                For Each c As GridEXColumn In columns
                    Dim w As Single = CSng(area.Width * GridEX.ColumnWidth(c) / total)
                    lefts.Add(x)
                    widths.Add(w)
                    x += w
                Next
                Dim lineHeight As Single = font.GetHeight(g) + 4
                Dim y As Single = area.Top
                For i As Integer = 0 To columns.Count - 1
                    g.DrawString(columns(i).Caption, bold, Brushes.Black, New RectangleF(lefts(i), y, widths(i), lineHeight), cellFormat)
                Next
                y += lineHeight
                g.DrawLine(Pens.Black, area.Left, y - 2, area.Right, y - 2)
                Do While mNext < GridEX.RowCount AndAlso y + lineHeight <= area.Bottom
                    Dim row As GridEXRow = GridEX.GetRow(mNext)
                    If row.RowType = RowType.Record Then
                        For i As Integer = 0 To columns.Count - 1
                            g.DrawString(row.Cells(columns(i).Key).Text, font, Brushes.Black, New RectangleF(lefts(i), y, widths(i), lineHeight), cellFormat)
                        Next
                        y += lineHeight
                    End If
                    mNext += 1
                Loop
                e.HasMorePages = mNext < GridEX.RowCount
            End Using
        End Sub
    End Class

End Namespace
