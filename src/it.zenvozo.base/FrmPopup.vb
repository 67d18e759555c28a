''' <summary>
''' Avviso con la casella "Non mostrare più", che spegne l'impostazione BShow.
''' </summary>
Public Class FrmPopup

    ''' <summary>
    ''' Testo dell'avviso, da dare prima di ShowDialog.
    ''' </summary>
    Public sTesto As String

    Private Sub FrmPopup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblTesto.Text = sTesto
    End Sub

    Private Sub FrmPopup_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If chkNonMostrare.Checked Then
            My.Settings.BShow = False
            My.Settings.Save()
        End If
    End Sub

End Class
