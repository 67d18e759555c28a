Imports System.ComponentModel
Imports it.zenvozo.base
Imports MigraDoc.DocumentObjectModel

''' <summary>
''' Progetto di EUREKA: dati dell'edificio, limiti di legge, libreria degli elementi, strutture e
''' raggruppamenti, salvataggio e relazione.
''' </summary>
Public Class ClsProgEureka
    Inherits ClsProg

    Public Sub New()
        mIcona = My.Resources.eureka
        mColore = applCol
    End Sub

#Region "Dati del progetto"
    Public Strutture As New List(Of ClsCalcolo)
    Public Gruppi As New List(Of ClsGruppo)
    Public ElementiOpachi As New BindingList(Of ClsElementoOpaco)
    Public ElementiTrasparenti As New BindingList(Of ClsElementoTrasparente)
    Public PontiTermici As New BindingList(Of ClsPonteTermico)

    Public bLeto As Boolean
    Public Bdetr As Boolean
    ''' <summary>
    ''' 1 edificio privato, 0 pubblico (Tag dei pulsanti di FrmDatiEdif).
    ''' </summary>
    Public DestUsoIsPriv As Byte = 1
    ''' <summary>
    ''' Indice del periodo in PeriodoLim; 3 e' il periodo dal 3 giugno 2026.
    ''' </summary>
    Public AnnoLim As Integer = 3
    Public S As Double = 0
    Public V As Double = 1

    Public ReadOnly Property RapportoSV As Double
        Get
            Return If(V = 0, 0, S / V)
        End Get
    End Property

    Private mBmisInt As Boolean
    ''' <summary>
    ''' Psi dei ponti termici interni (True) o esterni; dal 3 giugno 2026 sempre esterni.
    ''' </summary>
    Public Property BmisInt As Boolean
        Get
            Return mBmisInt AndAlso AnnoLim <> 3
        End Get
        Set(value As Boolean)
            mBmisInt = value
        End Set
    End Property
#End Region

#Region "Verifiche richieste"
    Private ReadOnly Property BInterventoU As Boolean
        Get
            Return TipoInterv = TipoIntervento.Ristrutturazione2 OrElse TipoInterv = TipoIntervento.Coibent
        End Get
    End Property

    ''' <summary>
    ''' H'T per nuova costruzione, ampliamento e ristrutturazione importante di 1° e 2° livello.
    ''' </summary>
    Public ReadOnly Property BH1T As Boolean
        Get
            Return TipoInterv <= TipoIntervento.Ristrutturazione2
        End Get
    End Property

    ''' <summary>
    ''' Um (con i ponti termici) contro U_lim per 2° livello e riqualificazione, fino al 2 giugno 2026.
    ''' </summary>
    Public ReadOnly Property BUpt As Boolean
        Get
            Return BInterventoU AndAlso AnnoLim <> 3
        End Get
    End Property

    ''' <summary>
    ''' Dal 3 giugno 2026 (DM 28/10/2025) i ponti termici hanno limiti propri: U senza ponti (Usc)
    ''' contro U_lim, e Um contro il limite che somma i Psi limite dei ponti.
    ''' </summary>
    Public ReadOnly Property BUsc As Boolean
        Get
            Return BInterventoU AndAlso AnnoLim = 3
        End Get
    End Property

    Public ReadOnly Property BptLim As Boolean
        Get
            Return BInterventoU AndAlso AnnoLim = 3
        End Get
    End Property

    ''' <summary>
    ''' Le detrazioni fiscali si offrono per gli interventi sugli edifici esistenti.
    ''' </summary>
    Public ReadOnly Property BdetrLim As Boolean
        Get
            Return TipoInterv >= TipoIntervento.Ristrutturazione1
        End Get
    End Property
#End Region

