Imports it.zenvozo.base

' Localita' e clima: ogni volta che l'albero apre la schermata, i combo mostrano provincia, comune
' e provincia di riferimento del progetto, con i dati della provincia di riferimento.
Public Class FrmClimaExtTest

    Private Shared Function Testo(frm As Form, nome As String) As String
        Return frm.Controls.Find(nome, True)(0).Text
    End Function

    <Fact>
    Public Sub TornandoAllaSchermataMostraLaLocalitaDelProgetto()
        Dim p As New ClsProgEureka
        ZenvozoIO.Prog = p
        p.Clima.Sigla = "CN"
        p.Clima.ID = 7
        p.Clima.SiglaRif = "MI"
        ' ogni schermata sta nella finestra principale (istanza predefinita)
        Dim principale As Form
        Using frm As New FrmClimaExt
            principale = frm.MdiParent
        End Using
        Try
            principale.Show()
            Dim albero = DirectCast(principale.Controls.Find("TrvProg", True)(0), TreeView)
            For volta = 1 To 2
                albero.SelectedNode = Nothing
                albero.SelectedNode = albero.Nodes(0).Nodes("ndClima")
                Application.DoEvents()
                Dim frm = principale.MdiChildren.OfType(Of FrmClimaExt).Single
                Assert.Equal("CN - Cuneo", Testo(frm, "cboProv"))
                Assert.Equal("Cuneo", Testo(frm, "cboComune"))
                Assert.Equal("MI - Milano", Testo(frm, "cboProv2"))
                ' temperatura di progetto di Milano corretta per la quota di Cuneo
                Assert.Equal((-5 - (534 - 122) / 178).ToString("0.0"), Testo(frm, "lblTprog"))
                Assert.Equal("3012", Testo(frm, "lblGG"))
                frm.Close()
            Next
            Assert.Equal({"CN", "MI"}, {p.Clima.Sigla, p.Clima.SiglaRif})
            Assert.Equal(7, p.Clima.ID)
        Finally
            Chiudi(principale)
        End Try
    End Sub

End Class
