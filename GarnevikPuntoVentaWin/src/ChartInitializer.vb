' Prepares a dotnetCHARTING WinForms chart for one of two count reports and binds it to a table of
' a DataSet. ConfigureChart applies the shared settings first, then the styling picked by the
' ChartType value, and last attaches the data and rebuilds the series collection.
Imports dotnetCHARTING.WinForms
Imports System.Data

Public Class ChartInitializer

  Public Shared Sub ConfigureChart(ByRef chart As Chart, ByVal DataSource As DataSet, ByVal tipografica As ChartType, Optional ByVal TableName As String = "")

    With chart
      'Parametros generales de la grafica
      If Not IO.Directory.Exists(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "temp")) Then
        IO.Directory.CreateDirectory(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "temp"))
      End If
      .TempDirectory = "temp"
      .Debug = False
      .LegendBox.Visible = False
      .XAxis.Markers.Clear()
      .YAxis.Markers.Clear()
      ' Only TicketsXHora and TransitosXMes are styled here. Any other value leaves the chart's
      ' type, title and axes as they already were.
      Select Case tipografica
        Case ChartType.TicketsXHora
          .Use3D = True
          .Depth = 30

          .DefaultSeries.Type = SeriesType.Bar
          .DefaultElement.Transparency = 20
          .DefaultElement.Color = Color.FromArgb(&HFF, &H63, &H31)

          .Title = "Movimientos x Hora"
          With .XAxis
            .Label.Text = "Hora"
          End With
          With .YAxis
            .Label.Text = "No. Movs."
            ' Whole-number steps of at least 1, shown with N0, keep a count such as 3 from
            ' appearing as 2.5 or 3.00.
            .Interval = 1
            .FormatString = "N0"
            .MinimumInterval = 1
          End With

          .Series.Name = "Movimientos X Hora"

        Case ChartType.TransitosXMes
          .Use3D = True
          .Depth = 30

          .DefaultSeries.Type = SeriesType.Bar
          .DefaultElement.Transparency = 20
          .DefaultElement.Color = Color.FromArgb(&HFF, &H63, &H31)

          .Title = "Transitos x Mes"
          With .XAxis
            .Label.Text = "Mes"
          End With
          With .YAxis
            .Label.Text = "No. Transitos"
            .Interval = 1
            .FormatString = "N0"
            .MinimumInterval = 1
          End With

          .Series.Name = "Transitos"
      End Select
      ' An empty TableName falls back to the first table (index 0). Otherwise the table with that
      ' name is used.
      .Series.Data = DataSource.Tables(IIf(TableName <> String.Empty, TableName, 0))

      ' Clearing before adding stops repeated calls from stacking series on the same chart.
      .SeriesCollection.Clear()

      .SeriesCollection.Add()

    End With
  End Sub
End Class
