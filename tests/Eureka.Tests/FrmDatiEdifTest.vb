Imports it.zenvozo.base

' Dati dell'edificio: tipo di intervento, destinazione e periodo scelgono i limiti della griglia e
' l'H'T massimo; S e V digitati danno S/V e il suo H'T massimo.
Public Class FrmDatiEdifTest

    <Fact>
    Public Sub SceltePeriodoESVDannoILimitiDelProgetto()
        Dim p = Progetto.Nuovo(ClsProg.TipoIntervento.Coibent, 3)
        Dim main = Principale()
        Try
            Dim frm As Form = Nothing
            ChiudiMessaggi.Dopo(Sub() frm = Apri(main, Nodi(main)("ndDatiEdif")))
            Dim grd = Trova(Of DataGridView)(frm, "GrdUlim")
            Dim htMax = Trova(Of Label)(frm, "txtHTmax")
            ' ristrutturazione di 1° livello: H'T e U dell'edificio di riferimento, non U_lim
            Trova(Of RadioButton)(frm, "RbtTipoProg2").Checked = True
            Trova(Of RadioButton)(frm, "RbtDestPubb").Checked = True
            Dim cbo = Trova(Of ComboBox)(frm, "cboPeriodo")
            Assert.Equal(p.PeriodoLim, cbo.Items.Cast(Of String))
            cbo.SelectedIndex = 0
            Assert.Equal((ClsProg.TipoIntervento.Ristrutturazione1, CByte(0), 0), (p.TipoInterv, p.DestUsoIsPriv, p.AnnoLim))
            Assert.Equal({True, False, False}, grd.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Visible))
            For i = 0 To 3
                Assert.Equal(p.Urif(i), grd.Rows(0).Cells(i).Value)
                Assert.Equal(p.Ulim(i), grd.Rows(1).Cells(i).Value)
            Next
            ' pubblico fino al 31/12/2018: U di riferimento delle pareti in zona E 0,30 (0,26 dal 2019)
            Assert.Equal(0.3, grd.Rows(0).Cells(1).Value)
            ' S/V ancora 0 (sotto 0,4): H'T massimo 0,75 in zona E
            Assert.True(htMax.Visible)
            Assert.Equal(0.75.ToString("0.00"), htMax.Text)
            ' S con V ancora 1: S/V oltre 0,7, H'T massimo 0,50; poi V 1000: S/V 0,30, di nuovo 0,75
            Digita(Trova(Of TextBox)(frm, "TxtS"), "300")
            Assert.Equal(0.5.ToString("0.00"), htMax.Text)
            Digita(Trova(Of TextBox)(frm, "TxtV"), "1000")
            Assert.Equal(0.3, p.RapportoSV)
            Assert.Equal(0.3.ToString("0.00"), Trova(Of TextBox)(frm, "TxtSV").Text)
            Assert.Equal(0.75.ToString("0.00"), htMax.Text)
        Finally
            Chiudi(main)
        End Try
    End Sub

End Class
