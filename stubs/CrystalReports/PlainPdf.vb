' Part of the plain stand-ins for Crystal Reports and dotnetCHARTING (linked into both): writes a
' minimal PDF, either pages of text in Courier or one page holding a JPEG picture.
Imports System.Text

Namespace StandIn

    Friend Module PlainPdf

        Public Const CharsPerLine As Integer = 112
        Public Const LinesPerPage As Integer = 72
        Private ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)

        ''' <summary>Letter pages, one per list of lines, 8 pt Courier with 10 pt leading.</summary>
        Public Function FromPages(pages As List(Of List(Of String))) As Byte()
            Dim contents As New List(Of Byte())
            For Each page In pages
                Dim sb As New StringBuilder("BT /F1 8 Tf 10 TL 36 756 Td" & vbLf)
                For Each line In page
                    sb.Append("(").Append(line.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")).Append(") Tj T*" & vbLf)
                Next
                contents.Add(Latin1.GetBytes(sb.Append("ET").ToString()))
            Next
            Return Build(contents, 612, 792, Nothing, 0, 0)
        End Function

        ''' <summary>One page the size of the picture, in points.</summary>
        Public Function FromJpeg(jpeg As Byte(), width As Integer, height As Integer) As Byte()
            Dim content = Latin1.GetBytes("q " & width & " 0 0 " & height & " 0 0 cm /Im1 Do Q")
            Return Build(New List(Of Byte()) From {content}, width, height, jpeg, width, height)
        End Function

        Private Function Build(contents As List(Of Byte()), width As Integer, height As Integer, jpeg As Byte(), imageWidth As Integer, imageHeight As Integer) As Byte()
            Dim objects As New List(Of Byte())
            Dim kids As New StringBuilder
            For p = 0 To contents.Count - 1
                kids.Append(4 + 2 * p).Append(" 0 R ")
            Next
            objects.Add(Latin1.GetBytes("<< /Type /Catalog /Pages 2 0 R >>"))
            objects.Add(Latin1.GetBytes("<< /Type /Pages /Kids [" & kids.ToString() & "] /Count " & contents.Count & " >>"))
            objects.Add(Latin1.GetBytes("<< /Type /Font /Subtype /Type1 /BaseFont /Courier /Encoding /WinAnsiEncoding >>"))
            Dim picture = If(jpeg Is Nothing, "", " /XObject << /Im1 " & (4 + 2 * contents.Count) & " 0 R >>")
            For p = 0 To contents.Count - 1
                objects.Add(Latin1.GetBytes("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & width & " " & height & "] /Resources << /Font << /F1 3 0 R >>" & picture & " >> /Contents " & (5 + 2 * p) & " 0 R >>"))
                objects.Add(StreamObject("", contents(p)))
            Next
            If jpeg IsNot Nothing Then
                objects.Add(StreamObject("/Type /XObject /Subtype /Image /Width " & imageWidth & " /Height " & imageHeight & " /ColorSpace /DeviceRGB /BitsPerComponent 8 /Filter /DCTDecode ", jpeg))
            End If

            Using output As New MemoryStream
                Write(output, "%PDF-1.4" & vbLf)
                Dim offsets As New List(Of Long)
                For i = 0 To objects.Count - 1
                    offsets.Add(output.Position)
                    Write(output, (i + 1) & " 0 obj" & vbLf)
                    output.Write(objects(i), 0, objects(i).Length)
                    Write(output, vbLf & "endobj" & vbLf)
                Next
                Dim xref = output.Position
                Write(output, "xref" & vbLf & "0 " & (objects.Count + 1) & vbLf & "0000000000 65535 f" & vbCrLf)
                For Each offset In offsets
                    Write(output, offset.ToString("0000000000") & " 00000 n" & vbCrLf)
                Next
                Write(output, "trailer << /Size " & (objects.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
                Return output.ToArray()
            End Using
        End Function

        Private Function StreamObject(dictionary As String, data As Byte()) As Byte()
            Using output As New MemoryStream
                Write(output, "<< " & dictionary & "/Length " & data.Length & " >>" & vbLf & "stream" & vbLf)
                output.Write(data, 0, data.Length)
                Write(output, vbLf & "endstream")
                Return output.ToArray()
            End Using
        End Function

        Private Sub Write(output As Stream, text As String)
            Dim bytes = Latin1.GetBytes(text)
            output.Write(bytes, 0, bytes.Length)
        End Sub

    End Module

End Namespace