#Region "Limiti"
    ' Tabelle per orientamento (righe: 0 coperture, 1 pareti, 2 pavimenti, 3 serramenti) e zona
    ' climatica (colonne: A, B, C, D, E, F).

    ' DM 26/6/2015, Appendice B: U massime per la riqualificazione, dal 2015 e dal 2021.
    Private Shared ReadOnly Ulim2015 As Double(,) = {
        {0.34, 0.34, 0.34, 0.28, 0.26, 0.24},
        {0.45, 0.45, 0.4, 0.36, 0.3, 0.28},
        {0.48, 0.48, 0.42, 0.36, 0.31, 0.3},
        {3.2, 3.2, 2.4, 2.1, 1.9, 1.7}}
    Private Shared ReadOnly Ulim2021 As Double(,) = {
        {0.32, 0.32, 0.32, 0.26, 0.24, 0.22},
        {0.4, 0.4, 0.36, 0.32, 0.28, 0.26},
        {0.42, 0.42, 0.38, 0.32, 0.29, 0.28},
        {3.0, 3.0, 2.0, 1.8, 1.4, 1.0}}
    ' DM 26/6/2015, Appendice A: U dell'edificio di riferimento, dal 2015 e dal 2019 (pubblici) o
    ' 2021 (privati).
    Private Shared ReadOnly Urif2015 As Double(,) = {
        {0.38, 0.38, 0.36, 0.3, 0.25, 0.23},
        {0.45, 0.45, 0.38, 0.34, 0.3, 0.28},
        {0.46, 0.46, 0.4, 0.32, 0.3, 0.28},
        {3.2, 3.2, 2.4, 2.0, 1.8, 1.5}}
    Private Shared ReadOnly Urif2019 As Double(,) = {
        {0.35, 0.35, 0.33, 0.26, 0.22, 0.2},
        {0.43, 0.43, 0.34, 0.29, 0.26, 0.24},
        {0.44, 0.44, 0.38, 0.29, 0.26, 0.24},
        {3.0, 3.0, 2.2, 1.8, 1.4, 1.1}}
    ' Detrazioni fiscali: DM 26/1/2010 e DM 6/8/2020 Allegato E (dal 6/10/2020).
    Private Shared ReadOnly Udetr2010 As Double(,) = {
        {0.32, 0.32, 0.32, 0.26, 0.24, 0.23},
        {0.54, 0.41, 0.34, 0.29, 0.27, 0.26},
        {0.6, 0.46, 0.4, 0.34, 0.3, 0.28},
        {3.7, 2.4, 2.1, 2.0, 1.8, 1.6}}
    Private Shared ReadOnly Udetr2020 As Double(,) = {
        {0.27, 0.27, 0.27, 0.22, 0.2, 0.19},
        {0.38, 0.38, 0.3, 0.26, 0.23, 0.22},
        {0.4, 0.4, 0.3, 0.28, 0.25, 0.23},
        {2.6, 2.6, 1.75, 1.67, 1.3, 1.0}}
    ' DM 26/6/2015, Appendice A, Tabella 10: H'T massimo; righe S/V >= 0,7, 0,7 > S/V >= 0,4,
    ' S/V < 0,4 e (riga 4) ampliamenti e ristrutturazioni importanti di 2° livello.
    Private Shared ReadOnly H1T2015 As Double(,) = {
        {0.58, 0.58, 0.55, 0.53, 0.5, 0.48},
        {0.63, 0.63, 0.6, 0.58, 0.55, 0.53},
        {0.8, 0.8, 0.8, 0.8, 0.75, 0.7},
        {0.73, 0.73, 0.7, 0.68, 0.65, 0.62}}

    ''' <summary>
    ''' Limiti del DM 28/10/2025 (dal 3 giugno 2026). Le nuove tabelle di U, di H'T e dei Psi limite
    ''' non sono disponibili: questa tabella ripete al loro posto gli ultimi valori noti (DM
    ''' 26/6/2015 dal 2021), e non ha Psi limite (tutte le categorie di ponte sono senza limite).
    ''' </summary>
    Private Shared ReadOnly LimitiDM2025 As (Ulim As Double(,), Urif As Double(,), H1T As Double(,), PsiLim As Double()(,)) =
        (Ulim2021, Urif2019, H1T2015, {New Double(-1, 5) {}, New Double(-1, 5) {}, New Double(-1, 5) {}})

    ''' <summary>
    ''' Periodi dei limiti: per gli edifici pubblici i valori dal 2019, per i privati dal 2021.
    ''' </summary>
    Public ReadOnly Property PeriodoLim As List(Of String)
        Get
            If DestUsoIsPriv = 1 Then
                Return New List(Of String) From {"dal 1/10/2015 al 5/10/2020", "dal 6/10/2020 al 31/12/2020", "dal 1/1/2021 al 2/6/2026", "dal 3/6/2026"}
            Else
                Return New List(Of String) From {"dal 1/10/2015 al 31/12/2018", "dal 1/1/2019 al 5/10/2020", "dal 6/10/2020 al 2/6/2026", "dal 3/6/2026"}
            End If
        End Get
    End Property

    Private ReadOnly Property Tabelle As (Ulim As Double(,), Urif As Double(,), Udetr As Double(,), H1T As Double(,))
        Get
            If AnnoLim = 3 Then Return (LimitiDM2025.Ulim, LimitiDM2025.Urif, Udetr2020, LimitiDM2025.H1T)
            Dim bNuovi As Boolean = AnnoLim >= If(DestUsoIsPriv = 1, 2, 1)
            Dim bDetr2020 As Boolean = AnnoLim >= If(DestUsoIsPriv = 1, 1, 2)
            Return (If(bNuovi, Ulim2021, Ulim2015), If(bNuovi, Urif2019, Urif2015), If(bDetr2020, Udetr2020, Udetr2010), H1T2015)
        End Get
    End Property

    ''' <summary>
    ''' Valore della tabella per la riga e la zona del progetto; senza zona, o con una riga fuori
    ''' tabella (-1: raggruppamento senza un solo orientamento), non c'e' limite (NaN).
    ''' </summary>
    Private Function Leggi(tab As Double(,), riga As Integer) As Double
        Dim zona As Integer = If(String.IsNullOrEmpty(Clima.ZC), -1, Asc(Clima.ZC) - &H41)
        If riga < 0 OrElse riga > tab.GetUpperBound(0) OrElse zona < 0 OrElse zona > tab.GetUpperBound(1) Then Return Double.NaN
        Return tab(riga, zona)
    End Function

    Public Function Ulim(orient As Integer) As Double
        Return Leggi(Tabelle.Ulim, orient)
    End Function

    Public Function Urif(orient As Integer) As Double
        Return Leggi(Tabelle.Urif, orient)
    End Function

    Public Function Udetr(orient As Integer) As Double
        Return Leggi(Tabelle.Udetr, orient)
    End Function

    ''' <summary>
    ''' H'T massimo per il rapporto S/V (dal 3 giugno 2026, per la ristrutturazione di 1° livello,
    ''' il rapporto tra superficie vetrata e totale).
    ''' </summary>
    Public Function H1Tlim(sv As Double) As Double
        Dim riga As Integer
        If TipoInterv = TipoIntervento.Ampliamento OrElse TipoInterv = TipoIntervento.Ristrutturazione2 Then
            riga = 3
        ElseIf sv >= 0.7 Then
            riga = 0
        ElseIf sv >= 0.4 Then
            riga = 1
        Else
            riga = 2
        End If
        Return Leggi(Tabelle.H1T, riga)
    End Function

    ''' <summary>
    ''' Psi limite per posizione dell'isolante (0 esterno, 1 interno, 2 intercapedine), riga della
    ''' categoria e zona.
    ''' </summary>
    Public ReadOnly Property PsiLim As Double()(,)
        Get
            Return LimitiDM2025.PsiLim
        End Get
    End Property
