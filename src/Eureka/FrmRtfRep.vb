Imports it.zenvozo.base

Public Class FrmRtfRep
    Inherits FrmMyRtfRep

    Public Sub New(colore As Color)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        Prog.ColForm(Me)

        txtPag.BackColor = colore
    End Sub

    Public Overrides Sub BtnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
        ' Closing this window also clears the selection in the main project tree.
        FrmMainEureka.TrvProg.SelectedNode = Nothing
    End Sub


End Class
