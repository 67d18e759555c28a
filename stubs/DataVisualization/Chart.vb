' Stand-in for the Chart control (System.Windows.Forms.DataVisualization.Charting), which Mono
' lacks in working form; it draws the first series as a pie with System.Drawing.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control

        Public ReadOnly Property ChartAreas As New Collection(Of ChartArea)
        Public ReadOnly Property Series As New Collection(Of Series)

        Public Sub New()
            BackColor = Color.White
        End Sub

        ''' <summary>The chart, Width x Height pixels, as a PNG image (the only format used).</summary>
        Public Sub SaveImage(imageStream As Stream, format As ChartImageFormat)
            Using bmp As New Bitmap(Math.Max(1, Width), Math.Max(1, Height))
                Using g = Graphics.FromImage(bmp)
                    Disegna(g, New Rectangle(0, 0, bmp.Width, bmp.Height))
                End Using
                bmp.Save(imageStream, ImageFormat.Png)
            End Using
        End Sub

        ''' <summary>
        ''' Background, then the first series as a pie in the first chart area: one slice per
        ''' point with a positive Y, clockwise from the top, outlined with the series border.
        ''' </summary>
        Private Sub Disegna(g As Graphics, r As Rectangle)
            g.Clear(BackColor)
            If ChartAreas.Count = 0 OrElse Series.Count = 0 Then Return
            Dim s = Series(0)
            If s.ChartType <> SeriesChartType.Pie Then Throw New NotSupportedException("Solo i grafici a torta sono disegnati.")

            Dim pos = ChartAreas(0).Position
            Dim area As RectangleF = r
            If Not pos.Auto Then
                area = New RectangleF(r.X + pos.X * r.Width / 100, r.Y + pos.Y * r.Height / 100, pos.Width * r.Width / 100, pos.Height * r.Height / 100)
            End If
            ' The pie is the largest circle in the area, less the border.
            Dim bordo = If(s.BorderColor.IsEmpty, 0, Math.Max(0, s.BorderWidth))
            Dim d = Math.Min(area.Width, area.Height) - bordo - 2
            If d <= 0 Then Return
            Dim cerchio As New RectangleF(area.X + (area.Width - d) / 2, area.Y + (area.Height - d) / 2, d, d)

            Dim valori = s.Points.Select(Function(p) If(p.YValues IsNot Nothing AndAlso p.YValues.Length > 0, p.YValues(0), 0.0)).ToList
            Dim totale = valori.Where(Function(v) v > 0).Sum
            If Not totale > 0 OrElse Double.IsInfinity(totale) Then Return

            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim inizio As Single = -90
            For i = 0 To s.Points.Count - 1
                If Not valori(i) > 0 Then Continue For
                Dim ampiezza = CSng(360 * valori(i) / totale)
                Using b As New SolidBrush(s.Points(i).Color)
                    If ampiezza >= 360 Then
                        g.FillEllipse(b, cerchio)
                    Else
                        g.FillPie(b, cerchio.X, cerchio.Y, cerchio.Width, cerchio.Height, inizio, ampiezza)
                    End If
                End Using
                If bordo > 0 Then
                    Using p As New Pen(s.BorderColor, bordo)
                        If ampiezza >= 360 Then
                            g.DrawEllipse(p, cerchio)
                        Else
                            g.DrawPie(p, cerchio.X, cerchio.Y, cerchio.Width, cerchio.Height, inizio, ampiezza)
                        End If
                    End Using
                End If
                inizio += ampiezza
            Next
        End Sub

    End Class

End Namespace
