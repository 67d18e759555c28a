Imports System.IO
Imports it.zenvozo.base

' Salvataggio nel modello PROG\progEureka.mdb e riapertura con i due tipi di connessione.
Public Class SalvataggioTest

    <Fact>
    Public Sub ProgettoSalvatoERiapertoUgualeConOleDbESQLite()
        Dim p = Progetto.Nuovo(ClsProg.TipoIntervento.Ristrutturazione2, 2)
        p.Clima.Alt = 300
        p.S = 500 : p.V = 1000
        p.ElementiOpachi.Add(New ClsElementoOpaco With {.Descr = "Muratura", .U = 0.3, .Orient = 0})
        p.ElementiTrasparenti.Add(New ClsElementoTrasparente With {.Descr = "Finestra", .Uw = 1.4, .Aw = 2})
        p.PontiTermici.Add(New ClsPonteTermico With {.Descr = "Pilastro", .PsiI = 0.1, .PsiE = 0.2, .Cat = "P", .BposIso = 1})
        p.Strutture.Add(Progetto.Parete("Parete nord"))
        Dim c2 As New ClsCalcolo With {.Descr = "Solaio", .Orient = 0, .TipoAmbNrisc = 8, .BptSerr = True}
        c2.Elementi.Add(New ClsElementoOpaco With {.U = 0.2, .A = 30})
        p.Strutture.Add(c2)
        Dim gr As New ClsGruppo(1) With {.Descr = "Tutto"}
        gr.Bcalc(1) = True
        p.Gruppi.Add(gr)

        Dim nomeFile = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString & ".eureka")
        File.Copy(ZenvozoIO.percorsoAppl & "/PROG/progEureka.mdb", nomeFile)
        Using cnn As New OleDb.OleDbConnection(ZenvozoIO.StringaConn(ZenvozoIO.TipoConn.Locale, nomeFile, ""))
            p.SalvaAsync(cnn).Wait()
        End Using

        For Each tipo In {ZenvozoIO.TipoConn.Locale_SQLite, ZenvozoIO.TipoConn.Locale}
            Dim r As New ClsProgEureka
            ZenvozoIO.Prog = r
            Using cnn As IDbConnection = If(tipo = ZenvozoIO.TipoConn.Locale,
                                             New OleDb.OleDbConnection(ZenvozoIO.StringaConn(tipo, nomeFile, "")),
                                             CType(New SQLite.SQLiteConnection(ZenvozoIO.StringaConn(tipo, nomeFile, "")), IDbConnection))
                r = If(tipo = ZenvozoIO.TipoConn.Locale, r.ApriAsync(CType(cnn, OleDb.OleDbConnection)).Result, r.ApriAsync(CType(cnn, SQLite.SQLiteConnection)).Result)
            End Using
            Assert.Equal(ClsProg.TipoIntervento.Ristrutturazione2, r.TipoInterv)
            Assert.Equal(0.5, r.RapportoSV)
            Assert.Equal("Milano", r.Clima.Comune)
            Assert.Equal(300, r.Clima.Alt)
            Assert.Equal(p.Clima.TmeRisc, r.Clima.TmeRisc, 6)
            Assert.Equal({"Muratura", "Finestra", "Pilastro"}, {r.ElementiOpachi(0).Descr, r.ElementiTrasparenti(0).Descr, r.PontiTermici(0).Descr})
            Assert.Equal(0, r.ElementiOpachi(0).Orient)
            Assert.Equal("P - Pilastro", r.PontiTermici(0).CatDescr)
            Assert.Equal(1, r.PontiTermici(0).BposIso)
            Assert.Equal({"Parete nord", "Solaio"}, r.Strutture.Select(Function(x) x.Descr))
            For i = 0 To 1
                Assert.Equal(p.Strutture(i).Ht, r.Strutture(i).Ht, 6)
                Assert.Equal(p.Strutture(i).H1T, r.Strutture(i).H1T, 6)
                Assert.Equal(p.Strutture(i).Upt, r.Strutture(i).Upt, 6)
            Next
            Assert.Equal(3, r.Strutture(0).Elementi.Count)
            Assert.Equal(CByte(3), r.Strutture(0).Finestre(0).Nr)
            Assert.True(r.Strutture(1).BptSerr)
            Assert.Equal("Tutto", r.Gruppi(0).Descr)
            Assert.Equal({False, True}, r.Gruppi(0).Bcalc)
        Next
        File.Delete(nomeFile)
    End Sub

End Class
