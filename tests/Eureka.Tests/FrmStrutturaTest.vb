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
                Using t As New Timer With {.Interval = 100}
                    AddHandler t.Tick, Sub()
                                           Dim dlg = Application.OpenForms.OfType(Of FrmModElemOpa).FirstOrDefault(Function(f) f.Modal)
                                           If dlg Is Nothing Then Return
                                           t.Stop()
                                           Trova(Of TextBox)(dlg, "TxtU").Text = "0.30"
                                           Trova(Of TextBox)(dlg, "TxtArea").Text = "20"
                                           Trova(Of Button)(dlg, "BtnOK").PerformClick()
                                       End Sub
                    t.Start()
                    Trova(Of Button)(frm, "BtnAggOpa").PerformClick()
                End Using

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
                Using t As New Timer With {.Interval = 100}
                    AddHandler t.Tick, Sub()
                                           Dim dlg = Application.OpenForms.OfType(Of FrmModElemFin).FirstOrDefault(Function(f) f.Modal)
                                           If dlg Is Nothing Then Return
                                           t.Stop()
                                           Trova(Of TextBox)(dlg, "TxtU").Text = "1.4"
                                           Trova(Of TextBox)(dlg, "TxtArea").Text = "2"
                                           Trova(Of TextBox)(dlg, "TxtNr").Text = "300"
                                           Trova(Of Button)(dlg, "BtnOK").PerformClick()
                                       End Sub
                    t.Start()
                    Trova(Of Button)(frm, "BtnAggFin").PerformClick()
                End Using
                ' il numero si ferma a 255, il massimo di Nr
                Dim el = Assert.IsType(Of ClsElementoTrasparente)(Assert.Single(c.Elementi))
                Assert.Equal(CByte(255), el.Nr)
            Finally
                Chiudi(principale)
            End Try
        End Using
    End Sub

End Class
