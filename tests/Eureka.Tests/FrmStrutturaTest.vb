Imports it.zenvozo.base

' Scheda della struttura: elementi aggiunti dal dialogo, ambiente verso cui da' la struttura e
' risultati che seguono.
Public Class FrmStrutturaTest

    ' Progetto a Milano (zona E) con una parete vuota verso l'esterno.
    Private Shared Function Parete() As ClsCalcolo
        Dim p As New ClsProgEureka
        ZenvozoIO.Prog = p
        p.Clima.Sigla = "MI"
        p.Clima.ID = 1
        Dim c As New ClsCalcolo With {.Descr = "Parete nord", .Orient = 1}
        p.Strutture.Add(c)
        Return c
    End Function

    ' Preme il pulsante della scheda; nel dialogo modale che si apre compila i campi e preme OK.
    Private Shared Sub Dialogo(Of T As Form)(frm As Form, pulsante As String, compila As Action(Of T))
        Using tm As New Timer With {.Interval = 100}
            AddHandler tm.Tick, Sub()
                                    Dim dlg = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Modal)
                                    If dlg Is Nothing Then Return
                                    tm.Stop()
                                    compila(dlg)
                                    Trova(Of Button)(dlg, "BtnOK").PerformClick()
                                End Sub
            tm.Start()
            Trova(Of Button)(frm, pulsante).PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub AggiungiOpacoDalDialogoAggiornaIRisultati()
        Dim c = Parete()
        Using frm As New FrmStruttura(0)
            ' La scheda e' una finestra figlia: il pulsante si preme solo con la finestra principale
            ' visibile.
            Dim principale As Form = frm.MdiParent
            Try
                principale.Show()
                frm.Show()
                Dialogo(Of FrmModElemOpa)(frm, "BtnAggOpa", Sub(dlg)
                                                                Trova(Of TextBox)(dlg, "TxtU").Text = "0.30"
                                                                Trova(Of TextBox)(dlg, "TxtArea").Text = "20"
                                                            End Sub)

                Dim el = Assert.IsType(Of ClsElementoOpaco)(Assert.Single(c.Elementi))
                Assert.Equal(0.3, el.U)
                Assert.Equal(20, el.A)
                Assert.Equal(1, el.Orient)
                Assert.Equal(1, Trova(Of DataGridView)(frm, "GrdOpa").Rows.Count)
                ' 6 W/K su 20 m² verso l'esterno: H'T e Usc 0,30
                Dim ris = Trova(Of DataGridView)(frm, "GrdRis").Rows(0)
                Assert.Equal(0.3, CDbl(ris.Cells(1).Value), 6)
                Assert.Equal(0.3, CDbl(ris.Cells(2).Value), 6)
            Finally
                Chiudi(principale)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub TerrenoDaBtrDellaTabellaEBtrSiPuoCambiare()
        Dim c = Parete()
        c.Elementi.Add(New ClsElementoOpaco With {.U = 0.3, .A = 20, .Orient = 1})
        Using frm As New FrmStruttura(0)
            Try
                Dim ris = Trova(Of DataGridView)(frm, "GrdRis").Rows(0)
                Dim txtBtr = Trova(Of TextBox)(frm, "TxtBtr")
                ' Terreno: l'unico tipo e' il pavimento controterra, b_tr 0,45 (UNI/TS 11300-1)
                Trova(Of ComboBox)(frm, "CmbVerso").SelectedIndex = 2
                Assert.Equal(CByte(13), c.TipoAmbNrisc)
                Assert.Equal(0.45, c.Btr)
                Assert.Equal(0.45, ZenvozoUtil.Val(txtBtr.Text))
                Assert.Equal(0.3 * 0.45, CDbl(ris.Cells(1).Value), 6)
                txtBtr.Text = "0,5"
                Assert.Equal(0.5, c.Btr)
                Assert.Equal(0.15, CDbl(ris.Cells(1).Value), 6)
            Finally
                Chiudi(frm.MdiParent)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub SerramentiOltre255DalDialogo()
        Dim c = Parete()
        Using frm As New FrmStruttura(0)
            Dim principale As Form = frm.MdiParent
            Try
                principale.Show()
                frm.Show()
                Dialogo(Of FrmModElemFin)(frm, "BtnAggFin", Sub(dlg)
                                                                Trova(Of TextBox)(dlg, "TxtU").Text = "1.4"
                                                                Trova(Of TextBox)(dlg, "TxtArea").Text = "2"
                                                                Trova(Of TextBox)(dlg, "TxtNr").Text = "300"
                                                            End Sub)
                ' il numero si ferma a 255, il massimo di Nr
                Dim el = Assert.IsType(Of ClsElementoTrasparente)(Assert.Single(c.Elementi))
                Assert.Equal(CByte(255), el.Nr)
            Finally
                Chiudi(principale)
            End Try
        End Using
    End Sub

End Class
