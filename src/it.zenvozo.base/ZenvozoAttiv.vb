''' <summary>
''' Attivazione del programma: accettazione della licenza, numero di serie e richieste ai server
''' delle licenze.
''' </summary>
Public Module ZenvozoAttiv

    Public Enum TipoAttiv
        Nessuna = 0
        AttSocio = 1
        AttAzienda = 2
        AttStudenti = 3
        AttSitoTep = 6
    End Enum

    ''' <summary>
    ''' Tipo dell'attivazione registrata su questa installazione.
    ''' </summary>
    Public bTipoAttiv As TipoAttiv = TipoAttiv.Nessuna

    ''' <summary>
    ''' Codice di attivazione digitato dall'utente.
    ''' </summary>
    Public PW As Integer

    ''' <summary>
    ''' Numero di serie di questa installazione (dal nome della macchina e dell'utente).
    ''' </summary>
    Public ReadOnly Property SN As String
        Get
            Dim h As UInteger = 2166136261UI
            For Each c As Char In (Environment.MachineName & "|" & Environment.UserName).ToUpperInvariant
                h = CUInt((CULng(h Xor AscW(c)) * 16777619UL) And &HFFFFFFFFUL)
            Next
            Return h.ToString("D10")
        End Get
    End Property

    ''' <summary>
    ''' Entrambe le caselle di accettazione della licenza devono essere spuntate; quella non
    ''' spuntata diventa rossa.
    ''' </summary>
    Public Function VerifLicenza(chk1 As CheckBox, chk2 As CheckBox) As Boolean
        For Each chk In {chk1, chk2}
            If Not chk.Checked Then chk.ForeColor = Color.Red
        Next
        Return chk1.Checked AndAlso chk2.Checked
    End Function

    ''' <summary>
    ''' Verifica il codice di attivazione PW: la regola di verifica non e' disponibile, quindi
    ''' nessun codice e' accettato.
    ''' </summary>
    Public Function MemCod() As Boolean
        MessageBox.Show($"Il codice di attivazione {PW} non è valido per il numero di serie {SN}", "Attivazione", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return False
    End Function

    Private Function Richiesta(operazione As String, utente As String, password As String, sn As String) As Boolean
        Dim risp = ServerLicenze.Richiesta(operazione, utente, password, sn)
        If Not risp.Accettata Then MessageBox.Show(risp.Messaggio, operazione, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return risp.Accettata
    End Function

    ''' <summary>
    ''' Attivazione come socio: 1 se accettata.
    ''' </summary>
    Public Function VerifSocio(utente As String, password As String, sn As String) As Integer
        Return If(Richiesta("Attivazione socio", utente, password, sn), 1, 0)
    End Function

    Public Function AttivaTEP(utente As String, password As String, sn As String) As Boolean
        Return Richiesta("Attivazione TEP", utente, password, sn)
    End Function

    ''' <summary>
    ''' Disattivazione come socio: "1" se accettata.
    ''' </summary>
    Public Function DisattivaSocio(utente As String, password As String, sn As String) As String
        Return If(Richiesta("Disattivazione socio", utente, password, sn), "1", "0")
    End Function

    Public Function DisattivaTEP(utente As String, password As String, sn As String) As Boolean
        Return Richiesta("Disattivazione TEP", utente, password, sn)
    End Function

End Module
