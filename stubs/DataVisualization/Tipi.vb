' Stand-in for the enums of System.Windows.Forms.DataVisualization.Charting, which Mono lacks
' in working form; only the values the program uses (numbers as in the real assembly).

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Column = 10
        Pie = 17
    End Enum

    Public Enum ChartImageFormat
        Png = 1
    End Enum

End Namespace
