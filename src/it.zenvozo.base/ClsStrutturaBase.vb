' Holds the heat-transfer totals of a building envelope, split into opaque elements, transparent
' elements and thermal bridges, together with the lists of those elements, and reports them.
' DisegnaHT fills a pie chart with the three parts. ScriviHT writes them into a MigraDoc table of
' values and percentages, then calls DisegnaHT on an off-screen chart and places its image beside
' the table. The pie slices and the table's value cells use the same three colours, so the table
' serves as the chart's legend.
Imports MigraDoc.DocumentObjectModel.Tables
Imports MigraDoc.DocumentObjectModel
Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>
''' The three type parameters must each be a ClsInvolucro and implement the matching interface for
''' walls, windows or bridges.
''' </summary>
Public Class ClsStrutturaBase(Of TParete As {ClsInvolucro, ClsInvolucro.IOpa},
                                    TFinestra As {ClsInvolucro, ClsInvolucro.IFin},
                                    TPonte As {ClsInvolucro, ClsInvolucro.IPon})
    Private _HtOpa As Double
    Private _HtFin As Double
    Private _HtPon As Double
    ''' <summary>
    ''' Ht is stored on its own and is not summed from the three parts here, so the percentages in
    ''' ScriviHT depend on it matching their sum.
    ''' </summary>
    Private _Ht As Double
    Private _Lmax As Double
    Private _Pareti As List(Of TParete)
    Private _Finestre As List(Of TFinestra)
    Private _Ponti As List(Of TPonte)

    Public Overridable ReadOnly Property HtOpa As Double
        Get
            Return _HtOpa
        End Get
    End Property

    Public Overridable ReadOnly Property HtFin As Double
        Get
            Return _HtFin
        End Get
    End Property

    Public Overridable ReadOnly Property HtPon As Double
        Get
            Return _HtPon
        End Get
    End Property

    Public Overridable ReadOnly Property Ht As Double
        Get
            Return _Ht
        End Get
    End Property

    Public Overridable ReadOnly Property Lmax As Double
        Get
            Return _Lmax
        End Get
    End Property

    Public Overridable ReadOnly Property Pareti As List(Of TParete)
        Get
            Return _Pareti
        End Get
    End Property

    Public Overridable ReadOnly Property Finestre As List(Of TFinestra)
        Get
            Return _Finestre
        End Get
    End Property

    Public Overridable ReadOnly Property Ponti As List(Of TPonte)
        Get
            Return _Ponti
        End Get
    End Property


    '*********************************************************************************
    '*  AGGIUNGE IL GRAFICO DEGLI HT
    '*********************************************************************************
    Public Sub DisegnaHT(ByRef chart As Chart)


        'verifico se ho ChartArea
        If Not chart.ChartAreas.OfType(Of ChartArea).Any Then
            Dim ca As New ChartArea
            With ca
                .AxisX.MajorGrid.Enabled = False
                .AxisY.MajorGrid.Enabled = False
                .AxisX.LabelStyle.Enabled = False
                .AxisY.LabelStyle.Enabled = False
                .AxisX.LineWidth = 0
                .AxisY.LineWidth = 0
                .BorderWidth = 0
                ' Position values are percentages of the chart, so the area fills the whole chart.
                .Position.Auto = False
                .Position.Height = 100
                .Position.Width = 100

            End With
            chart.ChartAreas.Add(ca)
            chart.Series.Add(New Series With {.ChartType = SeriesChartType.Pie, .BorderWidth = 1, .BorderColor = System.Drawing.Color.Black})
        End If
        'azzero
        chart.Series(0).Points.Clear()
        'main 
        chart.Series(0).Points.Add(New DataPoint(0, Me.HtOpa) With {.Color = ZenvozoGraf.colPan})
        chart.Series(0).Points.Add(New DataPoint(0, Me.HtFin) With {.Color = ZenvozoGraf.colApollo})
        chart.Series(0).Points.Add(New DataPoint(0, Me.HtPon) With {.Color = ZenvozoGraf.colIris})

    End Sub

    '*********************************************************************************
    '*  SCRIVE LA RELAZIONE SUGLI HT
    '*********************************************************************************
    Public Overridable Sub ScriviHT(sec As Section)
        Dim tbHT As Table = sec.AddTable()
        tbHT.Rows.VerticalAlignment = VerticalAlignment.Center
        tbHT.Borders.Width = 1
        With tbHT.AddColumn("5cm")
            .Shading.Color = ZenvozoRtfRep.lightGray
        End With
        tbHT.AddColumn("2.4cm").Format.Alignment = ParagraphAlignment.Center
        tbHT.AddColumn("2.4cm").Format.Alignment = ParagraphAlignment.Center
        tbHT.AddColumn("7.2cm").Format.Alignment = ParagraphAlignment.Center
        tbHT.Columns(3).Borders.Width = 0
        tbHT.Rows.Height = "0.65cm"
        tbHT.Rows.HeightRule = RowHeightRule.Exactly
        'creo le righe
        With tbHT.AddRow
            .Item(0).AddParagraph("H elementi opachi [W/K]")
            ' MigraDoc's Color is built from the chart colour's RGB channels so this cell matches
            ' its pie slice.
            .Item(1).Shading.Color = Color.FromRgb(ZenvozoGraf.colPan.R, ZenvozoGraf.colPan.G, ZenvozoGraf.colPan.B)
            .Item(1).AddParagraph(Me.HtOpa.ToString("0.00"))
            ' The share is 100·HtOpa/Ht, so 12.5 out of 50 shows as "25.0%"; if Ht is zero, the
            ' division gives infinity or NaN.
            .Item(2).AddParagraph((100 * Me.HtOpa / Me.Ht).ToString("0.0") & "%")
        End With

        With tbHT.AddRow
            .Item(0).AddParagraph("H elementi trasparenti [W/K]")
            .Item(1).Shading.Color = Color.FromRgb(ZenvozoGraf.colApollo.R, ZenvozoGraf.colApollo.G, ZenvozoGraf.colApollo.B)
            .Item(1).AddParagraph(Me.HtFin.ToString("0.00"))
            .Item(2).AddParagraph((100 * Me.HtFin / Me.Ht).ToString("0.0") & "%")
        End With

        With tbHT.AddRow
            .Item(0).AddParagraph("H ponti termici [W/K]")
            .Item(1).Shading.Color = Color.FromRgb(ZenvozoGraf.colIris.R, ZenvozoGraf.colIris.G, ZenvozoGraf.colIris.B)
            .Item(1).AddParagraph(Me.HtPon.ToString("0.00"))
            .Item(2).AddParagraph((100 * Me.HtPon / Me.Ht).ToString("0.0") & "%")
        End With

        ' The total row has no colour and no percentage.
        With tbHT.AddRow
            .Item(0).AddParagraph("H totale [W/K]")
            .Item(1).AddParagraph(Me.Ht.ToString("0.00")).Format.Font.Bold = True
        End With
        'merge delle celle sulla quarta colonna e aggiungo la torta
        tbHT.Rows(0).Cells(3).MergeDown = 3
        'torta

        Dim chrt As New Chart With {.Width = 250, .Height = 250}
        ' The new chart has no area, so DisegnaHT builds the pie layout before drawing.
        Me.DisegnaHT(chrt)
        ZenvozoRtfRep.AddImageToParagraph(ZenvozoRtfRep.ChartToImage(chrt), tbHT.Rows(0).Cells(3).AddParagraph, 2.5, ParagraphAlignment.Center)
        chrt.Dispose()


        ' The empty paragraph separates the table from what follows in the section.
        sec.AddParagraph()

    End Sub

End Class
