Imports it.zenvozo.base

' Risultati e verifiche di strutture e raggruppamenti, e limiti scelti da zona, periodo e orientamento.
Public Class CalcoloTest

    <Fact>
    Public Sub StrutturaHtUscUmUbonusEVerifiche()
        Dim p = Progetto.Nuovo(ClsProg.TipoIntervento.Ristrutturazione2, 2)
        Dim c = Progetto.Parete("Parete nord")
        p.Strutture.Add(c)
        Dim g = Progetto.Griglia(5)
        c.ScriviRiga(g, 0)
        ' verso l'esterno: H'T 15,4 / 26 m², Um (6 + 1) / 20 oltre U_lim 0,28 (zona E, dal 2021)
        Assert.Equal(15.4 / 26, CDbl(g.Rows(0).Cells(1).Value), 6)
        Assert.Equal(CByte(1), g.Rows(0).Cells(1).Tag)
        Assert.Equal(0.3, CDbl(g.Rows(0).Cells(2).Value), 6)
        Assert.Equal(2, CInt(g.Rows(0).Cells(2).Tag))
        Assert.Equal(0.35, CDbl(g.Rows(0).Cells(3).Value), 6)
        Assert.Equal(CByte(0), g.Rows(0).Cells(3).Tag)
        Assert.Equal(CByte(0), g.Rows(0).Cells(4).Tag)
        ' verso un ambiente con una parete esterna: b_tr 0,4 riduce H'T, Usc e Um, non U_bonus
        c.TipoAmbNrisc = 1
        Assert.Equal(0.4, c.Btr)
        c.ScriviRiga(g, 0)
        Assert.Equal(15.4 * 0.4 / 26, CDbl(g.Rows(0).Cells(1).Value), 6)
        Assert.Equal(0.12, CDbl(g.Rows(0).Cells(2).Value), 6)
        Assert.Equal(0.14, CDbl(g.Rows(0).Cells(3).Value), 6)
        Assert.Equal(CByte(1), g.Rows(0).Cells(3).Tag)
        Assert.Equal(0.3, CDbl(g.Rows(0).Cells(4).Value), 6)
        ' dal 3 giugno 2026: Usc contro U_lim, Um contro il limite con i Psi limite, psi esterni
        p.AnnoLim = 3
        p.BmisInt = True
        c.ScriviRiga(g, 0)
        Assert.Equal(CByte(1), g.Rows(0).Cells(2).Tag)
        Assert.Equal(CByte(1), g.Rows(0).Cells(3).Tag)
        Assert.False(p.BmisInt)
    End Sub

    <Fact>
    Public Sub RaggruppamentoPesatoSulleAreeEOrientamento()
        Dim p = Progetto.Nuovo(ClsProg.TipoIntervento.Ristrutturazione2, 2)
        p.Strutture.Add(Progetto.Parete("Parete nord"))
        Dim c2 As New ClsCalcolo With {.Descr = "Parete sud", .Orient = 1}
        c2.Elementi.Add(New ClsElementoOpaco With {.U = 0.2, .A = 30})
        p.Strutture.Add(c2)
        Dim gr As New ClsGruppo(1) With {.Descr = "Pareti"}
        gr.Bcalc(0) = True
        gr.Bcalc(1) = True
        Dim g = Progetto.Griglia(9)
        gr.ScriviRiga(g, 0)
        Assert.True(gr.BOrient)
        Assert.Equal((15.4 + 6) / 56, CDbl(g.Rows(0).Cells(1).Value), 6)
        Assert.Equal(12 / 50, CDbl(g.Rows(0).Cells(2).Value), 6)
        Assert.Equal(13 / 50, CDbl(g.Rows(0).Cells(3).Value), 6)
        Assert.Equal(CByte(1), g.Rows(0).Cells(3).Tag)
        ' orientamenti diversi: nessun limite di U, la riga si scrive comunque
        c2.Orient = 0
        Assert.False(gr.BOrient)
        gr.ScriviRiga(g, 0)
        Assert.Equal(CByte(0), g.Rows(0).Cells(3).Tag)
    End Sub

    <Fact>
    Public Sub LimitiPerZonaPeriodoEOrientamento()
        Dim p = Progetto.Nuovo(ClsProg.TipoIntervento.Coibent, 0)
        Assert.Equal(0.3, p.Ulim(1))
        Assert.Equal(0.3, p.Urif(1))
        Assert.Equal(0.27, p.Udetr(1))
        p.AnnoLim = 2
        Assert.Equal(0.28, p.Ulim(1))
        Assert.Equal(0.26, p.Urif(1))
        Assert.Equal(0.23, p.Udetr(1))
        Assert.True(Double.IsNaN(p.Ulim(-1)))
        ' edificio pubblico: i valori dal 2019, detrazioni del 2010 fino al 5/10/2020
        p.DestUsoIsPriv = 0
        p.AnnoLim = 1
        Assert.Equal(0.28, p.Ulim(1))
        Assert.Equal(0.27, p.Udetr(1))
        ' dal 3 giugno 2026 gli ultimi valori noti
        p.AnnoLim = 3
        Assert.Equal(0.28, p.Ulim(1))
        p.TipoInterv = ClsProg.TipoIntervento.NuovaCostruzione
        Assert.Equal(0.5, p.H1Tlim(0.7))
        Assert.Equal(0.55, p.H1Tlim(0.5))
        Assert.Equal(0.75, p.H1Tlim(0.3))
        p.TipoInterv = ClsProg.TipoIntervento.Ampliamento
        Assert.Equal(0.65, p.H1Tlim(0.3))
        ' senza comune non c'e' zona, quindi nessun limite
        Assert.True(Double.IsNaN(New ClsProgEureka().Ulim(1)))
    End Sub

    <Fact>
    Public Sub RegoleDelleVerifichePerTipoDiIntervento()
        Dim p = Progetto.Nuovo(ClsProg.TipoIntervento.Ristrutturazione1, 2)
        Assert.True(p.BH1T)
        Assert.False(p.BUpt)
        Assert.True(p.BdetrLim)
        p.TipoInterv = ClsProg.TipoIntervento.Coibent
        Assert.False(p.BH1T)
        Assert.True(p.BUpt)
        Assert.False(p.BUsc)
        p.TipoInterv = ClsProg.TipoIntervento.Ampliamento
        Assert.False(p.BdetrLim)
    End Sub

End Class
