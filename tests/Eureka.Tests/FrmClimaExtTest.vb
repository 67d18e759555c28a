Imports it.zenvozo.base

' Localita' e clima: ogni volta che l'albero apre la schermata, i combo mostrano provincia, comune
' e provincia di riferimento del progetto, con i dati della provincia di riferimento.
Public Class FrmClimaExtTest

    <Fact>
    Public Sub TornandoAllaSchermataMostraLaLocalitaDelProgetto()
        Dim p As New ClsProgEureka
        ZenvozoIO.Prog = p
        p.Clima.Sigla = "CN"
        p.Clima.ID = 7
        p.Clima.SiglaRif = "MI"
        Dim main = Principale()
        Try
            For volta = 1 To 2
                Trova(Of TreeView)(main, "TrvProg").SelectedNode = Nothing
                Dim frm = Apri(main, Nodi(main)("ndClima"))
                Assert.Equal("CN - Cuneo", Trova(Of ComboBox)(frm, "cboProv").Text)
                Assert.Equal("Cuneo", Trova(Of ComboBox)(frm, "cboComune").Text)
                Assert.Equal("MI - Milano", Trova(Of ComboBox)(frm, "cboProv2").Text)
                ' temperatura di progetto di Milano corretta per la quota di Cuneo
                Assert.Equal((-5 - (534 - 122) / 178).ToString("0.0"), Trova(Of Label)(frm, "lblTprog").Text)
                Assert.Equal("3012", Trova(Of Label)(frm, "lblGG").Text)
                frm.Close()
            Next
            Assert.Equal({"CN", "MI"}, {p.Clima.Sigla, p.Clima.SiglaRif})
            Assert.Equal(7, p.Clima.ID)
        Finally
            Chiudi(main)
        End Try
    End Sub

End Class
