' Stand-in for Series and DataPoint (System.Windows.Forms.DataVisualization.Charting), which
' Mono lacks in working form.

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Series
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        Public Property BorderWidth As Integer = 1
        Public Property BorderColor As Color = Color.Empty
        Public ReadOnly Property Points As New Collection(Of DataPoint)
    End Class

    Public Class DataPoint
        Public Property YValues As Double()
        Public Property Color As Color = Color.Empty

        ''' <summary>The pie uses yValue only.</summary>
        Public Sub New(xValue As Double, yValue As Double)
            YValues = {yValue}
        End Sub
    End Class

End Namespace
