''' <summary>
''' How a report definition is shown, as its clv_tiporeporte: 1 a printed report, 2 a chart.
''' </summary>
Public Enum ReportModeEnum
    Report = 1
    Chart = 2
End Enum
