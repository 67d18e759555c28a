''' <summary>
''' Lets the user edit a group's description and choose which structures in Prog.Strutture it
''' includes. Each activation replaces gruppo with its Clone and rebuilds one checkbox node per
''' structure, checked from Bcalc at the same index. Text and check changes write straight into that
''' copy. OK validates it and closes with DialogResult.OK, while Cancel closes with
''' DialogResult.Cancel.
''' </summary>
Public Class FrmGruppo

    Public gruppo As ClsGruppo

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Prog.ColForm(Me)
    End Sub
    Private Sub FrmGruppo_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        gruppo = gruppo.Clone

        TrvZone.Nodes.Clear()
        TxtDescr.Text = gruppo.Descr

        For i = 0 To Prog.Strutture.Count - 1
            TrvZone.Nodes.Add(Prog.Strutture(i).Descr)
            ' Node i stands for structure i, so Bcalc needs at least as many entries as
            ' Prog.Strutture.
            TrvZone.Nodes(i).Checked = gruppo.Bcalc(i)
        Next
    End Sub

    Private Sub TrvZone_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles TrvZone.AfterCheck
        gruppo.Bcalc(e.Node.Index) = e.Node.Checked
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As System.EventArgs) Handles BtnOk.Click
        If gruppo.Descr = "" Then
            MessageBox.Show("Inserire la descrizione", "Raggruppamento", MessageBoxButtons.OK)
            TxtDescr.Focus()
            Exit Sub

        End If

        ' This is True only if every checked structure has BIso, so checks on structures 0 and 2
        ' with only structure 0 having BIso give False. With nothing checked All gives True, but
        ' the next check rejects that case.
        gruppo.BIso = gruppo.Bcalc.Select(Function(value, index) New With {.Bcalc = value,
                                                                            .Struttura = Prog.Strutture(index)}) _
                        .Where(Function(x) x.Bcalc) _
                        .All(Function(x) x.Struttura.BIso)

        If Not gruppo.Bcalc.Where(Function(x) x = True).Any Then
            MessageBox.Show("Selezionare le strutture", "Raggruppamento", MessageBoxButtons.OK)
            Exit Sub
        End If

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnAnnulla_Click(sender As Object, e As System.EventArgs) Handles BtnAnnulla.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TxtDescr_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtDescr.TextChanged
        gruppo.Descr = TxtDescr.Text
    End Sub
End Class
