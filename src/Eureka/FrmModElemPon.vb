' Edits one ClsPonteTermico held in elem. On each activation, the grid lists Prog.PontiTermici and
' the text boxes show elem's values, and each text box writes its parsed value back into elem as
' it changes. Clicking the third grid column replaces elem with a clone of that catalogue entry.
' OK and Cancel only set DialogResult and close, so elem holds the edits in both cases.
Imports System.ComponentModel
Imports it.zenvozo.base

Public Class FrmModElemPon
    Public elem As ClsPonteTermico

    Public Sub New()
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        Prog.ColForm(Me)
    End Sub


    Private Sub FrmModElemPon_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        CaricaGrd()
        CaricaElemento()
    End Sub

    ''' <summary>
    ''' True while CaricaElemento writes the texts, so the rounded Psi and length are not written
    ''' back into elem.
    ''' </summary>
    Private bCarica As Boolean

    Private Sub CaricaElemento()
        bCarica = True
        TxtDescr.Text = elem.Descr
        ' The Psi shown is PsiI or PsiE depending on Prog.BmisInt, and TxtPsi_TextChanged writes
        ' back to the same field.
        TxtPsi.Text = If(Prog.BmisInt, elem.PsiI.ToString("0.000"), elem.PsiE.ToString("0.000"))
        TxtLungh.Text = elem.Lungh.ToString("0.00")
        ' Perc is stored as a fraction and shown as a percentage: for example, 0.5 shows as 50,
        ' and TxtPerc_TextChanged divides it back by 100.
        TxtPerc.Text = (elem.Perc * 100).ToString()
        bCarica = False
    End Sub

    Private Sub CaricaGrd()
        Dim i% = 0
        With GrdElem.Rows
            .Clear()
            For Each pt In Prog.PontiTermici
                .Add()
                With .Item(i)
                    ' GrdElem_CellClick uses this 1-based row number to find the entry again.
                    .HeaderCell.Value = (i + 1).ToString
                    .Cells(0).Value = pt.Descr
                    .Cells(1).Value = If(Prog.BmisInt, pt.PsiI, pt.PsiE)
                End With
                i += 1
            Next
        End With
        ' Leaves no cell selected after the grid is refilled.
        GrdElem.CurrentCell = Nothing
    End Sub

    Private Sub Txt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtLungh.KeyPress,
        TxtPerc.KeyPress, TxtPsi.KeyPress
        e.KeyChar = ZenvozoUtil.Reali(e.KeyChar)
    End Sub

    Private Sub TxtDescr_TextChanged(sender As Object, e As EventArgs) Handles TxtDescr.TextChanged
        elem.Descr = TxtDescr.Text
    End Sub

    Private Sub TxtPsi_TextChanged(sender As Object, e As EventArgs) Handles TxtPsi.TextChanged
        If bCarica Then Exit Sub
        If Prog.BmisInt Then
            elem.PsiI = ZenvozoUtil.Val(TxtPsi.Text)
        Else
            elem.PsiE = ZenvozoUtil.Val(TxtPsi.Text)
        End If
    End Sub

    Private Sub TxtLungh_TextChanged(sender As Object, e As EventArgs) Handles TxtLungh.TextChanged
        If Not bCarica Then elem.Lungh = ZenvozoUtil.Val(TxtLungh.Text)
    End Sub

    Private Sub TxtPerc_TextChanged(sender As Object, e As EventArgs) Handles TxtPerc.TextChanged
        elem.Perc = ZenvozoUtil.Val(TxtPerc.Text) / 100
    End Sub

    Private Sub TxtPerc_Validating(sender As Object, e As CancelEventArgs) Handles TxtPerc.Validating
        Dim perc# = ZenvozoUtil.Val(TxtPerc.Text)
        If perc < 1 Or perc > 100 Then
            MessageBox.Show("Inserire un numero compreso tra 1 e 100")
            ' Setting the text raises TxtPerc_TextChanged, so an entry such as 150 leaves
            ' elem.Perc at 1.
            TxtPerc.Text = "100"
        End If
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub GrdElem_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles GrdElem.CellClick
        If e.RowIndex < 0 OrElse e.ColumnIndex <> 2 Then Exit Sub
        Dim i = CInt(GrdElem.Rows(e.RowIndex).HeaderCell.Value) - 1
        Dim pt = Prog.PontiTermici.ElementAt(i)
        ' From here on, edits go to the clone, not to the object the caller put in elem.
        elem = pt.Clone
        CaricaElemento()
    End Sub

    Private Sub BtnInfo_Click(sender As Object, e As EventArgs) Handles BtnInfo.Click
        FrmInfo.ApriInfo(elem.Tipo + 3)
    End Sub

End Class
