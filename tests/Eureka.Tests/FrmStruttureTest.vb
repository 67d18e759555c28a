Imports it.zenvozo.base

' Elenco strutture: aggiungi, duplica, sposta ed elimina con i pulsanti; l'elenco, i nodi
' dell'albero e i raggruppamenti seguono.
Public Class FrmStruttureTest

    <Fact>
    Public Sub AggiungiDuplicaSpostaEdElimina()
        Dim p = Progetto.Nuovo(ClsProg.TipoIntervento.Ristrutturazione2, 2)
        p.Strutture.Add(Progetto.Parete("Parete nord"))
        p.Strutture(0).BIso = True
        p.Strutture.Add(New ClsCalcolo With {.Descr = "Solaio"})
        Dim gr As New ClsGruppo(1) With {.Descr = "Pareti"}
        gr.Bcalc(0) = True
        p.Gruppi.Add(gr)
        Dim main = Principale()
        Try
            Dim frm = Apri(main, Nodi(main)("ndStrutture"))
            Dim grd = Trova(Of DataGridView)(frm, "GrdCalc")
            Assert.Equal(2, grd.Rows.Count)
            Trova(Of Button)(frm, "btnAgg").PerformClick()
            ' la copia della parete (pulsante Duplica), con l'aumento del 30% di Ulim, va in fondo,
            ' fuori dai raggruppamenti
            Clic(grd, 6, 0)
            Assert.Equal({"Parete nord", "Solaio", "Nuova struttura", "Parete nord (1)"}, p.Strutture.Select(Function(c) c.Descr))
            Assert.True(p.Strutture(3).BIso)
            Assert.Equal({True, False, False, False}, gr.Bcalc)
            ' la parete scende di un posto con il suo raggruppamento, poi si elimina
            grd.CurrentCell = grd.Rows(0).Cells(0)
            Trova(Of Button)(frm, "BtnGiu").PerformClick()
            ChiudiMessaggi.Dopo(Sub() Clic(grd, 7, 1), DialogResult.Yes)
            Assert.Equal(1, ChiudiMessaggi.Chiusi)
            Dim attese = {"Solaio", "Nuova struttura", "Parete nord (1)"}
            Assert.Equal(attese, p.Strutture.Select(Function(c) c.Descr))
            Assert.Equal(attese, grd.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value))
            Assert.Equal(attese, Nodi(main)("ndStrutture").Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            Assert.Equal({False, False, False}, gr.Bcalc)
            Assert.Equal(3, p.Strutture(2).Elementi.Count)
        Finally
            Chiudi(main)
        End Try
    End Sub

End Class
