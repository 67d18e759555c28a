' Dialog that edits the opaque element the caller puts in elem. Each activation fills the grid
' from Prog.ElementiOpachi and the text boxes from elem. Typing writes values straight into elem,
' and clicking a row's third column copies that model element's description and U into elem. OK
' and Cancel only set DialogResult and close.
Imports it.zenvozo.base

Public Class FrmModElemOpa
    Public elem As ClsElementoOpaco

    Public Sub New()

        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()

        'Impostazione Maiuscolo/Minuscolo
        Prog.ColForm(Me)

        ' Aggiungere le istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
    End Sub

    ''' <summary>
    ''' Activated fires every time the form regains focus, not just on first show, so grid and texts
    ''' are rebuilt from current data each time.
    ''' </summary>
    Private Sub FrmModElemOpa_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        'Carica Griglia
        CaricaGrd()
        'Carica Elemento
        CaricaElemento()
    End Sub

    Private Sub CaricaGrd()
        Dim i As Integer = 0
        With GrdElem.Rows
            .Clear()
            'Carica con gli elementi presenti nel modello
            For Each ElemMod As ClsElementoOpaco In Prog.ElementiOpachi
                .Add()
                ' The header keeps the 1-based position that GrdElem_CellClick turns back into an
                ' index, e.g. header "3" selects ElementAt(2), so rows must follow the
                ' collection's enumeration order.
                .Item(i).HeaderCell.Value = (i + 1).ToString
                .Item(i).Cells(0).Value = ElemMod.Descr
                .Item(i).Cells(1).Value = ElemMod.U
                i += 1
            Next
        End With
        GrdElem.CurrentCell = Nothing
    End Sub


    ''' <summary>
    ''' True while CaricaElemento writes the texts.
    ''' </summary>
    Private bCarica As Boolean

    ''' <summary>
    ''' The texts are rounded; bCarica keeps the TextChanged handlers from writing them back into
    ''' elem.
    ''' </summary>
    Private Sub CaricaElemento()
        bCarica = True
        TxtDescr.Text = elem.Descr
        TxtU.Text = elem.U.ToString("0.000")
        TxtArea.Text = elem.A.ToString("0.00")
        bCarica = False
    End Sub

    Private Sub Txt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtU.KeyPress,
                                                                               TxtArea.KeyPress
        e.KeyChar = ZenvozoUtil.Reali(e.KeyChar)
    End Sub

    Private Sub TxtDescr_TextChanged(sender As Object, e As EventArgs) Handles TxtDescr.TextChanged
        ' No bCarica guard is needed here because the description is loaded unrounded, so writing
        ' it back leaves elem.Descr unchanged.
        elem.Descr = TxtDescr.Text
    End Sub

    Private Sub TxtU_TextChanged(sender As Object, e As EventArgs) Handles TxtU.TextChanged
        If Not bCarica Then elem.U = ZenvozoUtil.Val(TxtU.Text)
    End Sub

    Private Sub TxtArea_TextChanged(sender As Object, e As EventArgs) Handles TxtArea.TextChanged
        If Not bCarica Then elem.A = ZenvozoUtil.Val(TxtArea.Text)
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
        ' Clicks on the header row (index -1) or on any column other than the third are ignored.
        If e.RowIndex < 0 OrElse e.ColumnIndex <> 2 Then Exit Sub

        Dim i As Integer = CInt(GrdElem.Rows(e.RowIndex).HeaderCell.Value) - 1

        Dim ElemSel As ClsElementoOpaco = Prog.ElementiOpachi.ElementAt(i)

        ' Only Descr and U are copied, so elem.A keeps its value before the texts are reloaded.
        elem.Descr = ElemSel.Descr
        elem.U = ElemSel.U

        'carica Elemento
        CaricaElemento()

    End Sub

    Private Sub BtnInfo_Click(sender As Object, e As EventArgs) Handles BtnInfo.Click
        FrmInfo.ApriInfo(elem.Tipo + 3)
    End Sub
End Class
