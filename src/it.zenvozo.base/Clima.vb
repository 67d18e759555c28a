''' <summary>
''' Localita' e clima del progetto: provincia e comune, provincia di riferimento, gradi giorno e
''' zona climatica (DPR 412/93), temperature esterne (UNI 10349), dalla banca dati climatica.
''' </summary>
Public Class Clima

    ''' <summary>
    ''' Gradiente verticale della temperatura, °C per metro di quota (1/178 °C/m): e' l'unico usato
    ''' qui, per le medie mensili e per la temperatura di progetto, in tutte le province.
    ''' </summary>
    Public Const GradienteAlt As Double = 1 / 178

    ''' <summary>
    ''' Dati mensili riletti o ricalcolati (provincia di riferimento, norma, altitudine, comune).
    ''' </summary>
    Public Event DatiCambiati As EventHandler

    Private Shared ReadOnly NomiMesi As String() = {"Anno", "Gennaio", "Febbraio", "Marzo", "Aprile", "Maggio", "Giugno",
        "Luglio", "Agosto", "Settembre", "Ottobre", "Novembre", "Dicembre"}

    Private mSigla As String = ""
    Private mProv As String = ""
    Private mID As Integer
    Private mSiglaRif As String = ""
    Private mAlt As Double
    Private mIndNorma As Byte
    'gradi giorno del comune secondo il DPR 412/93
    Private mGGdpr As Double
    'provincia di riferimento: altitudine, temperatura di progetto, medie mensili per norma (0-1) e mese (1-12)
    Private mAltRif As Double = Double.NaN
    Private mTprogRif As Double = Double.NaN
    Private ReadOnly mTeRif(1, 12) As Double
    'voce 0: anno; voci 1-12: gennaio-dicembre
    Private ReadOnly mMesi As New List(Of MeseClima)

    Public Sub New()
        For m = 0 To 12
            mMesi.Add(New MeseClima(NomiMesi(m)))
        Next
        SvuotaRif()
        ConnCli = New OleDb.OleDbConnection(StringaConn(TipoConn.Locale, percorsoAppl & "\PROG\clima.mdb", ""))
    End Sub

    ''' <summary>
    ''' Connessione alla banca dati climatica (PROG\clima.mdb nella cartella del programma).
    ''' </summary>
    Public Property ConnCli As OleDb.OleDbConnection

#Region "Localita'"

    ''' <summary>
    ''' Sigla della provincia: ne legge il nome (Prov) e la rende provincia di riferimento.
    ''' </summary>
    Public Property Sigla As String
        Get
            Return mSigla
        End Get
        Set(value As String)
            mSigla = If(value, "").Trim.ToUpperInvariant
            mProv = ""
            If mSigla <> "" Then
                Dim dt = Leggi("SELECT prov FROM prov WHERE sigla=@sigla", "@sigla", mSigla)
                If dt.Rows.Count > 0 Then mProv = dt.Rows(0)("prov").ToString
            End If
            SiglaRif = mSigla
        End Set
    End Property

    ''' <summary>
    ''' Nome della provincia (Sigla).
    ''' </summary>
    Public ReadOnly Property Prov As String
        Get
            Return mProv
        End Get
    End Property

    ''' <summary>
    ''' Comune: ne legge nome, altitudine, coordinate, fuso e gradi giorno del DPR 412/93; se e' di
    ''' un'altra provincia cambia anche Sigla. 0 o un comune che non c'e': nessun comune.
    ''' </summary>
    Public Property ID As Integer
        Get
            Return mID
        End Get
        Set(value As Integer)
            mID = 0
            mGGdpr = 0
            If value > 0 Then
                Dim dt = Leggi("SELECT sigla, comune, alt, gg, latGr, latMin, latSec, longGr, longMin, longSec, fusoOrario FROM comuni WHERE ID=@id", "@id", value)
                If dt.Rows.Count > 0 Then
                    Dim r = dt.Rows(0)
                    mID = value
                    mGGdpr = CDbl(r("gg"))
                    Comune = r("comune").ToString
                    LatGr = CDbl(r("latGr"))
                    LatMin = CInt(r("latMin"))
                    LatSec = CInt(r("latSec"))
                    LongGr = CDbl(r("longGr"))
                    LongMin = CInt(r("longMin"))
                    LongSec = CInt(r("longSec"))
                    FusoOrario = CInt(r("fusoOrario"))
                    mAlt = CDbl(r("alt"))
                    Dim s = r("sigla").ToString
                    If s <> mSigla Then Sigla = s
                End If
            End If
            Ricalcola()
        End Set
    End Property

    Public Property Comune As String = ""

    ''' <summary>
    ''' Altitudine del comune, m: corregge le temperature della provincia di riferimento.
    ''' </summary>
    Public Property Alt As Double
        Get
            Return mAlt
        End Get
        Set(value As Double)
            mAlt = value
            Ricalcola()
        End Set
    End Property

    ''' <summary>
    ''' Ore rispetto a UTC (Italia +1).
    ''' </summary>
    Public Property FusoOrario As Integer = 1

    Public Property LatGr As Double
    Public Property LatMin As Integer
    Public Property LatSec As Integer

    ''' <summary>
    ''' Latitudine in gradi decimali (nord positiva).
    ''' </summary>
    Public ReadOnly Property Lat As Double
        Get
            Return Decimali(LatGr, LatMin, LatSec)
        End Get
    End Property

    Public Property LongGr As Double
    Public Property LongMin As Integer
    Public Property LongSec As Integer

    ''' <summary>
    ''' Longitudine in gradi decimali (est positiva).
    ''' </summary>
    Public ReadOnly Property Longitudine As Double
        Get
            Return Decimali(LongGr, LongMin, LongSec)
        End Get
    End Property

    Private Shared Function Decimali(gr As Double, min As Integer, sec As Integer) As Double
        Dim v = Math.Abs(gr) + min / 60 + sec / 3600
        Return If(gr < 0, -v, v)
    End Function

