' Stand-in for the licence servers (the association's and the partner's activation services),
' which cannot be reached here. It always refuses: no activation, verification or deactivation
' succeeds through it.
Public Class ServerLicenze

    ''' <summary>
    ''' Sends an activation request; the answer is always a refusal, with the reason.
    ''' </summary>
    Public Shared Function Richiesta(operazione As String, utente As String, password As String, sn As String) As (Accettata As Boolean, Messaggio As String)
        Return (False, $"{operazione}: il server delle licenze non è raggiungibile, richiesta rifiutata.")
    End Function

End Class
