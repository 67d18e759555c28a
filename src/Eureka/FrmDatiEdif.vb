' Form for editing the building data held in the shared Prog object: intervention type, deduction
' flag, intended use, limit period and the S/V inputs, with transmittance limits shown in GrdUlim.
' Each handler writes its control's value straight into Prog and then refreshes derived displays
' through AggiornaH1T and AggiornaU. A change of intended use rebuilds the period list. The new
' selection then sets AnnoLim and refreshes both the H1T panel and the grid. Prog.V equal to 1
' marks a ratio typed in directly, so S and V show "-".
Imports it.zenvozo.base
Public Class FrmDatiEdif

    Public Sub New()
        InitializeComponent()

        ModCom.Inizializza(Me)

        ' Row 2 (the bonus limit) starts hidden. Only ChkDetr_CheckedChanged shows it.
        With GrdUlim
            .Rows.Add(3)
            .Rows(0).HeaderCell.Value = "Trasmittanza dell'edificio di riferimento U_rif [W/m²K]"
            .Rows(1).HeaderCell.Value = "Trasmittanza massima requisiti minimi U_lim [W/m²K]"
            .Rows(2).HeaderCell.Value = "Trasmittanza massima detrazioni fiscali U_bonus [W/m²K]"
            .Rows(2).Visible = False
        End With

        ' These tags are matched in RbtTipoProg_CheckedChanged: a row stays visible only when the
        ' checked button's Tag contains the row's Tag.
        GrdUlim.Rows(0).Tag = "Urif"
        GrdUlim.Rows(1).Tag = "Ulim"

    End Sub

    Private Sub FrmDatiEdif_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If it.zenvozo.base.My.MySettingsProperty.Settings.BShow Then
            Using f = New it.zenvozo.base.FrmPopup
                f.sTesto = "La nuova versione di EUREKA 1.1 è aggiornata con le indicazioni del DM 28/10/2025 che introduce i nuovi requisiti minimi a partire dal 3 giugno 2026."
                f.ShowDialog()
            End Using
        End If

        ' Checking a button fires its CheckedChanged handler, which writes the same value back
        ' into Prog and refreshes the dependent controls. First throws if no button matches the
        ' stored value.
        GrpTipoProg.Controls.OfType(Of RadioButton).First(Function(rbt) rbt.TabIndex = Prog.TipoInterv).Checked = True
        ChkDetr.Checked = Prog.Bdetr

        ' The use buttons fill cboPeriodo when their handler fires, so this comes before the
        ' period index is set.
        GrpDestUso.Controls.OfType(Of RadioButton).First(Function(rbt) CByte(rbt.Tag) = Prog.DestUsoIsPriv).Checked = True
        cboPeriodo.SelectedIndex = Prog.AnnoLim
        lblZona.Text = Prog.Clima.ZC
        ' V = 1 is the marker left by TxtSV_KeyUp.
        If Prog.V = 1 Then
            TxtS.Text = "-"
            TxtV.Text = "-"
        Else
            TxtS.Text = Prog.S.ToString("0.0")
            TxtV.Text = Prog.V.ToString("0.0")
        End If
        TxtSV.Text = Prog.RapportoSV.ToString("0.00")

    End Sub

    Private Sub RbtTipoProg_CheckedChanged(sender As Object, e As EventArgs) Handles RbtTipoProg0.CheckedChanged, RbtTipoProg1.CheckedChanged, RbtTipoProg2.CheckedChanged, RbtTipoProg3.CheckedChanged, RbtTipoProg4.CheckedChanged, RbtTipoProg5.CheckedChanged
        Dim rbt = DirectCast(sender, RadioButton)
        If rbt.Checked Then
            ' TabIndex doubles as the intervention code, as in Load.
            Prog.TipoInterv = CByte(rbt.TabIndex)
            ' When this hides the box, ChkDetr_VisibleChanged clears the tick.
            ChkDetr.Visible = Prog.BdetrLim
            AggiornaH1T()
            For Each r In {GrdUlim.Rows(0), GrdUlim.Rows(1)}
                r.Visible = rbt.Tag.ToString.Contains(r.Tag.ToString)
            Next
        End If
    End Sub

    Private Sub ChkDetr_VisibleChanged(sender As Object, e As EventArgs) Handles ChkDetr.VisibleChanged
        ' A box hidden by the type of intervention is also unchecked, so Bdetr goes false and the
        ' bonus row hides. Hiding or closing the form hides the box too, and keeps the tick.
        If Not ChkDetr.Visible AndAlso Not Prog.BdetrLim Then
            ChkDetr.Checked = False
        End If

    End Sub

    Private Sub ChkDetr_CheckedChanged(sender As Object, e As EventArgs) Handles ChkDetr.CheckedChanged
        Prog.Bdetr = ChkDetr.Checked
        GrdUlim.Rows(2).Visible = ChkDetr.Checked
    End Sub

    Private Sub RbtDest_CheckedChanged(sender As Object, e As EventArgs) Handles RbtDestPriv.CheckedChanged, RbtDestPubb.CheckedChanged
        Dim rbt = DirectCast(sender, RadioButton)
        If rbt.Checked Then
            Prog.DestUsoIsPriv = rbt.Tag
            ChkDetr.Visible = Prog.BdetrLim
            cboPeriodo.Items.Clear()
            ' With no items, setting -1 fires CboPeriodo_SelectedIndexChanged, which exits early
            ' at its negative-index check.
            cboPeriodo.SelectedIndex = -1
            For Each sPer In Prog.PeriodoLim
                cboPeriodo.Items.Add(sPer)
            Next
            ' Clamped to the new list. For example, AnnoLim 3 with two periods gives index 1,
            ' which the change handler then stores back into AnnoLim.
            cboPeriodo.SelectedIndex = Math.Min(Prog.AnnoLim, cboPeriodo.Items.Count - 1)

        End If
    End Sub

    Private Sub CboPeriodo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPeriodo.SelectedIndexChanged
        If cboPeriodo.SelectedIndex < 0 Then Exit Sub
        Prog.AnnoLim = cboPeriodo.SelectedIndex
        AggiornaH1T()
        AggiornaU()
    End Sub

    Private Sub AggiornaU()
        With GrdUlim
            If .Rows.Count = 0 Then Exit Sub 'Salvo eventuali errori in fase di preparazione
            ' Four columns, iU 0 to 3, filled from the same index in each Prog array.
            For iU = 0 To 3
                .Rows(0).Cells(iU).Value = Prog.Urif(iU)
                .Rows(1).Cells(iU).Value = Prog.Ulim(iU)
                .Rows(2).Cells(iU).Value = Prog.Udetr(iU)
            Next
            ' Clearing the current cell as well as the selection leaves no cell highlighted after
            ' a refresh.
            .CurrentCell = Nothing
            .ClearSelection()
        End With
    End Sub

    Private Sub AggiornaH1T()
        Dim b = Prog.BH1T
        pnlH1T.Visible = b
        GrpRapportoSV.Visible = b
        ' Labels and H1Tlim are only recomputed while the group is shown.
        If GrpRapportoSV.Visible Then
            ScriviLblSV()
            txtHTmax.Text = Prog.H1Tlim(Prog.RapportoSV).ToString("0.00")
        End If
    End Sub

    Private Sub ScriviLblSV()
        ' This one case relabels the inputs as glazed and total area. The values still go into
        ' Prog.S and Prog.V.
        If Prog.TipoInterv = ClsProg.TipoIntervento.Ristrutturazione1 AndAlso Prog.AnnoLim = 3 Then
            GrpRapportoSV.Text = "Rapporto superficie vetrata/totale"
            LblS.Text = "Superficie vetrata"
            LblV.Text = "Superficie totale"
            LblSV.Text = "Superficie vetrata/totale"
            LblM3.Text = "m²"
            LblMM.Text = ""
        Else
            GrpRapportoSV.Text = "Rapporto di forma S/V"
            LblS.Text = "S"
            LblV.Text = "V"
            LblSV.Text = "S/V"
            LblM3.Text = "m³"
            LblMM.Text = "m²/m³"
        End If
    End Sub

    Private Sub TxtS_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtS.KeyUp
        ' Runs on every key release, so each keystroke re-parses the text and rewrites the ratio
        ' and limit.
        Prog.S = ZenvozoUtil.Val(TxtS.Text)
        TxtSV.Text = Prog.RapportoSV.ToString("0.00")
        txtHTmax.Text = Prog.H1Tlim(Prog.RapportoSV).ToString("0.00")
    End Sub

    Private Sub TxtV_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtV.KeyUp
        Prog.V = ZenvozoUtil.Val(TxtV.Text)
        TxtSV.Text = Prog.RapportoSV.ToString("0.00")
        txtHTmax.Text = Prog.H1Tlim(Prog.RapportoSV).ToString("0.00")
    End Sub

    Private Sub TxtSV_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtSV.KeyUp
        ' A typed ratio goes into S with V forced to 1, the same marker Load checks to show
        ' dashes. TxtSV itself is left as typed.
        Prog.S = ZenvozoUtil.Val(TxtSV.Text)
        Prog.V = 1
        TxtS.Text = "-"
        TxtV.Text = "-"
        txtHTmax.Text = Prog.H1Tlim(Prog.RapportoSV).ToString("0.00")
    End Sub

End Class
