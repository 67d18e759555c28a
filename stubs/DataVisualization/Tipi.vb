' Stand-in for the enums of System.Windows.Forms.DataVisualization.Charting, which Mono lacks
' in working form; only the values the program uses (numbers as in the real assembly).

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Column = 10
        Pie = 17
    End Enum

    Public Enum ChartImageFormat
        Jpeg = 0
        Png = 1
        Bmp = 2
        Tiff = 3
        Gif = 4
    End Enum

End Namespace
