Imports it.zenvozo.base

' Finestra principale: ogni nodo dell'albero mostra la sua schermata, e solo quella, dentro la
' finestra; il nodo di una struttura apre il suo editor.
Public Class FrmMainEurekaTest

    <Fact>
    Public Sub OgniNodoMostraLaSuaSchermata()
        Dim p = Progetto.Nuovo(ClsProg.TipoIntervento.Ristrutturazione2, 2)
        p.Strutture.Add(Progetto.Parete("Parete nord"))
        Dim main = Principale()
        Try
            For Each nodo In {("ndDatiEdif", GetType(FrmDatiEdif)), ("ndClima", GetType(FrmClimaExt)),
                              ("ndElementi", GetType(FrmElementi)), ("ndStrutture", GetType(FrmStrutture)),
                              ("ndGruppi", GetType(FrmGruppi))}
                Dim frm As Form = Nothing
                ChiudiMessaggi.Dopo(Sub() frm = Apri(main, Nodi(main)(nodo.Item1)))
                Assert.IsType(nodo.Item2, frm)
                Assert.Same(frm, Assert.Single(main.MdiChildren))
            Next
            Dim ed = Apri(main, Nodi(main)("ndStrutture").Nodes(0))
            Assert.IsType(Of FrmStruttura)(ed)
            Assert.Equal("Parete nord", Trova(Of TextBox)(ed, "TxtDescr").Text)
            Assert.Same(ed, Assert.Single(main.MdiChildren))
        Finally
            Chiudi(main)
        End Try
    End Sub

End Class