#End Region

#Region "Salva e apri"
    ''' <summary>
    ''' Scrive il progetto nel file (copia del modello PROG\progEureka.mdb) aperto da cnn.
    ''' </summary>
    Public Function SalvaAsync(cnn As OleDb.OleDbConnection) As Task
        Return Task.Run(Sub() Salva(cnn))
    End Function

    Private Sub Salva(cnn As OleDb.OleDbConnection)
        If cnn.State <> ConnectionState.Open Then cnn.Open()
        Dim cmd As New OleDb.OleDbCommand("INSERT INTO progetto (tipoInterv, destUsoIsPriv, annoLim, bDetr, bMisInt, S, V) VALUES (@tipoInterv, @destUsoIsPriv, @annoLim, @bDetr, @bMisInt, @S, @V)", cnn)
        With cmd.Parameters
            .AddWithValue("@tipoInterv", CInt(TipoInterv))
            .AddWithValue("@destUsoIsPriv", DestUsoIsPriv)
            .AddWithValue("@annoLim", AnnoLim)
            .AddWithValue("@bDetr", Bdetr)
            .AddWithValue("@bMisInt", mBmisInt)
            .AddWithValue("@S", S)
            .AddWithValue("@V", V)
        End With
        cmd.ExecuteNonQuery()
        cmd.CommandText = "INSERT INTO clima (sigla, ID, siglaRif, indNorma, indGG, alt, fuso, latGr, latMin, latSec, longGr, longMin, longSec) VALUES (@sigla, @ID, @siglaRif, @indNorma, @indGG, @alt, @fuso, @latGr, @latMin, @latSec, @longGr, @longMin, @longSec)"
        cmd.Parameters.Clear()
        With cmd.Parameters
            .AddWithValue("@sigla", If(Clima.Sigla, ""))
            .AddWithValue("@ID", Clima.ID)
            .AddWithValue("@siglaRif", If(Clima.SiglaRif, ""))
            .AddWithValue("@indNorma", Clima.IndNorma)
            .AddWithValue("@indGG", Clima.IndGG)
            .AddWithValue("@alt", Clima.Alt)
            .AddWithValue("@fuso", Clima.FusoOrario)
            .AddWithValue("@latGr", Clima.LatGr)
            .AddWithValue("@latMin", Clima.LatMin)
            .AddWithValue("@latSec", Clima.LatSec)
            .AddWithValue("@longGr", Clima.LongGr)
            .AddWithValue("@longMin", Clima.LongMin)
            .AddWithValue("@longSec", Clima.LongSec)
        End With
        cmd.ExecuteNonQuery()
        Dim IDelem As Integer = 0
        For Each el As ClsElemento In ElementiOpachi.Cast(Of ClsElemento).Concat(ElementiTrasparenti).Concat(PontiTermici)
            IDelem += 1
            el.Salva(cnn, IDelem)
        Next
        ' L'IDcalc e' la posizione della struttura, come nei Bcalc dei raggruppamenti (grCalc).
        For i = 0 To Strutture.Count - 1
            Strutture(i).Salva(cnn, i)
        Next
        For i = 0 To Gruppi.Count - 1
            Gruppi(i).Salva(cnn, i)
        Next
    End Sub

    Public Function ApriAsync(cnn As OleDb.OleDbConnection) As Task(Of ClsProgEureka)
        Return Task.Run(Function() Apri(cnn))
    End Function

    Public Function ApriAsync(cnn As SQLite.SQLiteConnection) As Task(Of ClsProgEureka)
        Return Task.Run(Function() Apri(cnn))
    End Function

    ''' <summary>
    ''' Legge il progetto: dati e localita', elementi, strutture, raggruppamenti. Le strutture e i
    ''' raggruppamenti leggono con la connessione del loro tipo (OleDb o SQLite).
    ''' </summary>
    Private Function Apri(cnn As IDbConnection) As ClsProgEureka
        If cnn.State <> ConnectionState.Open Then cnn.Open()
        Dim cmd As IDbCommand = cnn.CreateCommand
        cmd.CommandText = "SELECT * FROM progetto"
        Using DR = cmd.ExecuteReader
            If DR.Read Then
                TipoInterv = CByte(DR("tipoInterv"))
                DestUsoIsPriv = CByte(DR("destUsoIsPriv"))
                AnnoLim = CInt(DR("annoLim"))
                Bdetr = Convert.ToBoolean(DR("bDetr"))
                BmisInt = Convert.ToBoolean(DR("bMisInt"))
                S = CDbl(DR("S"))
                V = CDbl(DR("V"))
            End If
        End Using
        cmd.CommandText = "SELECT * FROM clima"
        Using DR = cmd.ExecuteReader
            If DR.Read AndAlso DR("sigla").ToString <> "" Then
                With Clima
                    .IndNorma = CByte(DR("indNorma"))
                    .IndGG = CByte(DR("indGG"))
                    .Sigla = DR("sigla").ToString
                    .ID = CInt(DR("ID"))
                    .SiglaRif = DR("siglaRif").ToString
                    .Alt = CDbl(DR("alt"))
                    .FusoOrario = CInt(DR("fuso"))
                    .LatGr = CDbl(DR("latGr")) : .LatMin = CInt(DR("latMin")) : .LatSec = CInt(DR("latSec"))
                    .LongGr = CDbl(DR("longGr")) : .LongMin = CInt(DR("longMin")) : .LongSec = CInt(DR("longSec"))
                End With
            End If
        End Using
        cmd.CommandText = "SELECT * FROM elementi ORDER BY IDelem"
        Using DR = cmd.ExecuteReader
            Do While DR.Read
                Dim el As ClsElemento = factory(CInt(DR("tipo"))).Invoke()
                el.Apri(DR)
                If TypeOf el Is ClsElementoOpaco Then ElementiOpachi.Add(el)
                If TypeOf el Is ClsElementoTrasparente Then ElementiTrasparenti.Add(el)
                If TypeOf el Is ClsPonteTermico Then PontiTermici.Add(el)
            Loop
        End Using
        For Each ID In Identificativi(cmd, "SELECT IDcalc FROM calcoli ORDER BY IDcalc")
            Dim calc As New ClsCalcolo
            calc.Apri(CObj(cnn), ID)
            Strutture.Add(calc)
        Next
        For Each ID In Identificativi(cmd, "SELECT IDgr FROM gruppi ORDER BY IDgr")
            Dim gr As New ClsGruppo(Strutture.Count - 1)
            gr.Apri(CObj(cnn), ID)
            Gruppi.Add(gr)
        Next
        Return Me
    End Function

    Private Shared Function Identificativi(cmd As IDbCommand, sql As String) As List(Of Integer)
        Dim r As New List(Of Integer)
        cmd.CommandText = sql
        Using DR = cmd.ExecuteReader
            Do While DR.Read
                r.Add(CInt(DR(0)))
            Loop
        End Using
        Return r
    End Function
#End Region

#Region "Relazione"
    ''' <summary>
    ''' Relazione di calcolo: dati del progetto, poi per ogni raggruppamento spuntato i risultati e
    ''' le sue strutture.
    ''' </summary>
    Public Function CreaDoc() As Document
        Dim doc As New Document
        doc.Info.Title = "Relazione EUREKA"
        doc.Styles(StyleNames.Normal).Font.Name = "Arial"
        doc.Styles(StyleNames.Normal).Font.Size = 10
        doc.Styles(StyleNames.Heading2).Font.Size = 14
        doc.Styles(StyleNames.Heading2).Font.Bold = True
        doc.Styles(StyleNames.Heading2).ParagraphFormat.SpaceAfter = "0.3cm"
        doc.Styles(StyleNames.Heading3).Font.Size = 12
        doc.Styles(StyleNames.Heading3).Font.Bold = True
        doc.Styles(StyleNames.Heading3).ParagraphFormat.SpaceAfter = "0.2cm"
        doc.Styles(StyleNames.Heading4).Font.Size = 10
        doc.Styles(StyleNames.Heading4).Font.Bold = True
        doc.Styles.AddStyle("ped", StyleNames.DefaultParagraphFont).Font.Subscript = True
        doc.Styles.AddStyle("sym", StyleNames.DefaultParagraphFont).Font.Name = "Symbol"

        Dim sec As Section = doc.AddSection
        sec.AddParagraph("Dati del progetto", StyleNames.Heading2)
        Dim tab = sec.AddTable
        tab.Borders.Width = 1
        tab.AddColumn("5.8cm").Shading.Color = ZenvozoRtfRep.lightGray
        tab.AddColumn("11.2cm")
        For Each riga In {("Tipo di intervento", TipoProgDescr(TipoInterv)),
                          ("Destinazione", If(DestUsoIsPriv = 1, "Privato", "Pubblico")),
                          ("Periodo dei limiti", PeriodoLim(AnnoLim)),
                          ("Comune", $"{Clima.Comune} ({Clima.Sigla})"),
                          ("Gradi giorno", Clima.GG.ToString("0")),
                          ("Zona climatica", Clima.ZC)}
            With tab.AddRow
                .Cells(0).AddParagraph(riga.Item1)
                .Cells(1).AddParagraph(riga.Item2)
            End With
        Next
        sec.AddParagraph()

        For Each g In Gruppi.Where(Function(x) x.bRel)
            g.ScriviRisultati(sec)
            For i = 0 To Strutture.Count - 1
                If g.Bcalc(i) Then Strutture(i).ScriviStruttura(sec)
            Next
        Next
        Return doc
    End Function
#End Region

End Class
