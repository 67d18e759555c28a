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
        Public Property XValue As Double
        Public Property YValues As Double() = {0.0}
        ''' <summary>Empty: the chart takes a colour from its palette.</summary>
        Public Property Color As Color = Color.Empty

        Public Sub New()
        End Sub

        Public Sub New(xValue As Double, yValue As Double)
            Me.XValue = xValue
            YValues = {yValue}
        End Sub
    End Class

End Namespace
