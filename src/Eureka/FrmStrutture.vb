' Shows the project's structures (Prog.Strutture) in a grid and keeps three parallel collections
' in step: the list itself, the child nodes under "ndStrutture" in FrmMainEureka's tree, and each
' group's Bcalc flag array. All three are indexed by a structure's position in the list. Adding,
' duplicating, deleting and moving each update all three so that position i means the same
' structure everywhere. The grid is rebuilt whenever the form is activated, and each row's header
' value is read back as a 1-based list position.
Imports it.zenvozo.base

Public Class FrmStrutture
    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        Inizializza(Me)
        ' The last character of each legend label's name is converted to a byte, so every label
        ' named "Lbl…" must end in a digit. That code selects the text, colour and font from
        ' SetComparisonResult; a label ending in "2", for example, uses code 2.
        For Each lbl As Label In grpLegenda.Controls.OfType(Of Label)().Where(Function(x) x.Name.StartsWith("Lbl"))
            lbl.Text = ZenvozoRif.SetComparisonResult(Convert.ToByte(lbl.Name.Last().ToString())).Item1
            lbl.ForeColor = ZenvozoRif.SetComparisonResult(Convert.ToByte(lbl.Name.Last().ToString())).Item2
            lbl.Font = ZenvozoRif.SetComparisonResult(Convert.ToByte(lbl.Name.Last().ToString())).Item3
        Next
    End Sub

    Private Sub BtnAgg_Click(sender As Object, e As EventArgs) Handles btnAgg.Click
        Aggiungi(New ClsCalcolo With {.Descr = "Nuova struttura"})
    End Sub

    Private Sub Aggiungi(calc As ClsCalcolo)
        ' The description is made unique against the existing structures before the structure is
        ' added, so repeated "Nuova struttura" entries get distinct names.
        calc.Descr = ZenvozoStringhe.GetUniqueName(Prog.Strutture, calc.Descr)
        Prog.Strutture.Add(calc)

        ' Any failure while writing the grid row is ignored, so the tree node and the group arrays
        ' below are still extended.
        Try
            GrdCalc.Rows.Add()
            calc.ScriviRiga(GrdCalc, Prog.Strutture.Count - 1)
        Catch

        End Try
        ' An empty node is appended first and then filled by ScriviNodo at the last index, so the
        ' tree order mirrors the list order.
        FrmMainEureka.TrvProg.Nodes(0).Nodes("ndStrutture").Nodes.Add(New TreeNode)
        FrmMainEureka.ScriviNodo(Prog.Strutture.Count - 1)

        ' ReDim Preserve extends each Bcalc to the new structure count and keeps the existing
        ' flags. With three structures, index 2 is added as False.
        For Each gr As ClsGruppo In Prog.Gruppi
            ReDim Preserve gr.Bcalc(Prog.Strutture.Count - 1)
        Next
    End Sub

    ''' <summary>
    ''' The grid is rebuilt every time the form becomes active, so changes made elsewhere appear
    ''' here; the colUbonus column is shown only when Prog.Bdetr is set.
    ''' </summary>
    Private Sub FrmStrutture_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Carica()
        GrdCalc.Columns("colUbonus").Visible = Prog.Bdetr
    End Sub

    Private Sub Carica()
        GrdCalc.Rows.Clear()
        If Not Prog.Strutture.Any Then Exit Sub
        Application.UseWaitCursor = True
        Application.DoEvents()
        ' All rows are created in one call before ScriviRiga fills row i from structure i.
        GrdCalc.Rows.Add(Prog.Strutture.Count)

        For Each calc As ClsCalcolo In Prog.Strutture
            calc.ScriviRiga(GrdCalc, Prog.Strutture.IndexOf(calc))
        Next

        ' Clearing the current cell leaves nothing selected, so Sposta does nothing until the user
        ' picks a cell.
        GrdCalc.CurrentCell = Nothing
        Application.UseWaitCursor = False
        Application.DoEvents()
    End Sub

    Private Sub GrdCalc_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles GrdCalc.CellClick
        ' Columns 5, 6 and 7 act as commands: select the tree node, duplicate, and delete. The
        ' header value "3", for example, gives list index 2.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 5 Then
            Dim Index As Integer = CInt(GrdCalc.Rows(e.RowIndex).HeaderCell.Value) - 1
            Select Case e.ColumnIndex
                Case 5
                    FrmMainEureka.TrvProg.SelectedNode = FrmMainEureka.TrvProg.Nodes(0).Nodes("ndStrutture").Nodes(Index)
                Case 6
                    Duplica(Index)
                Case 7
                    Elimina(Index)
            End Select
        End If
    End Sub

    Public Sub Duplica(ID As Integer)
        ' The clone goes through Aggiungi, so it is appended at the end with a unique name and a
        ' new False slot in every Bcalc.
        Aggiungi(Prog.Strutture(ID).Clone)
    End Sub

    Public Sub Elimina(ID As Integer)
        ' A structure that any group still uses gets a different warning; answering No to either
        ' question cancels the deletion.
        If Prog.Gruppi.Any(Function(x) x.Bcalc(ID)) Then
            If MessageBox.Show($"Struttura '{Prog.Strutture(ID).Descr}' utilizzata nei raggruppamenti, eliminarla ovunque?", "Elimina", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        ElseIf MessageBox.Show($"Eliminare la struttura '{Prog.Strutture(ID).Descr}'?", "Elimina", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If
        Prog.Strutture.RemoveAt(ID)
        Carica()
        FrmMainEureka.TrvProg.Nodes(0).Nodes("ndStrutture").Nodes.RemoveAt(ID)

        For Each gr As ClsGruppo In Prog.Gruppi
            ' The element at ID is dropped so that later flags shift down with their structures;
            ' [T,F,T] with ID 1 becomes [T,T].
            gr.Bcalc = gr.Bcalc.Where(Function(valore, indice) indice <> ID).ToArray
        Next

        FrmMainEureka.TrvProg.SelectedNode = FrmMainEureka.TrvProg.Nodes(0).Nodes("ndStrutture")
    End Sub

    Private Sub BtnInfo_Click(sender As Object, e As EventArgs) Handles BtnInfo.Click
        FrmInfo.ApriInfo(3)
    End Sub

    Private Sub BtnSu_Click(sender As Object, e As EventArgs) Handles BtnSu.Click
        Sposta(-1)
    End Sub

    Private Sub BtnGiu_Click(sender As Object, e As EventArgs) Handles BtnGiu.Click
        Sposta(1)
    End Sub

    Private Sub Sposta(delta As Integer)
        ' The current structure is swapped with its neighbour delta places away. Moving the first
        ' row up or the last row down is rejected by the range check.
        If Prog.Strutture.Any AndAlso GrdCalc.CurrentCell IsNot Nothing Then
            Dim Row As Integer = CInt(GrdCalc.Rows(GrdCalc.CurrentCell.RowIndex).HeaderCell.Value) - 1, RowNew As Integer = Row + delta
            If RowNew >= 0 AndAlso RowNew <= Prog.Strutture.Count - 1 Then
                Dim strutt1 As ClsCalcolo = Prog.Strutture(Row), strutt2 As ClsCalcolo = Prog.Strutture(RowNew), Index1 As Integer = Prog.Strutture.IndexOf(strutt1), Index2 As Integer = Prog.Strutture.IndexOf(strutt2)
                Prog.Strutture.Item(Index1) = strutt2
                Prog.Strutture.Item(Index2) = strutt1
                strutt1.ScriviRiga(GrdCalc, RowNew)
                strutt2.ScriviRiga(GrdCalc, Row)
                FrmMainEureka.ScriviNodo(Row)
                FrmMainEureka.ScriviNodo(RowNew)
                GrdCalc.CurrentCell = GrdCalc.Rows(RowNew).Cells(0)

                ' The group flags are swapped too, so group membership follows each structure to
                ' its new position.
                For Each gr As ClsGruppo In Prog.Gruppi
                    Dim temp As Boolean = gr.Bcalc(Row)
                    gr.Bcalc(Row) = gr.Bcalc(RowNew)
                    gr.Bcalc(RowNew) = temp
                Next
            End If
        End If
    End Sub

    Private Sub GrdCalc_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles GrdCalc.CellPainting
        ' Columns 1–4 are painted by hand. Everything except the text is drawn first, then the
        ' value is drawn right-aligned 50 px from the right edge.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 1 AndAlso e.ColumnIndex <= 4 Then
            e.Paint(e.CellBounds, DataGridViewPaintParts.All And Not DataGridViewPaintParts.ContentForeground)
            Dim strVal As String = Convert.ToString(e.FormattedValue)
            Dim Brushcolore As Color = If((e.State And DataGridViewElementStates.Selected) = DataGridViewElementStates.Selected, e.CellStyle.SelectionForeColor, e.CellStyle.ForeColor)
            Dim sf As New StringFormat With {
                .Alignment = StringAlignment.Far,
                .LineAlignment = StringAlignment.Center
            }
            Dim rct As Rectangle = e.CellBounds
            rct.Width -= 50
            Using brushFore As New SolidBrush(Brushcolore)
                e.Graphics.DrawString(strVal, e.CellStyle.Font, brushFore, rct, sf)
            End Using
            sf.Dispose()

            Dim cella As DataGridViewCell = GrdCalc.Rows(e.RowIndex).Cells(e.ColumnIndex)
            ' A non-null Tag is read as a comparison code, and the result's letter is drawn 10 px
            ' from the edge in its own colour and font.
            If cella.Tag IsNot Nothing Then
                Dim result = ZenvozoRif.SetComparisonResult(CInt(cella.Tag))
                Dim lettera As String = result.Item1
                Dim colore As Color = result.Item2
                Dim stile As Font = result.Item3
                Dim sf2 As New StringFormat With {
                    .Alignment = StringAlignment.Far,
                    .LineAlignment = StringAlignment.Center
                }
                Dim rct2 As Rectangle = e.CellBounds
                rct2.Width -= 10
                Using brushFore As New SolidBrush(colore)
                    e.Graphics.DrawString(lettera, stile, brushFore, rct2, sf2)
                End Using
                sf2.Dispose()
            End If

            ' Handled stops the default painting from drawing the value again over this text.
            e.Handled = True
        End If
    End Sub
End Class
