Imports it.zenvozo.base

' Regole del clima (DPR 412/93, UNI 10349) sul campione di banca dati climatica del programma.
Public Class ClimaTest

    <Theory>
    <InlineData(600, "A")>
    <InlineData(900, "B")>
    <InlineData(1400, "C")>
    <InlineData(2100, "D")>
    <InlineData(3000, "E")>
    <InlineData(3001, "F")>
    Public Sub ZonaSegueIGradiGiornoAiLimitiDelleFasce(gg As Double, zona As String)
        Assert.Equal(zona, Clima.ZonaDaGG(gg))
    End Sub

    Private Shared Function Milano() As Clima
        Return New Clima With {.Sigla = "MI", .ID = 1}
    End Function

    <Fact>
    Public Sub SenzaComuneNonCeZona()
        Dim c As New Clima With {.Sigla = "MI"}
        Assert.Equal("-", c.ZC)
        Assert.Equal(0, c.GG)
    End Sub

    <Fact>
    Public Sub GradiGiornoDelDprEDallaNorma()
        Dim c = Milano()
        Assert.Equal("Milano", c.Comune)
        Assert.Equal(2404, c.GG)
        Assert.Equal("E", c.ZC)
        c.IndGG = 1
        ' somma su 183 giorni della stagione E di (20 - Te) dalle medie mensili di Milano
        Assert.Equal(2423, c.GG)
        Assert.Equal("F", New Clima With {.Sigla = "CN", .ID = 7}.ZC)
        Assert.Equal("C", New Clima With {.Sigla = "NA", .ID = 4}.ZC)
    End Sub

    <Fact>
    Public Sub TemperatureCorretteConLAltitudine()
        Dim c = Milano()
        Assert.Equal(-5, c.Tprog, 6)
        Assert.Equal(13.675, c.Tme, 6)
        ' media della stagione di riscaldamento della zona E (15 ottobre - 15 aprile)
        Assert.Equal(1236.6 / 183, c.TmeRisc, 6)
        c.Alt += 178
        Assert.Equal(-6, c.Tprog, 6)
        Assert.Equal(1236.6 / 183 - 1, c.TmeRisc, 6)
    End Sub

    <Fact>
    Public Sub ProvinciaDiRiferimentoSenzaDatiMensili()
        Dim c As New Clima With {.Sigla = "TO", .ID = 2}
        Assert.True(Double.IsNaN(c.TmeRisc))
        c.SiglaRif = "MI"
        Assert.Equal(-5 - (239 - 122) / 178, c.Tprog, 6)
    End Sub

End Class
