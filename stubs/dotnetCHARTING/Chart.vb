' Plain stand-in for the dotnetCHARTING WinForms chart (dotnetCHARTING.WinForms), a renderer. The
' chart draws the values of its series as plain bars: the first column of each series' DataTable
' names the bars, every numeric column after it gives one bar per row. GetChartStream gives a PNG
' of it, or a PDF holding that picture when ImageFormat is PDF; FileManager.SaveImage writes it to
' TempDirectory. The styling members only keep their values, except the few drawn below.
Imports System.Collections.ObjectModel
Imports System.Windows.Forms

Namespace dotnetCHARTING.WinForms

    ''' <summary>
    ''' Bar is the only series type in this stub, and the drawing code never reads
    ''' DefaultSeries.Type, so every chart is drawn as grouped bars. The real library offers many
    ''' more series types, such as lines, areas and pies, and draws each in its own way.
    ''' </summary>
    Public Enum SeriesType
        Bar
    End Enum

    Public Enum ImageFormat
        Png
        PDF
    End Enum

    Public Enum ShadingEffectMode
        None
        Two
    End Enum

    Public Enum LegendBoxPosition
        UpperLeft
    End Enum

    Public Enum TimeInterval
        Undefined
        Days
    End Enum

    Public Enum BoxCorner
        Square
        Cut
    End Enum

    Public Enum Orientation
        None
    End Enum

    Public Class Line
        Public Property Color As Color = Color.Gray
        Public Property Length As Integer
        Public Property Visible As Boolean = True
    End Class

    Public Class Background
        Public Property Color As Color = Color.White
    End Class

    Public Class Shadow
        Public Property Visible As Boolean
    End Class

    Public Class Label
        Public Property Color As Color = Color.Black
        Public Property Font As Font
        Public Property Text As String = ""
    End Class

    Public Class Box
        Public Property Visible As Boolean = True
        Public ReadOnly Property Background As New Background
        Public ReadOnly Property InteriorLine As New Line
        Public ReadOnly Property Label As New Label
        Public ReadOnly Property Line As New Line
    End Class

    Public Class Annotation
        Public Property DynamicSize As Boolean
        Public Property Orientation As Orientation
        Public Property Padding As Integer
        Public Property Size As Size
        Public Property Visible As Boolean = True
        Public ReadOnly Property Background As New Background
        Public ReadOnly Property InteriorLine As New Line
        Public ReadOnly Property Line As New Line
        Public ReadOnly Property Shadow As New Shadow
    End Class

    Public Class AxisTick
        Public ReadOnly Property GridLine As New Line
        Public ReadOnly Property Line As New Line
    End Class

    Public Class AxisMarkerCollection
        Inherits Collection(Of Object)
    End Class

    Public Class TimeIntervalAdvanced
        Public Property Start As Date
        Public Property Unit As TimeInterval
    End Class

    Public Class Axis
        Public Property FormatString As String = ""
        Public Property Interval As Double
        Public Property MinimumInterval As Double
        Public ReadOnly Property DefaultTick As New AxisTick
        Public ReadOnly Property Label As New Label
        Public ReadOnly Property Markers As New AxisMarkerCollection
        Public ReadOnly Property MinorTimeIntervalAdvanced As New TimeIntervalAdvanced
        Public ReadOnly Property ScaleBreakLine As New Line
        Public ReadOnly Property TickLabelSeparatorLine As New Line
        Public ReadOnly Property TimeIntervalAdvanced As New TimeIntervalAdvanced
        Public ReadOnly Property ZeroTick As New AxisTick
    End Class

    Public Class LegendEntry
        Public Property Name As String = ""
        Public Property SortOrder As Integer
        Public Property Value As String = ""
        Public Property Visible As Boolean = True
        Public ReadOnly Property DividerLine As New Line
    End Class

    Public Class LegendBox
        Public Property CornerBottomRight As BoxCorner
        Public Property Padding As Integer
        Public Property Position As LegendBoxPosition
        Public Property Visible As Boolean = True
        Public ReadOnly Property Background As New Background
        Public ReadOnly Property DefaultEntry As New LegendEntry
        Public ReadOnly Property HeaderEntry As New LegendEntry
        Public ReadOnly Property InteriorLine As New Line
        Public ReadOnly Property Line As New Line
    End Class

    Public Class SubValue
        Public Property Visible As Boolean
        Public ReadOnly Property Line As New Line
    End Class

    Public Class SmartLabel
        Public ReadOnly Property Line As New Line
    End Class

    Public Class Element
        Public Property Color As Color = Color.SteelBlue
        ''' <summary>0 (opaque) to 100 (invisible).</summary>
        Public Property Transparency As Integer
        Public ReadOnly Property DefaultSubValue As New SubValue
        Public ReadOnly Property LegendEntry As New LegendEntry
        Public ReadOnly Property Outline As New Line
        Public ReadOnly Property SmartLabel As New SmartLabel
    End Class

    Public Class ChartArea
        Public Property CornerTopLeft As BoxCorner
        Public Property StartDateOfYear As Date
        Public ReadOnly Property Background As New Background
        Public ReadOnly Property DefaultElement As New Element
        Public ReadOnly Property InteriorLine As New Line
        Public ReadOnly Property Label As New Label
        Public ReadOnly Property LegendBox As New LegendBox
        Public ReadOnly Property Line As New Line
        Public ReadOnly Property TitleBox As New Box
        Public ReadOnly Property XAxis As New Axis
        Public ReadOnly Property YAxis As New Axis
    End Class

    Public Class DefaultSeries
        Public Property Type As SeriesType
    End Class

    Public Class Series
        ''' <summary>A DataTable (or DataView) whose rows are the bars.</summary>
        Public Property Data As Object
        Public Property Name As String = ""
    End Class

    ''' <summary>Add() adds a copy of the chart's current Series.</summary>
    Public Class SeriesCollection
        Inherits Collection(Of Series)

        Private ReadOnly mChart As Chart

        Friend Sub New(chart As Chart)
            mChart = chart
        End Sub

        Public Overloads Sub Add()
            Add(New Series With {.Data = mChart.Series.Data, .Name = mChart.Series.Name})
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            MyBase.InsertItem(index, item)
            mChart.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            mChart.Invalidate()
        End Sub
    End Class

    Public Class FileManager
        Private ReadOnly mChart As Chart

        Friend Sub New(chart As Chart)
            mChart = chart
        End Sub

        ''' <summary>Writes the stream to FileName in TempDirectory (relative to the program's folder) and returns the path.</summary>
        Public Function SaveImage(stream As MemoryStream) As String
            Dim folder = If(String.IsNullOrEmpty(mChart.TempDirectory), Path.GetTempPath(), mChart.TempDirectory)
            If Not Path.IsPathRooted(folder) Then folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, folder)
            Directory.CreateDirectory(folder)
            Dim name = If(String.IsNullOrEmpty(mChart.FileName), "chart", mChart.FileName)
            For Each c In Path.GetInvalidFileNameChars()
                name = name.Replace(c, "_"c)
            Next
            If Path.GetExtension(name) = "" Then name &= If(mChart.ImageFormat = ImageFormat.PDF, ".pdf", ".png")
            Dim file = Path.Combine(folder, name)
            IO.File.WriteAllBytes(file, stream.ToArray())
            Return file
        End Function
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly Palette As Color() = {Color.SteelBlue, Color.DarkOrange, Color.SeaGreen, Color.Firebrick, Color.SlateGray}

        Public Sub New()
            SeriesCollection = New SeriesCollection(Me)
            FileManager = New FileManager(Me)
            DoubleBuffered = True
            NoDataLabel.Text = "No Data"
        End Sub

        Public Property Box As New Annotation
        Public Property DataGrid As Object
        Public Property Debug As Boolean
        Public Property Depth As Integer
        Public Property FileName As String = ""
        Public Property ImageFormat As ImageFormat
        Public Property ObjectChart As Label
        Public Property ShadingEffectMode As ShadingEffectMode
        Public Property StartDateOfYear As Date
        Public Property TempDirectory As String = ""
        Public Property Title As String = ""
        Public Property Use3D As Boolean
        Public ReadOnly Property Background As New Background
        Public ReadOnly Property ChartArea As New ChartArea
        Public ReadOnly Property DefaultSeries As New DefaultSeries
        Public ReadOnly Property FileManager As FileManager
        Public ReadOnly Property NoDataLabel As New Label
        Public ReadOnly Property Series As New Series
        Public ReadOnly Property SeriesCollection As SeriesCollection
        Public ReadOnly Property SmartLabelLine As New Line

        Public ReadOnly Property DefaultElement As Element
            Get
                Return ChartArea.DefaultElement
            End Get
        End Property

        Public ReadOnly Property LegendBox As LegendBox
            Get
                Return ChartArea.LegendBox
            End Get
        End Property

        Public ReadOnly Property XAxis As Axis
            Get
                Return ChartArea.XAxis
            End Get
        End Property

        Public ReadOnly Property YAxis As Axis
            Get
                Return ChartArea.YAxis
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ''' <summary>The chart as a PNG, or as a PDF holding that picture when ImageFormat is PDF.</summary>
        Public Function GetChartStream() As MemoryStream
            Dim size = If(Width > 0 AndAlso Height > 0, Me.Size, If(Box.Size.Width > 0 AndAlso Box.Size.Height > 0, Box.Size, New Size(640, 480)))
            Using picture As New Bitmap(size.Width, size.Height)
                Using g = Graphics.FromImage(picture)
                    Draw(g, New Rectangle(Point.Empty, size))
                End Using
                Dim output As New MemoryStream
                If ImageFormat = ImageFormat.PDF Then
                    Using jpeg As New MemoryStream
                        picture.Save(jpeg, Imaging.ImageFormat.Jpeg)
                        Dim pdf = StandIn.PlainPdf.FromJpeg(jpeg.ToArray(), size.Width, size.Height)
                        output.Write(pdf, 0, pdf.Length)
                    End Using
                Else
                    picture.Save(output, Imaging.ImageFormat.Png)
                End If
                output.Position = 0
                Return output
            End Using
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Draw(e.Graphics, ClientRectangle)
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            Invalidate()
        End Sub

        ''' <summary>The bars: one group per row of each series, one bar per numeric column after the first.</summary>
        Private Function Bars() As (Names As List(Of String), Sets As List(Of String), Values As List(Of Double()))
            Dim names As New List(Of String), sets As New List(Of String), values As New List(Of Double())
            For Each s In SeriesCollection
                Dim table = If(TypeOf s.Data Is DataView, DirectCast(s.Data, DataView).ToTable(), TryCast(s.Data, DataTable))
                If table Is Nothing OrElse table.Columns.Count = 0 Then Continue For
                Dim first = If(table.Columns.Count > 1, 1, 0)
                Dim columns = table.Columns.Cast(Of DataColumn)().Skip(first).Where(Function(c) table.Rows.Cast(Of DataRow)().All(Function(r) IsDBNull(r(c)) OrElse IsNumeric(r(c)))).ToList()
                Dim offset = sets.Count
                sets.AddRange(columns.Select(Function(c) If(columns.Count = 1 AndAlso s.Name <> "", s.Name, c.ColumnName)))
                For i = 0 To table.Rows.Count - 1
                    Dim row = table.Rows(i)
                    names.Add(If(first = 1, Convert.ToString(row(0)), CStr(i + 1)))
                    Dim v(offset + columns.Count - 1) As Double
                    For k = 0 To columns.Count - 1
                        v(offset + k) = If(IsDBNull(row(columns(k))), 0, Convert.ToDouble(row(columns(k))))
                    Next
                    values.Add(v)
                Next
            Next
            Return (names, sets, values)
        End Function

        Private Sub Draw(g As Graphics, bounds As Rectangle)
            g.Clear(Background.Color)
            Dim font = If(ChartArea.Label.Font, Me.Font)
            Dim titleFont = If(ChartArea.TitleBox.Label.Font, New Font(Me.Font, FontStyle.Bold))
            Dim centre As New StringFormat With {.Alignment = StringAlignment.Center}
            g.DrawString(Title, titleFont, New SolidBrush(ChartArea.TitleBox.Label.Color), New RectangleF(bounds.X, bounds.Y + 8, bounds.Width, 24), centre)
            Dim plot As New Rectangle(bounds.X + 70, bounds.Y + 40, Math.Max(10, bounds.Width - 90), Math.Max(10, bounds.Height - 100))
            g.FillRectangle(New SolidBrush(ChartArea.Background.Color), plot)
            g.DrawString(XAxis.Label.Text, font, Brushes.Black, New RectangleF(plot.X, plot.Bottom + 30, plot.Width, 20), centre)
            g.DrawString(YAxis.Label.Text, font, Brushes.Black, bounds.X + 4, plot.Y - 18)

            Dim data = Bars()
            Dim all = data.Values.SelectMany(Function(v) v).ToList()
            If all.Count = 0 Then
                g.DrawString(NoDataLabel.Text, font, Brushes.Gray, plot, New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center})
                Return
            End If
            Dim low = Math.Min(0, all.Min()), high = Math.Max(0, all.Max())
            If high = low Then high = low + 1
            Dim stepSize = If(YAxis.Interval > 0 AndAlso (high - low) / YAxis.Interval <= 20, YAxis.Interval, (high - low) / 5)
            Dim y = Function(v As Double) CSng(plot.Bottom - (v - low) / (high - low) * plot.Height)
            Dim tick = Math.Ceiling(low / stepSize) * stepSize
            While tick <= high
                g.DrawLine(Pens.LightGray, plot.X, y(tick), plot.Right, y(tick))
                g.DrawString(tick.ToString(If(YAxis.FormatString = "", "G4", YAxis.FormatString)), font, Brushes.Black, New RectangleF(bounds.X, y(tick) - 7, plot.X - bounds.X - 4, 14), New StringFormat With {.Alignment = StringAlignment.Far})
                tick += stepSize
            End While

            Dim slot = plot.Width / CSng(data.Names.Count)
            Dim width = slot * 0.8F / Math.Max(1, data.Sets.Count)
            Dim alpha = CInt(255 * (100 - Math.Max(0, Math.Min(100, DefaultElement.Transparency))) / 100)
            For i = 0 To data.Names.Count - 1
                For k = 0 To data.Values(i).Length - 1
                    Dim colour = Color.FromArgb(alpha, If(k = 0, DefaultElement.Color, Palette(k Mod Palette.Length)))
                    Dim top = Math.Min(y(data.Values(i)(k)), y(0)), height = Math.Abs(y(data.Values(i)(k)) - y(0))
                    g.FillRectangle(New SolidBrush(colour), plot.X + i * slot + slot * 0.1F + k * width, top, width, height)
                Next
                g.DrawString(data.Names(i), font, Brushes.Black, New RectangleF(plot.X + i * slot, plot.Bottom + 4, slot, 24), centre)
            Next
            g.DrawRectangle(Pens.Gray, plot)

            If LegendBox.Visible Then
                For k = 0 To data.Sets.Count - 1
                    g.FillRectangle(New SolidBrush(If(k = 0, DefaultElement.Color, Palette(k Mod Palette.Length))), plot.Right - 140, plot.Y + 6 + k * 16, 10, 10)
                    g.DrawString(data.Sets(k), font, Brushes.Black, plot.Right - 126, plot.Y + 3 + k * 16)
                Next
            End If
        End Sub

    End Class

End Namespace
