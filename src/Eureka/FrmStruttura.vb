Imports it.zenvozo.base

''' <summary>
''' Scheda di una struttura (Prog.Strutture(indice)): dati, elementi opachi, trasparenti e ponti
''' termici, e i risultati come nell'elenco delle strutture.
''' </summary>
Public Class FrmStruttura

    Private ReadOnly indice As Integer
    Private ReadOnly calc As ClsCalcolo
    ' True while the screen writes its own controls, so their change handlers leave calc alone.
    Private mCaricamento As Boolean

    Public Sub New(indice As Integer)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        Inizializza(Me)
        Me.indice = indice
        calc = Prog.Strutture(indice)
        ' Legend labels named "Lbl..." take their result code from the last character of the name,
        ' as in FrmStrutture.
        For Each lbl As Label In grpLegenda.Controls.OfType(Of Label)().Where(Function(x) x.Name.StartsWith("Lbl"))
            Dim esito = ZenvozoRif.SetComparisonResult(Convert.ToByte(lbl.Name.Last().ToString()))
            lbl.Text = esito.Item1
            lbl.ForeColor = esito.Item2
            lbl.Font = esito.Item3
        Next
        ' One row, the structure's values as ClsCalcolo.ScriviRiga writes them in FrmStrutture.
        GrdRis.Rows.Add()
        Carica()
    End Sub

    Private Sub Carica()
        mCaricamento = True
        TxtDescr.Text = calc.Descr
        CmbOrient.SelectedIndex = If(calc.Orient >= 0 AndAlso calc.Orient < CmbOrient.Items.Count, calc.Orient, -1)
        ' TipoAmbNrisc 0 is outside air, 1 to 12 an unheated space, above 12 the ground.
        CmbVerso.SelectedIndex = If(calc.TipoAmbNrisc = 0, 0, If(calc.TipoAmbNrisc <= 12, 1, 2))
        CaricaTipi()
        If CmbVerso.SelectedIndex > 0 Then
            Dim i As Integer = calc.TipoAmbNrisc - PrimoTipo
            CmbTipoAmb.SelectedIndex = If(i < CmbTipoAmb.Items.Count, i, -1)
        End If
        ScriviBtr()
        ' The 30% increase of Ulim applies only to energy requalification.
        ' (Visible reads back False until the form is shown, so both take the same value.)
        Dim bCoibent As Boolean = Prog.TipoInterv = ClsProg.TipoIntervento.Coibent
        ChkBIso.Visible = bCoibent
        BtnInfoBIso.Visible = bCoibent
        ChkBIso.Checked = calc.BIso
        ChkBptSerr.Checked = calc.BptSerr
        colRisUbonus.Visible = Prog.Bdetr
        mCaricamento = False
        CaricaElementi()
    End Sub

    Private Sub FrmStruttura_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' A grid selects its first cell when it is first shown; no row is picked until the user
        ' picks one.
        For Each grd As DataGridView In {GrdRis, GrdOpa, GrdFin, GrdPon}
            grd.CurrentCell = Nothing
        Next
    End Sub

