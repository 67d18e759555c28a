' Manages the list of groups held in Prog.Gruppi through a grid, and keeps each grid row matched
' to the list position of its group. Carica rebuilds every row, while Aggiungi, Sposta and the
' action columns (5 edit, 6 duplicate, 7 delete) change the list and rewrite only the rows
' affected. Column 8 is a checkbox that feeds each group's bRel flag. Columns 1 to 4 are painted
' by hand so that a comparison symbol can sit to the right of the value.
Imports it.zenvozo.base

Public Class FrmGruppi
    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        Inizializza(Me)

    End Sub
    ''' <summary>
    ''' Adds all rows in one call and then writes each group into the row at its list index, so row
    ''' i always shows Prog.Gruppi(i); with no groups the grid is simply left empty.
    ''' </summary>
    Private Sub Carica()
        Dim g As ClsGruppo
        GrdGruppi.Rows.Clear()
        If Prog.Gruppi.Any Then
            GrdGruppi.Columns("colUbonus").Visible = Prog.Bdetr
            GrdGruppi.Rows.Add(Prog.Gruppi.Count)
            For Each g In Prog.Gruppi
                g.ScriviRiga(GrdGruppi, Prog.Gruppi.IndexOf(g))
            Next
            ' Leaves no cell current, so Sposta does nothing until the user picks a row.
            GrdGruppi.CurrentCell = Nothing
        End If
    End Sub
    Private Sub BtnAgg_Click(sender As Object, e As EventArgs) Handles BtnAgg.Click
        FrmGruppo.gruppo = New ClsGruppo(Prog.Strutture.Count - 1) With {
            .Descr = "Nuovo raggruppamento"}
        ' Only a confirmed dialog adds the group, so cancelling leaves Prog.Gruppi unchanged.
        If FrmGruppo.ShowDialog <> DialogResult.Cancel Then
            Aggiungi(FrmGruppo.gruppo)
        End If
    End Sub
    Private Sub Aggiungi(gruppo As ClsGruppo)
        ' Renames against the groups already in the list before the group joins it, so new and
        ' duplicated groups get a unique description.
        gruppo.Descr = ZenvozoStringhe.GetUniqueName(Prog.Gruppi, gruppo.Descr)
        Prog.Gruppi.Add(gruppo)
        GrdGruppi.Rows.Add()
        gruppo.ScriviRiga(GrdGruppi, Prog.Gruppi.Count - 1)
    End Sub
    ''' <summary>
    ''' Gestisce gli eventi al clic sulla griglia Gruppi: Modifica, Duplica, Elimina
    ''' </summary>
    Private Sub GrdGruppi_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles GrdGruppi.CellClick
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 5 Then
            ' The row's header value is read as a 1-based position; for example, header "3"
            ' selects Prog.Gruppi(2).
            Dim n As Integer = CInt(GrdGruppi.Rows(e.RowIndex).HeaderCell.Value) - 1
            Dim selected As ClsGruppo = Prog.Gruppi(n)
            Select Case e.ColumnIndex
                Case 5 'colMod
                    With FrmGruppo
                        ' Edits a clone, so a cancelled dialog leaves the stored group as it was.
                        .gruppo = Prog.Gruppi(n).Clone
                        If .ShowDialog() <> DialogResult.Cancel Then
                            Prog.Gruppi(n) = .gruppo
                            ' The uniqueness check leaves out the edited group itself, so keeping
                            ' its own name does not rename it.
                            Prog.Gruppi(n).Descr = ZenvozoStringhe.GetUniqueName(Prog.Gruppi.Except({.gruppo}), .gruppo.Descr)
                            Prog.Gruppi(n).ScriviRiga(GrdGruppi, n)
                        End If
                    End With
                Case 6 'colDupl
                    Aggiungi(selected.Clone)
                Case 7 'colEl
                    If MessageBox.Show($"Eliminare il raggruppamento '{selected.Descr}'?", "Elimina", MessageBoxButtons.YesNo,
                                        MessageBoxIcon.Question) = DialogResult.Yes Then
                        Prog.Gruppi.Remove(selected)
                        ' Removing a group shifts every later index by one, so the whole grid is
                        ' rebuilt.
                        Carica()
                    End If
            End Select
        End If
    End Sub
    Private Sub BtnSu_Click(sender As Object, e As EventArgs) Handles BtnSu.Click
        Sposta(-1)
    End Sub
    Private Sub BtnGiu_Click(sender As Object, e As EventArgs) Handles BtnGiu.Click
        Sposta(1)
    End Sub
    Private Sub Sposta(delta As Integer)
        If Prog.Gruppi.Any AndAlso GrdGruppi.CurrentCell IsNot Nothing Then
            Dim hIndexOld As Integer = CInt(GrdGruppi.Rows(GrdGruppi.CurrentCell.RowIndex).HeaderCell.Value) - 1
            Dim hIndexNew As Integer = hIndexOld + delta
            Dim tmp As ClsGruppo
            ' Bounds check makes Up on the first row and Down on the last row do nothing; for
            ' example, row index 2 with delta -1 swaps groups 2 and 1 and moves the current cell
            ' to row 1.
            If hIndexNew >= 0 AndAlso hIndexNew < Prog.Gruppi.Count Then
                tmp = Prog.Gruppi(hIndexOld)
                Prog.Gruppi(hIndexOld) = Prog.Gruppi(hIndexNew)
                Prog.Gruppi(hIndexNew) = tmp
                Prog.Gruppi(hIndexOld).ScriviRiga(GrdGruppi, hIndexOld)
                Prog.Gruppi(hIndexNew).ScriviRiga(GrdGruppi, hIndexNew)
                GrdGruppi.ClearSelection()
                GrdGruppi.CurrentCell = GrdGruppi.Rows(hIndexNew).Cells(0)
                GrdGruppi.Rows(hIndexNew).Selected = True
            End If
        End If
    End Sub
#Disable Warning IDE1006 ' Stili di denominazione
    Private Sub FrmGruppi_Activated(sender As Object, e As EventArgs) Handles Me.Activated
#Enable Warning IDE1006 ' Stili di denominazione
        ' Reloads on each activation, including the return from the modal dialogs opened here.
        Carica()
    End Sub
    Private Sub BtnInfo_Click(sender As Object, e As EventArgs) Handles BtnInfo.Click
        FrmInfo.ApriInfo(9)
    End Sub
    Private Sub GrdGruppi_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles GrdGruppi.CellValueChanged
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 8 Then
            ' Uses the row index directly as the list index, which relies on the row-to-position
            ' match that Carica keeps.
            Prog.Gruppi(e.RowIndex).bRel = Convert.ToBoolean(GrdGruppi.Rows(e.RowIndex).Cells(8).Value)
        End If
    End Sub

    Private Sub ChkSel_CheckedChanged(sender As Object, e As EventArgs) Handles chkSel.CheckedChanged
        ' Each assignment raises CellValueChanged, so every group's bRel follows the header
        ' checkbox.
        For Each r In GrdGruppi.Rows.OfType(Of DataGridViewRow)
            r.Cells(8).Value = chkSel.Checked
        Next
        GrdGruppi.CurrentCell = Nothing
    End Sub

    Private Sub BtnRel_Click(sender As Object, e As EventArgs) Handles btnRel.Click
        Cursor.Current = Cursors.WaitCursor
        ' Lets the wait cursor appear before the possibly slow document build.
        Application.DoEvents()
        Using f As New FrmRtfRep(ZenvozoGraf.colEureka)
            f.doc = Prog.CreaDoc
            ' When the report closes, the tree selection in the main form is cleared.
            f.CallChiudi = Sub() FrmMainEureka.TrvProg.SelectedNode = Nothing
            f.ShowDialog()
        End Using
        Cursor.Current = Cursors.Default
        Application.DoEvents()
    End Sub
    Private Sub GrdGruppi_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles GrdGruppi.ColumnWidthChanged
        ' Keeps the select-all checkbox placed over column 0's header whenever column widths
        ' change.
        ZenvozoForm.DisegnaChkSelInGrd(chkSel, GrdGruppi, 0)
    End Sub
    Private Sub FrmGruppi_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ZenvozoForm.DisegnaChkSelInGrd(chkSel, GrdGruppi, 0)
    End Sub

    Private Sub GrdGruppi_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles GrdGruppi.CellPainting
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 1 AndAlso e.ColumnIndex <= 4 Then 'Colonna con dati
            ' Paints background and borders but not the text, which is drawn below.
            e.Paint(e.CellBounds, DataGridViewPaintParts.All And Not DataGridViewPaintParts.ContentForeground)

            'Rettangolo per il testo (sposto il font a sx)
            Dim rt As Rectangle = e.CellBounds
            ' Text is right-aligned in a box 50 pixels narrower, leaving space on the right for
            ' the symbol; for example, a 120-pixel cell ends its text 70 pixels from the left
            ' edge.
            rt.Width -= 50

            Dim strFormat As New StringFormat With {
                .Alignment = StringAlignment.Far,
                .LineAlignment = StringAlignment.Center
            }
            Dim s As String = Convert.ToString(e.FormattedValue)
            Dim clrFore As Color = If((e.State And DataGridViewElementStates.Selected) = DataGridViewElementStates.Selected, e.CellStyle.SelectionForeColor, e.CellStyle.ForeColor)
            'Scrive il valore della cella
            Using brForeGround As New SolidBrush(clrFore)
                e.Graphics.DrawString(s, e.CellStyle.Font, brForeGround, rt, strFormat)
            End Using
            strFormat.Dispose()

            'SIMBOLI (figure per raggruppamenti usc usm)
            Dim cell As DataGridViewCell = GrdGruppi.Rows(e.RowIndex).Cells(e.ColumnIndex)
            If cell.Tag IsNot Nothing Then
                ' The integer in the cell's Tag yields the symbol text, colour and font to draw.
                Dim esito = ZenvozoRif.SetComparisonResult(CInt(cell.Tag))
                Dim testo As String = esito.Item1
                Dim clr As Color = esito.Item2
                Dim fnt As Font = esito.Item3
                'Rettangolo per il testo (sposto il font a sx)
                Dim rtSimb As Rectangle = e.CellBounds
                ' The symbol is right-aligned 10 pixels in from the edge, inside the space kept
                ' free by the text box.
                rtSimb.Width -= 10

                Dim strFormatSimb As New StringFormat With {
                    .Alignment = StringAlignment.Far,
                    .LineAlignment = StringAlignment.Center
                }
                'Scrive il simbolo
                Using brClrSimb As New SolidBrush(clr)
                    e.Graphics.DrawString(testo, fnt, brClrSimb, rtSimb, strFormatSimb)
                End Using
                strFormatSimb.Dispose()
            End If
            ' Stops the grid from drawing its own content over the custom painting.
            e.Handled = True
        End If
    End Sub

End Class
