' Chiude le finestre di messaggio (MessageBox) che il codice mostra durante un test, o le chiude
' con la risposta data (es. Sì).
Public Module ChiudiMessaggi

    Public Chiusi As Integer

    Public Sub Dopo(azione As Action, Optional risposta As DialogResult = DialogResult.None)
        Chiusi = 0
        Using t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList
                                       If risposta = DialogResult.None Then f.Close() Else f.DialogResult = risposta
                                       Chiusi += 1
                                   Next
                               End Sub
            t.Start()
            azione()
        End Using
    End Sub

End Module
