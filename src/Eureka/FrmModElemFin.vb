' Lets the user edit the ClsElementoTrasparente held in elem, which the caller must set before
' showing the form. Each activation refills the grid from Prog.ElementiTrasparenti and reloads the
' text boxes from elem. Typing in the boxes writes into elem at once through the TextChanged
' handlers. Clicking column 2 of a grid row copies that element's values in. OK and Cancel only
' set DialogResult and close.
Imports it.zenvozo.base

Public Class FrmModElemFin
    Inherits System.Windows.Forms.Form

    Public elem As ClsElementoTrasparente

    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        Prog.ColForm(Me)

    End Sub

    Private Sub FrmModElemFin_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        ' Runs on every activation, so elem must not be Nothing by then.
        CaricaGrd()
        CaricaElemento()

    End Sub

    ''' <summary>
    ''' True while CaricaElemento writes the texts.
    ''' </summary>
    Private bCarica As Boolean

    ''' <summary>
    ''' The texts are rounded, e.g. Uw 1.23456 shown as "1.235"; bCarica keeps the TextChanged
    ''' handlers from writing them back into elem.
    ''' </summary>
    Private Sub CaricaElemento()

        bCarica = True
        TxtDescr.Text = elem.Descr
        TxtU.Text = elem.Uw.ToString("0.000")
        TxtArea.Text = elem.Aw.ToString("0.00")
        TxtNr.Text = elem.Nr.ToString
        bCarica = False

    End Sub

    ''' <summary>
    ''' Each row header holds its 1-based position in Prog.ElementiTrasparenti, which
    ''' GrdElem_CellClick reads back to find the element.
    ''' </summary>
    Private Sub CaricaGrd()

        Dim j As Integer = 0
        With GrdElem.Rows
            ' Clearing first keeps row j matched to the j-th element of the collection.
            .Clear()
            For Each el As ClsElementoTrasparente In Prog.ElementiTrasparenti
                .Add()
                With .Item(j)
                    .HeaderCell.Value = (j + 1).ToString
                    .Cells(0).Value = el.Descr
                    .Cells(1).Value = el.Uw
                End With
                j += 1
            Next
        End With
        ' Leaves no cell selected after the refill.
        GrdElem.CurrentCell = Nothing

    End Sub

    Private Sub Txt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtU.KeyPress,
                                                                               TxtArea.KeyPress
        e.KeyChar = ZenvozoUtil.Reali(e.KeyChar)

    End Sub

    Private Sub TxtNr_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtNr.KeyPress
        e.KeyChar = ZenvozoUtil.Interi(e.KeyChar)

    End Sub

    Private Sub TxtDescr_TextChanged(sender As Object, e As EventArgs) Handles TxtDescr.TextChanged
        elem.Descr = TxtDescr.Text

    End Sub

    Private Sub TxtU_TextChanged(sender As Object, e As EventArgs) Handles TxtU.TextChanged
        If Not bCarica Then elem.Uw = ZenvozoUtil.Val(TxtU.Text)

    End Sub

    Private Sub TxtArea_TextChanged(sender As Object, e As EventArgs) Handles TxtArea.TextChanged
        If Not bCarica Then elem.Aw = ZenvozoUtil.Val(TxtArea.Text)

    End Sub

    Private Sub TxtNr_TextChanged(sender As Object, e As EventArgs) Handles TxtNr.TextChanged
        ' Empty text gives 0; a number above 255 gives 255, the most that Nr holds.
        elem.Nr = If(TxtNr.Text = "", 0, CByte(Math.Min(ZenvozoUtil.Val(TxtNr.Text), Byte.MaxValue)))

    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        DialogResult = DialogResult.OK
        Close()

    End Sub

    Private Sub BtnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        DialogResult = DialogResult.Cancel
        Close()

    End Sub

    Private Sub GrdElem_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles GrdElem.CellClick

        ' Only clicks on data rows in column 2 act; a RowIndex of -1 is the column header row.
        If e.RowIndex < 0 OrElse
           e.ColumnIndex <> 2 Then Exit Sub

        ' E.g. header "3" gives i = 2, the third element.
        Dim i As Integer = CInt(GrdElem.Rows(e.RowIndex).HeaderCell.Value) - 1

        Dim el As ClsElementoTrasparente = Prog.ElementiTrasparenti.ElementAt(i)

        ' Only Descr, Uw and Aw are copied, so elem.Nr keeps its value.
        elem.Descr = el.Descr
        elem.Uw = el.Uw
        elem.Aw = el.Aw
        ' Shows the copied values; bCarica is set there, so the handlers don't write the rounded
        ' texts back over them.
        CaricaElemento()

    End Sub

    Private Sub BtnInfo_Click(sender As Object, e As EventArgs) Handles BtnInfo.Click

        FrmInfo.ApriInfo(elem.Tipo + 3)

    End Sub

End Class
