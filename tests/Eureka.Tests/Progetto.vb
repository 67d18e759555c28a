Imports System.Reflection
Imports it.zenvozo.base

' Progetto di prova: Milano (zona E), con strutture ed elementi costruiti come fa il programma;
' la finestra principale e le sue schermate, guidate con i loro controlli.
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

    ' La finestra principale del programma, l'istanza predefinita (My.Forms) che accoglie le
    ' schermate, mostrata con l'albero del progetto attuale.
    Public Function Principale() As FrmMainEureka
        Dim forms = GetType(FrmMainEureka).Assembly.GetType("Eureka.My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim main = CType(forms.GetType.GetProperty("FrmMainEureka").GetValue(forms), FrmMainEureka)
        main.Show()
        Return main
    End Function

    ' Seleziona il nodo dell'albero della finestra principale e lascia aprire la schermata, che
    ' l'albero apre con BeginInvoke.
    Public Function Apri(main As FrmMainEureka, nodo As TreeNode) As Form
        CType(main.Controls.Find("TrvProg", True)(0), TreeView).SelectedNode = nodo
        Application.DoEvents()
        Return main.ActiveMdiChild
    End Function

    Public Function Nodi(main As FrmMainEureka) As TreeNodeCollection
        Return CType(main.Controls.Find("TrvProg", True)(0), TreeView).Nodes(0).Nodes
    End Function

    Public Function Trova(Of T As Control)(frm As Form, nome As String) As T
        Return DirectCast(frm.Controls.Find(nome, True)(0), T)
    End Function

    ' Scrive nella casella come da tastiera: il testo, poi il rilascio di un tasto (KeyUp).
    Public Sub Digita(txt As TextBox, testo As String)
        txt.Text = testo
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(txt, {New KeyEventArgs(Keys.Enter)})
    End Sub

    ' Clic su una cella della griglia (i pulsanti delle righe).
    Public Sub Clic(grd As DataGridView, colonna As Integer, riga As Integer)
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grd, {New DataGridViewCellEventArgs(colonna, riga)})
    End Sub

    ' Senza window manager Mono non attiva i dialoghi: il test da' l'attivazione (Activated) che
    ' darebbe il window manager.
    Public Sub Attiva(frm As Form)
        GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {EventArgs.Empty})
    End Sub

    ' La finestra principale (istanza predefinita, creata da Inizializza) si chiude: altri test
    ' la vogliono nuova, con il proprio progetto.
    Public Sub Chiudi(principale As Form)
        ' prima il lavoro rimasto in coda (le schermate che l'albero apre con BeginInvoke)
        Application.DoEvents()
        principale.Close()
        principale.Dispose()
    End Sub

End Module