#Region "Dati della struttura"
    ''' <summary>
    ''' TipoAmbNrisc of the first entry of CmbTipoAmb: 1 for unheated spaces, 13 for the ground.
    ''' </summary>
    Private ReadOnly Property PrimoTipo As Integer
        Get
            Return If(CmbVerso.SelectedIndex = 2, 13, 1)
        End Get
    End Property

    ''' <summary>
    ''' Fills CmbTipoAmb with the types of the side chosen in CmbVerso and shows the type and Btr
    ''' only when the structure does not face outside air.
    ''' </summary>
    Private Sub CaricaTipi()
        CmbTipoAmb.Items.Clear()
        If CmbVerso.SelectedIndex > 0 Then
            Dim ultimo As Integer = If(CmbVerso.SelectedIndex = 1, 12, ZenvozoStringhe.TipoAmbNrisc.Length - 1)
            For i = PrimoTipo To ultimo
                CmbTipoAmb.Items.Add(ZenvozoStringhe.TipoAmbNrisc(i))
            Next
        End If
        LblTipoAmb.Text = If(CmbVerso.SelectedIndex = 2, "Tipo di terreno", "Tipo di ambiente")
        For Each c As Control In New Control() {LblTipoAmb, CmbTipoAmb, LblBtr, TxtBtr}
            c.Visible = CmbVerso.SelectedIndex > 0
        Next
    End Sub

    Private Sub ScriviBtr()
        Dim prima As Boolean = mCaricamento
        mCaricamento = True
        TxtBtr.Text = calc.Btr.ToString("0.00")
        mCaricamento = prima
    End Sub

    Private Sub TxtDescr_TextChanged(sender As Object, e As EventArgs) Handles TxtDescr.TextChanged
        If mCaricamento Then Return
        calc.Descr = TxtDescr.Text
        ' The tree node under ndStrutture has the structure's index.
        FrmMainEureka.ScriviNodo(indice)
        ScriviRisultati()
    End Sub

    Private Sub CmbOrient_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbOrient.SelectedIndexChanged
        If mCaricamento OrElse CmbOrient.SelectedIndex < 0 Then Return
        calc.Orient = CmbOrient.SelectedIndex
        ScriviRisultati()
    End Sub

    Private Sub CmbVerso_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbVerso.SelectedIndexChanged
        If mCaricamento Then Return
        CaricaTipi()
        If CmbVerso.SelectedIndex = 0 Then
            calc.TipoAmbNrisc = 0
            ScriviBtr()
            ScriviRisultati()
        Else
            ' Selecting the first type sets TipoAmbNrisc, Btr and the results in its own handler.
            CmbTipoAmb.SelectedIndex = 0
        End If
    End Sub

    Private Sub CmbTipoAmb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbTipoAmb.SelectedIndexChanged
        If mCaricamento OrElse CmbTipoAmb.SelectedIndex < 0 Then Return
        ' The setter replaces Btr with the table value of the new type.
        calc.TipoAmbNrisc = CByte(PrimoTipo + CmbTipoAmb.SelectedIndex)
        ScriviBtr()
        ScriviRisultati()
    End Sub

    Private Sub TxtBtr_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBtr.KeyPress
        e.KeyChar = ZenvozoUtil.Reali(e.KeyChar)
    End Sub

    Private Sub TxtBtr_TextChanged(sender As Object, e As EventArgs) Handles TxtBtr.TextChanged
        If mCaricamento Then Return
        calc.Btr = ZenvozoUtil.Val(TxtBtr.Text)
        ScriviRisultati()
    End Sub

    Private Sub ChkBIso_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBIso.CheckedChanged
        If mCaricamento Then Return
        calc.BIso = ChkBIso.Checked
        ScriviRisultati()
    End Sub

    Private Sub ChkBptSerr_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBptSerr.CheckedChanged
        If mCaricamento Then Return
        calc.BptSerr = ChkBptSerr.Checked
        ScriviRisultati()
    End Sub

    Private Sub BtnInfoBIso_Click(sender As Object, e As EventArgs) Handles BtnInfoBIso.Click
        FrmInfo.ApriInfo(7)
    End Sub

    Private Sub BtnInfoPtSerr_Click(sender As Object, e As EventArgs) Handles BtnInfoPtSerr.Click
        FrmInfo.ApriInfo(8)
    End Sub
#End Region

#Region "Elementi"
    ''' <summary>
    ''' Elements shown in grd, in grid row order: row i is element i of its kind.
    ''' </summary>
    Private Function ElementiDi(grd As DataGridView) As List(Of ClsElemento)
        If grd Is GrdOpa Then Return calc.Pareti.Cast(Of ClsElemento).ToList
        If grd Is GrdFin Then Return calc.Finestre.Cast(Of ClsElemento).ToList
        Return calc.Ponti.Cast(Of ClsElemento).ToList
    End Function

    ''' <summary>
    ''' Rewrites the three grids, whose bars are scaled on the largest H of the structure, and the
    ''' results.
    ''' </summary>
    Private Sub CaricaElementi()
        For Each grd As DataGridView In {GrdOpa, GrdFin, GrdPon}
            Dim elementi As List(Of ClsElemento) = ElementiDi(grd)
            grd.Rows.Clear()
            If elementi.Any Then grd.Rows.Add(elementi.Count)
            For i = 0 To elementi.Count - 1
                elementi(i).ScriviRiga(grd, i, i, calc.Lmax)
            Next
            grd.CurrentCell = Nothing
        Next
        ScriviRisultati()
    End Sub

    Private Sub BtnAgg_Click(sender As Object, e As EventArgs) Handles BtnAggOpa.Click, BtnAggFin.Click, BtnAggPon.Click
        ' factory keys: 1 opaque, 2 transparent, 3 thermal bridge.
        Dim el As ClsElemento = factory(If(sender Is BtnAggOpa, 1, If(sender Is BtnAggFin, 2, 3))).Invoke()
        If TypeOf el Is ClsElementoOpaco Then DirectCast(el, ClsElementoOpaco).Orient = calc.Orient
        el = ApriDialogo(el)
        If el Is Nothing Then Exit Sub
        calc.Elementi.Add(el)
        CaricaElementi()
    End Sub

    Private Sub GrdElem_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles GrdOpa.CellClick, GrdFin.CellClick, GrdPon.CellClick
        Dim grd As DataGridView = DirectCast(sender, DataGridView)
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        ' The button columns are named col...Mod and col...Elim in every grid.
        Dim nome As String = grd.Columns(e.ColumnIndex).Name
        If nome.EndsWith("Mod") Then
            Modifica(ElementiDi(grd)(e.RowIndex))
        ElseIf nome.EndsWith("Elim") Then
            Elimina(ElementiDi(grd)(e.RowIndex))
        End If
    End Sub

    ''' <summary>
    ''' The dialog edits a copy: OK puts it in the original's place in Elementi, Cancel drops it.
    ''' </summary>
    Private Sub Modifica(el As ClsElemento)
        Dim copia As ClsElemento = ApriDialogo(el.Clone)
        If copia Is Nothing Then Exit Sub
        calc.Elementi(calc.Elementi.IndexOf(el)) = copia
        CaricaElementi()
    End Sub

    Private Sub Elimina(el As ClsElemento)
        If MessageBox.Show($"Eliminare l'elemento '{el.Descr}'?", "Elimina", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        calc.Elementi.Remove(el)
        CaricaElementi()
    End Sub

    ''' <summary>
    ''' Opens the dialog of the element's kind on el. Returns the dialog's element on OK, Nothing
    ''' on Cancel. FrmModElemPon may replace its elem with a copy of a library bridge, so the
    ''' result is read from the dialog.
    ''' </summary>
    Private Function ApriDialogo(el As ClsElemento) As ClsElemento
        If TypeOf el Is ClsElementoOpaco Then
            Using dlg As New FrmModElemOpa With {.elem = DirectCast(el, ClsElementoOpaco)}
                If dlg.ShowDialog() = DialogResult.OK Then Return dlg.elem
            End Using
        ElseIf TypeOf el Is ClsElementoTrasparente Then
            Using dlg As New FrmModElemFin With {.elem = DirectCast(el, ClsElementoTrasparente)}
                If dlg.ShowDialog() = DialogResult.OK Then Return dlg.elem
            End Using
        Else
            Using dlg As New FrmModElemPon With {.elem = DirectCast(el, ClsPonteTermico)}
                If dlg.ShowDialog() = DialogResult.OK Then Return dlg.elem
            End Using
        End If
        Return Nothing
    End Function