#End Region

#Region "Riferimento e norma"

    ''' <summary>
    ''' Sigla della provincia di riferimento, di cui si leggono altitudine, temperatura di
    ''' progetto e medie mensili.
    ''' </summary>
    Public Property SiglaRif As String
        Get
            Return mSiglaRif
        End Get
        Set(value As String)
            mSiglaRif = If(value, "").Trim.ToUpperInvariant
            SvuotaRif()
            If mSiglaRif <> "" Then
                Dim dt = Leggi("SELECT alt, tProg FROM prov WHERE sigla=@sigla", "@sigla", mSiglaRif)
                If dt.Rows.Count > 0 Then
                    mAltRif = CDbl(dt.Rows(0)("alt"))
                    mTprogRif = CDbl(dt.Rows(0)("tProg"))
                End If
                For Each r As DataRow In Leggi("SELECT norma, mese, te FROM tempMesi WHERE sigla=@sigla", "@sigla", mSiglaRif).Rows
                    Dim n = CInt(r("norma")), m = CInt(r("mese"))
                    If n >= 0 AndAlso n <= 1 AndAlso m >= 1 AndAlso m <= 12 Then mTeRif(n, m) = CDbl(r("te"))
                Next
            End If
            Ricalcola()
        End Set
    End Property

    ''' <summary>
    ''' Norma dei dati climatici: 0 = UNI 10349:1994, 1 = UNI 10349:2016.
    ''' </summary>
    Public Property IndNorma As Byte
        Get
            Return mIndNorma
        End Get
        Set(value As Byte)
            mIndNorma = value
            Ricalcola()
        End Set
    End Property

    ''' <summary>
    ''' Gradi giorno: 0 = del DPR 412/93, 1 = calcolati secondo la norma.
    ''' </summary>
    Public Property IndGG As Byte

    ''' <summary>
    ''' Medie mensili della temperatura esterna: voce 0 l'anno, voci 1-12 gennaio-dicembre.
    ''' </summary>
    Public ReadOnly Property Mesi As List(Of MeseClima)
        Get
            Return mMesi
        End Get
    End Property

    Private Sub SvuotaRif()
        mAltRif = Double.NaN
        mTprogRif = Double.NaN
        For n = 0 To 1
            For m = 0 To 12
                mTeRif(n, m) = Double.NaN
            Next
        Next
    End Sub

    ''' <summary>
    ''' Medie mensili del comune: quelle della provincia di riferimento (norma scelta) corrette
    ''' per la differenza di quota; la voce 0 e' la media dei 12 mesi.
    ''' </summary>
    Private Sub Ricalcola()
        Dim n = If(mIndNorma >= 1, 1, 0)
        For m = 1 To 12
            mMesi(m).Te = mTeRif(n, m) - CorrAlt()
        Next
        mMesi(0).Te = mMesi.Skip(1).Average(Function(x) x.Te)
        RaiseEvent DatiCambiati(Me, EventArgs.Empty)
    End Sub

    'correzione per la quota, °C da togliere alle temperature della provincia di riferimento
    Private Function CorrAlt() As Double
        Return (mAlt - mAltRif) * GradienteAlt
    End Function

#End Region

#Region "Risultati"

    ''' <summary>
    ''' Gradi giorno: del DPR 412/93 (IndGG = 0) o, con IndGG = 1, somma di (20 - Te) sui giorni
    ''' del periodo di riscaldamento della zona del DPR (art. 9), con le medie mensili corrette per
    ''' la quota; arrotondati all'unita'. NaN se mancano le medie mensili.
    ''' </summary>
    Public ReadOnly Property GG As Double
        Get
            If IndGG = 0 OrElse mID = 0 Then Return mGGdpr
            If MesiMancanti() Then Return Double.NaN
            Dim g = GiorniRisc(ZonaDaGG(mGGdpr))
            Dim s As Double = 0
            For m = 1 To 12
                s += g(m) * Math.Max(0, 20 - mMesi(m).Te)
            Next
            Return Math.Round(s, MidpointRounding.AwayFromZero)
        End Get
    End Property

    ''' <summary>
    ''' Zona climatica dai gradi giorno; "-" (nessuna zona) senza comune e con GG = 0, o se i
    ''' gradi giorno mancano.
    ''' </summary>
    Public ReadOnly Property ZC As String
        Get
            Dim g = GG
            If mID = 0 AndAlso g = 0 Then Return "-"
            Return ZonaDaGG(g)
        End Get
    End Property

    ''' <summary>
    ''' Temperatura esterna di progetto, °C: della provincia di riferimento corretta per la quota.
    ''' </summary>
    Public ReadOnly Property Tprog As Double
        Get
            Return mTprogRif - CorrAlt()
        End Get
    End Property

    ''' <summary>
    ''' Media annua della temperatura esterna (media dei 12 mesi), °C.
    ''' </summary>
    Public ReadOnly Property Tme As Double
        Get
            Return mMesi(0).Te
        End Get
    End Property

    ''' <summary>
    ''' Temperatura esterna media del periodo di riscaldamento della zona (mesi pesati con i loro
    ''' giorni nel periodo), °C. NaN senza zona o senza medie mensili.
    ''' </summary>
    Public ReadOnly Property TmeRisc As Double
        Get
            If MesiMancanti() Then Return Double.NaN
            Dim g = GiorniRisc(ZC)
            Dim n = g.Sum
            If n = 0 Then Return Double.NaN
            Dim s As Double = 0
            For m = 1 To 12
                s += g(m) * mMesi(m).Te
            Next
            Return s / n
        End Get
    End Property

    ''' <summary>
    ''' Zona climatica del DPR 412/93 (art. 2) per i gradi giorno; "-" se mancano (NaN).
    ''' </summary>
    Public Shared Function ZonaDaGG(gg As Double) As String
        If Double.IsNaN(gg) Then Return "-"
        If gg <= 600 Then Return "A"
        If gg <= 900 Then Return "B"
        If gg <= 1400 Then Return "C"
        If gg <= 2100 Then Return "D"
        If gg <= 3000 Then Return "E"
        Return "F"
    End Function

    ''' <summary>
    ''' Giorni di ogni mese (indici 1-12) nel periodo di riscaldamento della zona (DPR 412/93,
    ''' art. 9), anno di 365 giorni. Zona F, senza limiti: i mesi con media sotto i 20 °C.
    ''' </summary>
    Public Function GiorniRisc(zona As String) As Integer()
        Dim g(12) As Integer
        'inizio e fine come mese*100 + giorno
        Dim ini, fine As Integer
        Select Case zona
            Case "A" : ini = 1201 : fine = 315
            Case "B" : ini = 1201 : fine = 331
            Case "C" : ini = 1115 : fine = 331
            Case "D" : ini = 1101 : fine = 415
            Case "E" : ini = 1015 : fine = 415
            Case "F"
                For m = 1 To 12
                    If mMesi(m).Te < 20 Then g(m) = Date.DaysInMonth(2001, m)
                Next
                Return g
            Case Else
                Return g
        End Select
        Dim d As New Date(2001, 1, 1)
        Do While d.Year = 2001
            Dim md = d.Month * 100 + d.Day
            If md >= ini OrElse md <= fine Then g(d.Month) += 1
            d = d.AddDays(1)
        Loop
        Return g
    End Function

    Private Function MesiMancanti() As Boolean
        Return mMesi.Skip(1).Any(Function(x) Double.IsNaN(x.Te))
    End Function

#End Region

    ''' <summary>
    ''' Righe della banca dati climatica per una query con un parametro.
    ''' </summary>
    Private Function Leggi(sql As String, nome As String, valore As Object) As DataTable
        Dim dt As New DataTable
        Using da As New OleDb.OleDbDataAdapter(sql, ConnCli)
            da.SelectCommand.Parameters.AddWithValue(nome, valore)
            da.Fill(dt)
        End Using
        Return dt
    End Function

End Class

''' <summary>
''' Dati di un mese o, nella voce 0 di Clima.Mesi, dell'anno.
''' </summary>
Public Class MeseClima

    Public Sub New(nome As String)
        Me.Nome = nome
    End Sub

    Public ReadOnly Property Nome As String

    ''' <summary>
    ''' Media della temperatura esterna, °C (NaN se manca).
    ''' </summary>
    Public Property Te As Double = Double.NaN

End Class
