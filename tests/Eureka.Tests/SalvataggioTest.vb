Imports System.IO
Imports System.Reflection
Imports it.zenvozo.base

' Salva e apri (modIO): il progetto salvato nel file .eureka si riapre con gli stessi dati,
' elementi, strutture e raggruppamenti.
Public Class SalvataggioTest

    ''' <summary>
    ''' The type is looked up by name in the application assembly. If the name does not match,
    ''' GetType returns Nothing and both tests fail on their first reflective call.
    ''' </summary>
    Private Shared ReadOnly modIO As Type = GetType(FrmMainEureka).Assembly.GetType("Eureka.modIO")

    ' Esegue SalvaProgEureka o ApriProgEureka e ne attende la fine con il ciclo dei messaggi, che
    ' ne porta avanti le continuazioni (Await); il messaggio di fine si chiude.
    Private Shared Sub Esegui(funzione As String)
        ChiudiMessaggi.Dopo(Sub()
                                ' The method runs with no arguments and its Task is not awaited.
                                ' DoEvents keeps this thread's message loop turning so
                                ' continuations posted back to it can run, where blocking at once
                                ' could stall them.
                                Dim t = CType(modIO.GetMethod(funzione).Invoke(Nothing, Nothing), Task)
                                Do Until t.IsCompleted
                                    Application.DoEvents()
                                Loop
                                ' The task is already complete here, so Wait only rethrows any
                                ' fault it ended with, wrapped in an AggregateException.
                                t.Wait()
                            End Sub)
    End Sub

    <Fact>
    Public Sub ProgettoSalvatoERiapertoUguale()
        Dim p = Progetto.Nuovo(ClsProg.TipoIntervento.Ristrutturazione2, 1)
        p.DestUsoIsPriv = 0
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
        ' A fresh GUID name keeps runs apart, and the Finally below deletes the file.
        Dim nomeFile = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString & ".eureka")
        ' Presetting the module's file name makes the save write to this path, which the window
        ' title then shows.
        modIO.GetField("sFile").SetValue(Nothing, nomeFile)

        Dim main = Principale()
        Try
            Esegui("SalvaProgEureka")
            ' Saving closes exactly one message, while opening below closes none.
            Assert.Equal(1, ChiudiMessaggi.Chiusi)
            Assert.Equal("EUREKA 1 - " & nomeFile, main.Text)
            Esegui("ApriProgEureka")
            Assert.Equal(0, ChiudiMessaggi.Chiusi)
        Finally
            Chiudi(main)
            File.Delete(nomeFile)
        End Try

        ' The reopened project is a new object read back from the file, not the one built above.
        Dim r = Assert.IsType(Of ClsProgEureka)(ZenvozoIO.Prog)
        Assert.NotSame(p, r)
        ' RapportoSV is expected as 0.5, which is 500 divided by 1000 as assigned to S and V
        ' above.
        Assert.Equal((ClsProg.TipoIntervento.Ristrutturazione2, CByte(0), 1, 0.5), (r.TipoInterv, r.DestUsoIsPriv, r.AnnoLim, r.RapportoSV))
        Assert.Equal(("Milano", 300.0), (r.Clima.Comune, r.Clima.Alt))
        Assert.Equal(p.Clima.TmeRisc, r.Clima.TmeRisc, 6)
        Assert.Equal({"Muratura", "Finestra", "Pilastro"}, {r.ElementiOpachi(0).Descr, r.ElementiTrasparenti(0).Descr, r.PontiTermici(0).Descr})
        Assert.Equal(0, r.ElementiOpachi(0).Orient)
        ' CatDescr joins Cat and Descr as "P - Pilastro".
        Assert.Equal("P - Pilastro", r.PontiTermici(0).CatDescr)
        Assert.Equal(1, r.PontiTermici(0).BposIso)
        Assert.Equal({"Parete nord", "Solaio"}, r.Strutture.Select(Function(x) x.Descr))
        For i = 0 To 1
            ' Values are compared to six decimal places so tiny floating-point differences after
            ' the round trip do not fail the check.
            Assert.Equal(p.Strutture(i).Ht, r.Strutture(i).Ht, 6)
            Assert.Equal(p.Strutture(i).H1T, r.Strutture(i).H1T, 6)
            Assert.Equal(p.Strutture(i).Upt, r.Strutture(i).Upt, 6)
        Next
        Assert.Equal(3, r.Strutture(0).Elementi.Count)
        Assert.Equal(CByte(3), r.Strutture(0).Finestre(0).Nr)
        Assert.True(r.Strutture(1).BptSerr)
        Assert.Equal("Tutto", r.Gruppi(0).Descr)
        ' Only index 1 was set, so index 0 must come back False.
        Assert.Equal({False, True}, r.Gruppi(0).Bcalc)
    End Sub

    <Fact>
    Public Sub ApriNonRiuscitoNonSovrascriveIlFile()
        Progetto.Nuovo(ClsProg.TipoIntervento.Coibent, 1)
        Dim nomeFile = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString & ".eureka")
        ' The text is not a project, so opening the file has to fail.
        File.WriteAllText(nomeFile, "non e' un progetto")
        modIO.GetField("sFile").SetValue(Nothing, nomeFile)
        Dim main = Principale()
        Try
            ' il messaggio d'errore, poi Salva chiede il nome (il dialogo si chiude senza nome)
            Esegui("ApriProgEureka")
            Assert.Equal(1, ChiudiMessaggi.Chiusi)
            Esegui("SalvaProgEureka")
            Assert.Equal(1, ChiudiMessaggi.Chiusi)
            ' The file keeps its text, so the save after a failed open wrote nothing over it.
            Assert.Equal("non e' un progetto", File.ReadAllText(nomeFile))
        Finally
            Chiudi(main)
            File.Delete(nomeFile)
        End Try
    End Sub

End Class
