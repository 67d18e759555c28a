Imports it.zenvozo.base

' La relazione contiene i raggruppamenti spuntati e le loro strutture.
Public Class RelazioneTest

    <Fact>
    Public Sub RelazioneDeiRaggruppamentiSpuntati()
        ' The final 2 shows up in the report heading checked below as "Ristrutturazione importante
        ' di 2".
        Dim p = Progetto.Nuovo(ClsProg.TipoIntervento.Ristrutturazione2, 2)
        p.Strutture.Add(Progetto.Parete("Parete nord"))
        p.Strutture.Add(Progetto.Parete("Parete sud"))
        ' una barra di H molto corta (meno di 0,00001 cm)
        p.Strutture(0).Elementi.Add(New ClsElementoOpaco With {.Descr = "Griglia", .U = 0.3, .A = 0.0001})
        ' Group i marks only structure i, and only group 0 is flagged bRel, so the report must
        ' carry group 0 with Parete nord and its Griglia element, while group 1 and Parete sud
        ' stay out.
        For i = 0 To 1
            Dim gr As New ClsGruppo(1) With {.Descr = $"Gruppo {i}", .bRel = (i = 0)}
            gr.Bcalc(i) = True
            p.Gruppi.Add(gr)
        Next
        Dim rtf = FrmMyRtfRep.TestoRtf(p.CreaDoc)
        Assert.Contains("Ristrutturazione importante di 2", rtf)
        Assert.Contains("Gruppo 0", rtf)
        Assert.Contains("Struttura: Parete nord", rtf)
        Assert.Contains("Griglia", rtf)
        Assert.DoesNotContain("Gruppo 1", rtf)
        Assert.DoesNotContain("Parete sud", rtf)
        ' \pict is the RTF control word for an embedded picture, so the report must hold at least
        ' one image.
        Assert.Contains("\pict", rtf)
    End Sub

    <Fact>
    Public Sub IlPulsanteRelazioneMostraIlDocumento()
        Dim p = Progetto.Nuovo(ClsProg.TipoIntervento.Ristrutturazione2, 2)
        p.Strutture.Add(Progetto.Parete("Parete nord"))
        Dim gr As New ClsGruppo(0) With {.Descr = "Gruppo", .bRel = True}
        gr.Bcalc(0) = True
        p.Gruppi.Add(gr)
        Dim pagine As String = ""
        ' FrmGruppi already has its MdiParent set, so the test shows the parent before the child
        ' and closes it with Chiudi at the end.
        Using frm As New FrmGruppi
            Dim principale = frm.MdiParent
            principale.Show()
            frm.Show()
            ' The timer starts before the click. Once the button has opened the report form, a
            ' tick reads the page count from txtPag and closes the form.
            Using t As New Timer With {.Interval = 300}
                AddHandler t.Tick, Sub()
                                       Dim rep = Application.OpenForms.OfType(Of FrmRtfRep).FirstOrDefault
                                       If rep Is Nothing Then Return
                                       pagine = rep.Controls.Find("txtPag", True)(0).Text
                                       rep.Close()
                                   End Sub
                t.Start()
                CType(frm.Controls.Find("btnRel", True)(0), Button).PerformClick()
            End Using
            Chiudi(principale)
        End Using
        Assert.True(CInt(pagine) >= 2)
    End Sub

End Class
