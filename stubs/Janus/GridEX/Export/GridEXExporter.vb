' Stand-in for the Janus WinForms control suite: Janus.Windows.GridEX.Export.GridEXExporter. It
' writes the records of its grid, column by column as the grid shows them, to a spreadsheet
' workbook (Office Open XML) through the MiniExcel package. Format styles, collapsed rows and child
' tables do not apply to these grids and are kept as settings only.
Imports System.IO

Namespace Janus.Windows.GridEX.Export

    Public Class GridEXExporter
        Public Property GridEX As Global.Janus.Windows.GridEX.GridEX
        Public Property IncludeHeaders As Boolean = True
        Public Property IncludeFormatStyle As Boolean
        Public Property IncludeCollapsedRows As Boolean
        Public Property IncludeChildTables As Boolean

        Public Sub Export(ByVal stream As Stream)
            Dim sheet As New DataTable("Hoja1")
            Dim columns As List(Of GridEXColumn) = GridEX.VisibleColumns()
            For Each c As GridEXColumn In columns
                Dim name As String = c.Caption
                Dim n As Integer = 1
                Do While sheet.Columns.Contains(name)
                    n += 1
                    name = c.Caption & " " & n
                Loop
                sheet.Columns.Add(name, GetType(Object))
            Next
            For i As Integer = 0 To GridEX.RowCount - 1
                Dim row As GridEXRow = GridEX.GetRow(i)
                If row.RowType <> RowType.Record Then Continue For
                Dim values(columns.Count - 1) As Object
                For j As Integer = 0 To columns.Count - 1
                    Dim v As Object = row.Cells(columns(j).Key).Value
                    values(j) = If(v Is Nothing, DBNull.Value, v)
                Next
                sheet.Rows.Add(values)
            Next
            MiniExcelLibs.MiniExcel.SaveAs(stream, sheet, IncludeHeaders)
        End Sub
    End Class

End Namespace
