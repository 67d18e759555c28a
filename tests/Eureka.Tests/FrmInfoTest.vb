Imports it.zenvozo.base

' Note informative: il pulsante "i" di una schermata apre FrmInfo con la sua nota, e solo quella.
Public Class FrmInfoTest

    <Fact>
    Public Sub IlPulsanteInfoApreLaSuaNota()
        Progetto.Nuovo(ClsProg.TipoIntervento.Ristrutturazione2, 2)
        Dim note As String() = Nothing
        Dim main = Principale()
        Try
            Dim frm = Apri(main, Nodi(main)("ndStrutture"))
            ' FrmInfo is modal, so the BtnInfo click blocks; the timer polls for the dialog inside
            ' its modal loop and closes it from there.
            Using t As New Timer With {.Interval = 100}
                AddHandler t.Tick, Sub()
                                       Dim info = Application.OpenForms.OfType(Of FrmInfo).FirstOrDefault(Function(f) f.Modal)
                                       If info Is Nothing Then Return
                                       ' Stopping first keeps later ticks from reading the dialog
                                       ' again while it closes.
                                       t.Stop()
                                       ' Only visible RichTextBoxes are collected, so the final
                                       ' Assert.Single proves the form shows one note and hides
                                       ' the others.
                                       note = info.Controls.OfType(Of RichTextBox).Where(Function(r) r.Visible).Select(Function(r) r.Text).ToArray
                                       Trova(Of Button)(info, "BtnOK").PerformClick()
                                   End Sub
                t.Start()
                Trova(Of Button)(frm, "BtnInfo").PerformClick()
            End Using
        Finally
            Chiudi(main)
        End Try
        Assert.StartsWith("In questa sezione l'utente può aggiungere, modificare o eliminare le strutture", Assert.Single(note))
    End Sub

End Class
