''' <summary>
''' Tabella dei dati climatici mensili del progetto aperto (ZenvozoIO.Prog.Clima).
''' </summary>
Public Class UcClima

    'clima mostrato: il suo evento DatiCambiati aggiorna la tabella
    Private WithEvents mClima As Clima

    ''' <summary>
    ''' Rilegge i dati mensili dal clima del progetto; senza progetto la tabella resta vuota.
    ''' </summary>
    Public Sub Aggiorna()
        If IsDisposed Then Return
        mClima = If(ZenvozoIO.Prog Is Nothing, Nothing, ZenvozoIO.Prog.Clima)
        If mClima Is Nothing Then
            grdIrr.Rows.Clear()
            Return
        End If
        Dim mesi = mClima.Mesi.Skip(1).ToList
        If grdIrr.Rows.Count <> mesi.Count Then
            grdIrr.Rows.Clear()
            For Each m In mesi
                grdIrr.Rows.Add()
            Next
        End If
        For i = 0 To mesi.Count - 1
            grdIrr.Rows(i).Cells(colMese.Index).Value = mesi(i).Nome
            grdIrr.Rows(i).Cells(colTe.Index).Value = mesi(i).Te
        Next
    End Sub

    Private Sub UcClima_Load(sender As Object, e As EventArgs) Handles Me.Load
        Aggiorna()
    End Sub

    Private Sub UcClima_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible Then Aggiorna()
    End Sub

    Private Sub MClima_DatiCambiati(sender As Object, e As EventArgs) Handles mClima.DatiCambiati
        Aggiorna()
    End Sub

    Private Sub UcClima_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        'stacca l'evento, perche' il clima del progetto sopravvive al controllo
        mClima = Nothing
    End Sub

End Class