#End Region

#Region "Risultati"
    ''' <summary>
    ''' Description, H'T, Usc, Um and Ubonus with their verdicts.
    ''' </summary>
    Private Sub ScriviRisultati()
        calc.ScriviRiga(GrdRis, 0)
        GrdRis.CurrentCell = Nothing
    End Sub

    Private Sub GrdRis_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles GrdRis.CellPainting
        ' As FrmStrutture.GrdCalc: the value right-aligned with 50 px kept free on the right, and
        ' the verdict mark (cell Tag) 10 px from the edge.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 1 AndAlso e.ColumnIndex <= 4 Then
            e.Paint(e.CellBounds, DataGridViewPaintParts.All And Not DataGridViewPaintParts.ContentForeground)
            Dim sf As New StringFormat With {
                .Alignment = StringAlignment.Far,
                .LineAlignment = StringAlignment.Center
            }
            Dim rct As Rectangle = e.CellBounds
            rct.Width -= 50
            Using brushFore As New SolidBrush(e.CellStyle.ForeColor)
                e.Graphics.DrawString(Convert.ToString(e.FormattedValue), e.CellStyle.Font, brushFore, rct, sf)
            End Using

            Dim cella As DataGridViewCell = GrdRis.Rows(e.RowIndex).Cells(e.ColumnIndex)
            If cella.Tag IsNot Nothing Then
                Dim esito = ZenvozoRif.SetComparisonResult(CInt(cella.Tag))
                Dim rct2 As Rectangle = e.CellBounds
                rct2.Width -= 10
                Using brushFore As New SolidBrush(esito.Item2)
                    e.Graphics.DrawString(esito.Item1, esito.Item3, brushFore, rct2, sf)
                End Using
            End If
            sf.Dispose()
            e.Handled = True
        End If
    End Sub
#End Region

End Class
