Imports it.zenvozo.base

' Progetto di prova: Milano (zona E), con strutture ed elementi costruiti come fa il programma.
Public Module Progetto

    Public Function Nuovo(tipo As ClsProg.TipoIntervento, annoLim As Integer) As ClsProgEureka
        Dim p As New ClsProgEureka With {.AnnoLim = annoLim}
        p.TipoInterv = tipo
        ZenvozoIO.Prog = p
        p.Clima.Sigla = "MI"
        p.Clima.ID = 1
        Return p
    End Function

    ' Parete: opaco U 0,30 su 20 m², 3 finestre Uw 1,4 da 2 m², ponte Psi_e 0,2 su 10 m al 50%.
    Public Function Parete(descr As String) As ClsCalcolo
        Dim c As New ClsCalcolo With {.Descr = descr, .Orient = 1}
        c.Elementi.Add(New ClsElementoOpaco With {.Descr = "Muratura", .U = 0.3, .A = 20, .Orient = 1})
        c.Elementi.Add(New ClsElementoTrasparente With {.Descr = "Finestra", .Uw = 1.4, .Aw = 2, .Nr = 3})
        c.Elementi.Add(New ClsPonteTermico With {.Descr = "Pilastro", .PsiI = 0.1, .PsiE = 0.2, .Lungh = 10, .Perc = 0.5, .Cat = "P", .BposIso = 0})
        Return c
    End Function

    Public Function Griglia(colonne As Integer) As DataGridView
        Dim g As New DataGridView
        For i = 1 To colonne
            g.Columns.Add($"c{i}", "")
        Next
        g.Rows.Add(3)
        Return g
    End Function

    ' La finestra principale (istanza predefinita, creata da Inizializza) si chiude: altri test
    ' la vogliono nuova, con il proprio progetto.
    Public Sub Chiudi(principale As Form)
        principale.Close()
        principale.Dispose()
    End Sub

End Module
