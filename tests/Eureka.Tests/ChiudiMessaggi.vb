' Chiude le finestre di messaggio (MessageBox) che il codice mostra durante un test.
Public Module ChiudiMessaggi

    Public Chiusi As Integer

    Public Sub Dopo(azione As Action)
        Chiusi = 0
        Using t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList
                                       f.Close()
                                       Chiusi += 1
                                   Next
                               End Sub
            t.Start()
            azione()
        End Using
    End Sub

End Module
