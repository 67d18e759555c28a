Imports it.zenvozo.base

' Raggruppamenti: aggiungi con il dialogo FrmGruppo (che chiede le strutture), modifica, duplica,
' sposta ed elimina con i pulsanti della griglia.
Public Class FrmGruppiTest

    ' Messaggi (titoli) mostrati mentre il dialogo era aperto.
    Private ReadOnly messaggi As New List(Of String)

    ' Esegue azione e, a ogni scatto del timer, un passo sulla finestra modale in cima: il dialogo
    ' o un suo messaggio.
    Private Sub ConDialogo(azione As Action, ParamArray passi As Action(Of Form)())
        Dim coda As New Queue(Of Action(Of Form))(passi)
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal)
                                   If f Is Nothing OrElse coda.Count = 0 Then Return
                                   Dim passo = coda.Dequeue()
                                   f.BeginInvoke(Sub() passo(f))
                               End Sub
            t.Start()
            azione()
        End Using
    End Sub

    ' Passo sul dialogo: spunta le strutture date, scrive la descrizione (se data), preme OK.
    Private Shared Function Conferma(descr As String, ParamArray strutture As Integer()) As Action(Of Form)
        Return Sub(dlg)
                   Attiva(dlg)
                   For Each i In strutture
                       Trova(Of TreeView)(dlg, "TrvZone").Nodes(i).Checked = True
                   Next
                   If descr IsNot Nothing Then Trova(Of TextBox)(dlg, "TxtDescr").Text = descr
                   Trova(Of Button)(dlg, "BtnOk").PerformClick()
               End Sub
    End Function

    ' Passo sul messaggio: ne annota il titolo e lo chiude.
    Private Sub Messaggio(msg As Form)
        messaggi.Add(msg.Text)
        msg.Close()
    End Sub

    <Fact>
    Public Sub AggiungiModificaDuplicaSpostaEdElimina()
        Dim p = Progetto.Nuovo(ClsProg.TipoIntervento.Ristrutturazione2, 2)
        p.Strutture.Add(Progetto.Parete("Parete nord"))
        p.Strutture.Add(Progetto.Parete("Parete sud"))
        Dim main = Principale()
        Try
            Dim frm = Apri(main, Nodi(main)("ndGruppi"))
            Dim grd = Trova(Of DataGridView)(frm, "GrdGruppi")
            ' OK senza strutture spuntate: il dialogo le chiede e resta aperto
            ConDialogo(Sub() Trova(Of Button)(frm, "BtnAgg").PerformClick(),
                       Conferma(Nothing), AddressOf Messaggio, Conferma("Nord", 0))
            Assert.Equal({"Raggruppamento"}, messaggi)
            ' la copia "Nord (1)" diventa "Pareti" con entrambe le strutture, sale al primo posto, e
            ' "Nord" si elimina
            Clic(grd, 6, 0)
            ConDialogo(Sub() Clic(grd, 5, 1), Conferma("Pareti", 1))
            grd.CurrentCell = grd.Rows(1).Cells(0)
            Trova(Of Button)(frm, "BtnSu").PerformClick()
            ChiudiMessaggi.Dopo(Sub() Clic(grd, 7, 1), DialogResult.Yes)
            Dim gr = Assert.Single(p.Gruppi)
            Assert.Equal("Pareti", gr.Descr)
            Assert.Equal({True, True}, gr.Bcalc)
            Assert.Equal({"Pareti"}, grd.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value))
        Finally
            Chiudi(main)
        End Try
    End Sub

    ' La spunta della relazione resta dopo Modifica e al ritorno sulla schermata, come nella relazione.
    <Fact>
    Public Sub LaSpuntaRestaDopoModificaERitorno()
        Dim p = Progetto.Nuovo(ClsProg.TipoIntervento.Ristrutturazione2, 2)
        p.Strutture.Add(Progetto.Parete("Parete nord"))
        p.Strutture.Add(Progetto.Parete("Parete sud"))
        For i = 0 To 1
            Dim gr As New ClsGruppo(1) With {.Descr = {"Gruppo A", "Gruppo B"}(i)}
            gr.Bcalc(i) = True
            p.Gruppi.Add(gr)
        Next
        Dim main = Principale()
        Try
            Dim frm = Apri(main, Nodi(main)("ndGruppi"))
            Dim grd = Trova(Of DataGridView)(frm, "GrdGruppi")
            grd.Rows(0).Cells(8).Value = True
            ConDialogo(Sub() Clic(grd, 5, 0), Conferma(Nothing))
            Apri(main, Nodi(main)("ndStrutture"))
            frm = Apri(main, Nodi(main)("ndGruppi"))
            grd = Trova(Of DataGridView)(frm, "GrdGruppi")
            Assert.Equal({True, False}, grd.Rows.Cast(Of DataGridViewRow).Select(Function(r) CBool(r.Cells(8).Value)))
            Dim rtf = FrmMyRtfRep.TestoRtf(p.CreaDoc)
            Assert.Contains("Gruppo A", rtf)
            Assert.DoesNotContain("Gruppo B", rtf)
        Finally
            Chiudi(main)
        End Try
    End Sub

End Class
