Imports it.zenvozo.base

' La relazione contiene i raggruppamenti spuntati e le loro strutture.
Public Class RelazioneTest

    <Fact>
    Public Sub RelazioneDeiRaggruppamentiSpuntati()
        Dim p = Progetto.Nuovo(ClsProg.TipoIntervento.Ristrutturazione2, 2)
        p.Strutture.Add(Progetto.Parete("Parete nord"))
        p.Strutture.Add(Progetto.Parete("Parete sud"))
        For i = 0 To 1
            Dim gr As New ClsGruppo(1) With {.Descr = $"Gruppo {i}", .bRel = (i = 0)}
            gr.Bcalc(i) = True
            p.Gruppi.Add(gr)
        Next
        Dim rtf = FrmMyRtfRep.TestoRtf(p.CreaDoc)
        Assert.Contains("Ristrutturazione importante di 2", rtf)
        Assert.Contains("Gruppo 0", rtf)
        Assert.Contains("Struttura: Parete nord", rtf)
        Assert.DoesNotContain("Gruppo 1", rtf)
        Assert.DoesNotContain("Parete sud", rtf)
        Assert.Contains("\pict", rtf)
    End Sub

End Class
