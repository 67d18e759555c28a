Imports System.IO
Imports it.zenvozo.base

''' <summary>
''' Libreria degli elementi del progetto (opachi, trasparenti, ponti termici): le griglie modificano
''' gli elementi della libreria, che si importano dai cataloghi (tabelle pareti, finestre, ponti).
''' </summary>
Public Class FrmElementi

    ''' <summary>
    ''' Tipo degli elementi caricati nella griglia di importazione (1 opachi, 2 trasparenti, 3 ponti
    ''' termici, come ModEureka.factory); 0 se nessun catalogo e' caricato.
    ''' </summary>
    Private mTipoImp As Integer
    ' Vero mentre Carica imposta i pulsanti di scelta, che allora non scrivono in Prog.BmisInt.
    Private mCarica As Boolean

    Private ReadOnly mNomiCat As String() = {"strutture opache", "serramenti", "ponti termici"}

    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        Inizializza(Me)
        For Each grd In {GrdOpa, GrdFin, GrdPon}
            grd.AutoGenerateColumns = False
        Next
        ' Le voci sono i testi scritti da CatDescr.
        colPonCat.Items.AddRange(categoriePonti.Select(Function(c) $"{c.Key} - {c.Value.Item1}").ToArray)
        colPonCat.Items.Add("- Altro tipo di ponte")
        Carica()
    End Sub

    ''' <summary>
    ''' Collega le griglie alle liste del progetto aperto e aggiorna la scelta dei Psi.
    ''' </summary>
    Private Sub Carica()
        If GrdOpa.DataSource IsNot Prog.ElementiOpachi Then GrdOpa.DataSource = Prog.ElementiOpachi
        If GrdFin.DataSource IsNot Prog.ElementiTrasparenti Then GrdFin.DataSource = Prog.ElementiTrasparenti
        If GrdPon.DataSource IsNot Prog.PontiTermici Then GrdPon.DataSource = Prog.PontiTermici

        ' Dal 3 giugno 2026 BmisInt e' sempre falso: i Psi sono esterni e la scelta e' bloccata.
        mCarica = True
        RdbInt.Checked = Prog.BmisInt
        RdbEst.Checked = Not Prog.BmisInt
        mCarica = False
        RdbInt.Enabled = Prog.AnnoLim <> 3
        RdbEst.Enabled = Prog.AnnoLim <> 3
    End Sub

    Private Sub FrmElementi_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Il periodo dei limiti puo' essere cambiato in FrmDatiEdif.
        Carica()
    End Sub

    Private Sub RdbInt_CheckedChanged(sender As Object, e As EventArgs) Handles RdbInt.CheckedChanged
        If Not mCarica Then Prog.BmisInt = RdbInt.Checked
    End Sub

    Private Sub BtnInfo_Click(sender As Object, e As EventArgs) Handles BtnInfo.Click
        FrmInfo.ApriInfo(2)
    End Sub

#Region "Griglie della libreria"
    ''' <summary>
    ''' Numeri scritti o incollati con la virgola o con il punto, come nel resto del programma
    ''' (ZenvozoUtil.Val).
    ''' </summary>
    Private Sub Grd_CellParsing(sender As Object, e As DataGridViewCellParsingEventArgs) Handles GrdOpa.CellParsing, GrdFin.CellParsing, GrdPon.CellParsing
        If e.DesiredType Is GetType(Double) Then
            e.Value = ZenvozoUtil.Val(Convert.ToString(e.Value))
            e.ParsingApplied = True
        End If
    End Sub

    Private Sub Grd_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles GrdOpa.EditingControlShowing, GrdFin.EditingControlShowing, GrdPon.EditingControlShowing
        ' La casella di modifica e' riusata da tutte le colonne di testo: il filtro vale solo per i
        ' numeri. Si guarda il valore, perche' sotto Mono le colonne collegate non hanno ValueType.
        RemoveHandler e.Control.KeyPress, AddressOf Numero_KeyPress
        If TypeOf DirectCast(sender, DataGridView).CurrentCell.Value Is Double Then AddHandler e.Control.KeyPress, AddressOf Numero_KeyPress
    End Sub

    Private Sub Numero_KeyPress(sender As Object, e As KeyPressEventArgs)
        e.KeyChar = ZenvozoUtil.Reali(e.KeyChar)
        ' Virgola e punto danno il separatore decimale della lingua del sistema, che la griglia
        ' sa leggere anche dove CellParsing non arriva (Mono).
        If e.KeyChar = ","c OrElse e.KeyChar = "."c Then e.KeyChar = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator(0)
    End Sub

    Private Sub Grd_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles GrdOpa.DataError, GrdFin.DataError, GrdPon.DataError
        ' Un testo che non e' tra le voci di una colonna a elenco (orientamento, categoria o
        ' posizione dell'isolante non impostati) si mostra vuoto, senza messaggio.
        e.ThrowException = False
    End Sub
#End Region

#Region "Importazione dai cataloghi"
    Private Sub BtnCat_Click(sender As Object, e As EventArgs) Handles BtnCatOpa.Click, BtnCatFin.Click, BtnCatPon.Click
        Dim tipo As Integer = If(sender Is BtnCatOpa, 1, If(sender Is BtnCatFin, 2, 3))
        Using dlg As New OpenFileDialog With {
            .Title = $"Catalogo {mNomiCat(tipo - 1)}",
            .Filter = "Cataloghi (*.mdb;*.accdb;*.db;*.sqlite)|*.mdb;*.accdb;*.db;*.sqlite|Tutti i file (*.*)|*.*"}
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
            Try
                CaricaCatalogo(tipo, dlg.FileName)
            Catch ex As Exception
                MessageBox.Show($"Il catalogo non si puo' leggere:{vbCrLf}{ex.Message}", "Catalogo", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Mostra nella griglia di importazione il catalogo del tipo dato (1 opachi, 2 trasparenti, 3
    ''' ponti termici). Un file SQLite si apre con SQLite, ogni altro file come database Access.
    ''' </summary>
    Public Sub CaricaCatalogo(tipo As Integer, file As String)
        mTipoImp = 0
        BtnImporta.Enabled = False
        GrpImp.Text = "Importazione dal catalogo"
        grdImp.DataSource = Nothing
        ' I tipi usano colonne diverse: LoadDgv mostra solo quelle che usa.
        For i = 2 To 4
            grdImp.Columns(i).Visible = False
        Next

        Using cnn = Connessione(file)
            cnn.Open()
            Dim cmd As IDbCommand = cnn.CreateCommand
            ' Variabile locale: LoadDgv riceve la griglia per riferimento.
            Dim grd As DataGridView = grdImp
            factory(tipo)().LoadDgv(cmd, grd)
        End Using
        ' La connessione e' chiusa: le righe restano nella DataTable della griglia.

        mTipoImp = tipo
        BtnImporta.Enabled = True
        GrpImp.Text = $"Catalogo {mNomiCat(tipo - 1)}: {Path.GetFileName(file)}"
    End Sub

    Private Shared Function Connessione(file As String) As IDbConnection
        Dim sLine As String
        Using sr As New StreamReader(file)
            sLine = sr.ReadLine
        End Using
        ' I file SQLite cominciano con il testo "SQLite format 3".
        If If(sLine, "").StartsWith("SQLite") Then
            Return New System.Data.SQLite.SQLiteConnection(ZenvozoIO.StringaConn(ZenvozoIO.TipoConn.Locale_SQLite, file, ""))
        Else
            Return New OleDb.OleDbConnection(ZenvozoIO.StringaConn(ZenvozoIO.TipoConn.Locale, file, ""))
        End If
    End Function

    Private Sub BtnImporta_Click(sender As Object, e As EventArgs) Handles BtnImporta.Click
        Try
            ImportaSelezionati()
        Catch ex As Exception
            MessageBox.Show($"Importazione non riuscita:{vbCrLf}{ex.Message}", "Importa", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Aggiunge alla libreria del progetto gli elementi spuntati nella griglia di importazione e
    ''' toglie la spunta, cosi' un secondo clic non li aggiunge di nuovo.
    ''' </summary>
    Public Sub ImportaSelezionati()
        If mTipoImp = 0 Then Return
        ' La spunta appena data resta nella cella finche' la modifica non e' confermata.
        grdImp.EndEdit()
        grdImp.BindingContext(grdImp.DataSource).EndCurrentEdit()

        Dim grd As DataGridView = grdImp
        For Each el In factory(mTipoImp)().Importa(grd)
            Select Case mTipoImp
                Case 1 : Prog.ElementiOpachi.Add(DirectCast(el, ClsElementoOpaco))
                Case 2 : Prog.ElementiTrasparenti.Add(DirectCast(el, ClsElementoTrasparente))
                Case 3 : Prog.PontiTermici.Add(DirectCast(el, ClsPonteTermico))
            End Select
        Next

        For Each r As DataRow In DirectCast(grdImp.DataSource, DataTable).Rows
            r("chk") = False
        Next
        TabElementi.SelectedIndex = mTipoImp - 1
    End Sub
#End Region

End Class
