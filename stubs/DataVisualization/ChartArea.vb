' Stand-in for ChartArea and its axes (System.Windows.Forms.DataVisualization.Charting), which
' Mono lacks in working form; the area's Position places the pie inside the chart.

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class ChartArea
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public Property BorderWidth As Integer = 1
        Public ReadOnly Property Position As New ElementPosition
    End Class

    Public Class Axis
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public Property LineWidth As Integer = 1
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
    End Class

    Public Class LabelStyle
        Public Property Enabled As Boolean = True
    End Class

    ''' <summary>Position in percent of the chart; with Auto the area takes the whole chart.</summary>
    Public Class ElementPosition
        Public Property Auto As Boolean = True
        Public Property X As Single
        Public Property Y As Single
        Public Property Width As Single
        Public Property Height As Single
    End Class

End Namespace
