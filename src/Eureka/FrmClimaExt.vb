' Edits the climate data held in Prog.Clima. Province and municipality combos are filled from the
' OleDb database on ConnCli, and further controls hold the reference province, coordinates,
' altitude, time zone, standard and degree-day source. User edits write into Prog.Clima, and
' ScriviDatiStag refreshes the result labels from its computed values. On activation the form
' pushes Prog.Clima back into the controls with bSyncing set, so the change handlers reload the
' dependent lists without overwriting the stored values. The province choice reloads the
' municipality and reference-province lists, and the municipality choice refreshes the coordinates
' and seasonal data.
Imports System.ComponentModel
Imports it.zenvozo.base

Public Class FrmClimaExt
    Public Sub New()

        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        ModCom.Inizializza(Me)

        ' The province list is filled before the form is first shown, with no selection, so no
        ' municipality list is loaded yet.
        CaricaProv()

        With CboFuso.Items
            .Clear()
            ' Gives 25 items where index i stands for offset i - 12, the mapping used by
            ' CboFuso_SelectedIndexChanged and ScriviCoord. The format shows 3 as "+3", -5 as "-5"
            ' and 0 as "0".
            For i As Integer = -12 To +12
                .Add(i.ToString("+0;-0;0"))
            Next
        End With
    End Sub

    Private Sub CaricaProv()
        'carica le province
        Dim dt As New DataTable
        ' testo is "sigla - prov" and is the display text, so FindString on a sigla matches the
        ' row by its prefix.
        Using da As New OleDb.OleDbDataAdapter("SELECT ID, sigla, prov, (sigla & ' - ' & prov) AS testo FROM prov ORDER BY prov", Prog.Clima.ConnCli)
            da.Fill(dt)
        End Using
        ' Detached so that binding and the cleared selection do not run the municipality and
        ' reference-province queries.
        RemoveHandler cboProv.SelectedIndexChanged, AddressOf CboProv_SelectedIndexChanged
        With cboProv
            .DisplayMember = "testo"
            .ValueMember = "ID"
            .DataSource = dt
            .SelectedIndex = -1
        End With
        AddHandler cboProv.SelectedIndexChanged, AddressOf CboProv_SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' bLoading stays True until the first activation, so RbtNorma_CheckedChanged ignores checked
    ''' states set before then. bSyncing is True only while Activated copies Prog.Clima into the
    ''' controls, and it stops the handlers from writing back.
    ''' </summary>
    Private bLoading As Boolean = True
    Private bSyncing As Boolean = False


    Private Sub FrmClimaExt_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        bLoading = False
        bSyncing = True
        'visualizzo i risultati
        Dim c = Prog.Clima

        'radio-button normativa
        grpClima.Controls.OfType(Of RadioButton).ToList.ForEach(Sub(x) x.Checked = False)
        ' Every button was unchecked first, so the matching one goes from False to True and its
        ' CheckedChanged handler sets up the panels.
        grpClima.Controls.OfType(Of RadioButton).ToList.ForEach(Sub(x) x.Checked = (CInt(x.Tag) = c.IndNorma))

        ' Selecting the province runs CboProv_SelectedIndexChanged, which loads the municipality
        ' and reference lists. Those lists must be loaded before the stored ID and SiglaRif can be
        ' selected in them. With an empty Sigla the combos are left as they are.
        If Not String.IsNullOrEmpty(c.Sigla) Then
            'imposto la provincia
            Me.cboProv.SelectedIndex = Me.cboProv.FindString(c.Sigla.Trim())
            'valore del comune
            Me.cboComune.SelectedValue = c.ID
            'provincia di riferimento
            Me.cboProv2.SelectedIndex = Me.cboProv2.FindString(c.SiglaRif)
        End If

        bSyncing = False
    End Sub

    Private Sub CboProv_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboProv.SelectedIndexChanged
        ' A cleared province selection also empties both dependent lists.
        If cboProv.SelectedIndex < 0 Then
            cboComune.DataSource = Nothing
            cboProv2.DataSource = Nothing
            Return
        End If

        Dim dr = DirectCast(cboProv.SelectedItem, DataRowView)

        ' While syncing, Sigla already holds the stored value, and the query below uses
        ' Prog.Clima.Sigla, so it matches the row FindString selected.
        If Not bSyncing Then Prog.Clima.Sigla = dr.Item("sigla").ToString()
        ' Only a province change made by the user sets Comune from Prog.Clima.Prov in proper case,
        ' so the exact search below looks for a municipality with that name.
        If cboProv.Focused Then Prog.Clima.Comune = StrConv(Prog.Clima.Prov, vbProperCase)
        Dim dt As New DataTable
        Dim query = "SELECT ID, comune FROM comuni WHERE sigla=@sigla ORDER BY comune"
        Using da = New OleDb.OleDbDataAdapter(query, Prog.Clima.ConnCli)
            da.SelectCommand.Parameters.AddWithValue("@sigla", Prog.Clima.Sigla)
            da.Fill(dt)
        End Using
        ' Detached so binding does not run ScriviCoord for the first row. The selection by name
        ' below runs with the handler attached. A name that is not found gives -1, and the handler
        ' returns early.
        RemoveHandler cboComune.SelectedIndexChanged, AddressOf CboComune_SelectedIndexChanged
        cboComune.DisplayMember = "comune"
        cboComune.ValueMember = "ID"
        cboComune.DataSource = dt
        AddHandler cboComune.SelectedIndexChanged, AddressOf CboComune_SelectedIndexChanged
        ' Binding selects the first row, so the selection is cleared first: the found row then
        ' always changes the index and loads the municipality.
        cboComune.SelectedIndex = -1
        cboComune.SelectedIndex = cboComune.FindStringExact(Prog.Clima.Comune)

        'imposto il combo della provincia di riferimento
        Dim dtProv As New DataTable
        ' Returns the provinces that confProv links to the chosen one.
        Dim sql As String = "SELECT P.sigla, P.prov, (P.sigla & ' - ' & P.prov) AS testo FROM prov P INNER JOIN confProv C ON P.sigla=C.siglaConf WHERE C.sigla=@sigla ORDER BY P.sigla"
        Using da As New OleDb.OleDbDataAdapter(sql, Prog.Clima.ConnCli)
            da.SelectCommand.Parameters.AddWithValue("@sigla", Prog.Clima.Sigla)
            da.Fill(dtProv)
        End Using
        ' The chosen province is inserted as row 0, so it is always the first option and the one
        ' binding selects.
        Dim drP0 = dtProv.NewRow
        drP0("sigla") = dr.Item("sigla")
        drP0("prov") = dr.Item("prov")
        drP0("testo") = dr.Item("testo")
        dtProv.Rows.InsertAt(drP0, 0)
        With cboProv2
            .DisplayMember = "testo"
            .DataSource = dtProv
        End With
    End Sub

    Private Sub CboProv2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProv2.SelectedIndexChanged
        If cboProv2.SelectedIndex < 0 Then
            Return
        End If
        Dim dr = DirectCast(cboProv2.SelectedItem, DataRowView)

        ' Takes the first two characters of testo, the sigla before " - ", trimmed: "AB - X" gives
        ' "AB".
        If Not bSyncing Then Prog.Clima.SiglaRif = dr.Item("testo").ToString.Substring(0, 2).Trim
        ScriviDatiStag()
    End Sub
    Public Sub CboComune_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboComune.SelectedIndexChanged
        If cboComune.SelectedIndex < 0 Then
            Return
        End If
        ' The municipality ID is stored only when the change does not come from Activated.
        If Not bSyncing Then Prog.Clima.ID = CInt(cboComune.SelectedValue)

        ' Coordinates are shown before the seasonal data, and both are read from Prog.Clima after
        ' the ID is set.
        ScriviCoord()
        ScriviDatiStag()
    End Sub


#Region "Coordinate"
    Private Sub TxtAlt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAlt.KeyPress
        ' Setting Chr(0) cancels the key. Letters and punctuation such as '.', ',' and '-' are
        ' rejected, while digits, control keys and symbols such as '+' pass.
        If Char.IsLetter(e.KeyChar) Or Char.IsPunctuation(e.KeyChar) Then
            e.KeyChar = Chr(0)
            Beep()
        End If

    End Sub

    Private Sub TxtAlt_KeyUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAlt.KeyUp
        ' Val reads the leading number and gives 0 for empty text, so "12a" stores 12.
        Prog.Clima.Alt = Val(txtAlt.Text)
        ScriviDatiStag()
    End Sub

    Private Sub CboFuso_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CboFuso.SelectedIndexChanged
        ' Inverse of the constructor mapping: index 15 stores +3. Setting the index from
        ' ScriviCoord writes the same value back.
        Prog.Clima.FusoOrario = CboFuso.SelectedIndex - 12
    End Sub

    ''' <summary>
    ''' The zone label follows the degree-day label, and the zone change in turn refreshes the
    ''' heating temperature label.
    ''' </summary>
    Private Sub LblGG_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lblGG.TextChanged
        LblZona.Text = Prog.Clima.ZC
    End Sub

    Private Sub LblZona_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles LblZona.TextChanged
        LblTmeR.Text = Prog.Clima.TmeRisc.ToString("0.0")
    End Sub

    Private Sub TxtCoordMin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLongPr.KeyPress, txtLatPr.KeyPress, TxtLongSec.KeyPress, TxtLatSec.KeyPress
        e.KeyChar = Interi(e.KeyChar)
    End Sub

    Private Sub TxtCoordGr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLongGr.KeyPress, txtLatGr.KeyPress
        e.KeyChar = Reali(e.KeyChar)
    End Sub

    Private Sub TxtLatGr_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLatGr.KeyUp
        If txtLatGr.Text = "" Then
            Prog.Clima.LatGr = 0
            Exit Sub
        End If
        ' Val keeps a decimal part and reads only the leading number.
        Prog.Clima.LatGr = Val(txtLatGr.Text)
        ' A new degree value clears minutes and seconds. Empty text, above, sets degrees to 0 and
        ' leaves them as they are.
        If CInt(Prog.Clima.Lat) <> Prog.Clima.LatGr Then
            Prog.Clima.LatMin = 0
            Prog.Clima.LatSec = 0
            txtLatPr.Text = ""
            TxtLatSec.Text = ""
        End If
    End Sub

    Private Sub TxtLatPr_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLatPr.KeyUp
        If txtLatPr.Text = "" Then
            Prog.Clima.LatMin = 0
            Exit Sub
        End If
        ' CInt is reached only with non-empty text.
        Prog.Clima.LatMin = CInt(txtLatPr.Text)
    End Sub

    Private Sub TxtLatSec_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtLatSec.KeyUp
        If TxtLatSec.Text = "" Then
            Prog.Clima.LatSec = 0
            Exit Sub
        End If
        Prog.Clima.LatSec = CInt(TxtLatSec.Text)
    End Sub

    Private Sub TxtLongGr_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLongGr.KeyUp
        If txtLongGr.Text = "" Then
            Prog.Clima.LongGr = 0
            Exit Sub
        End If
        Prog.Clima.LongGr = Val(txtLongGr.Text)
        ' Same rule as latitude: a new degree value clears minutes and seconds.
        If CInt(Prog.Clima.Longitudine) <> Prog.Clima.LongGr Then
            Prog.Clima.LongMin = 0
            Prog.Clima.LongSec = 0
            txtLongPr.Text = ""
            TxtLongSec.Text = ""

        End If

    End Sub

    Private Sub TxtLongPr_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLongPr.KeyUp
        If txtLongPr.Text = "" Then
            Prog.Clima.LongMin = 0
            Exit Sub
        End If
        Prog.Clima.LongMin = CInt(txtLongPr.Text)
    End Sub

    Private Sub TxtLongSec_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtLongSec.KeyUp
        If TxtLongSec.Text = "" Then
            Prog.Clima.LongSec = 0
            Exit Sub
        End If
        Prog.Clima.LongSec = CInt(TxtLongSec.Text)
    End Sub

    Private Sub ScriviCoord()
        'visualizza le coordinate

        With Prog.Clima
            ' Setting Text raises no KeyUp, so showing the values does not write them back into
            ' Prog.Clima.
            txtLatGr.Text = .LatGr.ToString()
            txtLatPr.Text = .LatMin.ToString()
            TxtLatSec.Text = .LatSec.ToString()

            txtLongGr.Text = .LongGr.ToString()
            txtLongPr.Text = .LongMin.ToString()
            TxtLongSec.Text = .LongSec.ToString()

            ' FusoOrario +1 becomes index 13. The value must lie between -12 and +12 to fall
            ' inside the 25 items.
            CboFuso.SelectedIndex = .FusoOrario + 12
            txtAlt.Text = .Alt.ToString()
        End With
    End Sub

    Private Sub ScriviDatiStag()
        'visualizza i dati invernali
        With Prog.Clima
            Me.lblGG.Text = .GG.ToString("0")
            Me.lblTprog.Text = .Tprog.ToString("0.0")
            ' Skip(1) leaves out the first entry of Mesi before taking the lowest Te. Mesi needs
            ' at least two entries, since Min over an empty sequence throws.
            lblTmeMin.Text = (.Mesi.Skip(1).Min(Function(m) m.Te)).ToString("0.0")
            lblTme.Text = .Tme.ToString("0.0")
            LblTmeR.Text = .TmeRisc.ToString("0.0")
        End With
    End Sub
    Private Sub RbtNorma_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtNorma16.CheckedChanged, rbtNorma94.CheckedChanged
        Dim rbt = DirectCast(sender, RadioButton)
        ' Both buttons raise the event on a switch, so only the newly checked one is handled, and
        ' none before the first activation.
        If bLoading OrElse Not rbt.Checked Then Return
        Prog.Clima.IndNorma = CByte(rbt.Tag)
        pnlProv.Visible = True
        PnlLoc.Visible = False
        UcClima1.grdIrr.ReadOnly = True
        pnlNorma.Visible = True
        ' Unchecking all first makes the restored button raise CheckedChanged, which stores IndGG
        ' and refreshes the data.
        grpGG.Controls.OfType(Of RadioButton).ToList.ForEach(Sub(x) x.Checked = False)
        ' Standard 1 lets the user choose the degree-day source and restores the stored IndGG. Any
        ' other standard hides the choice and forces rbtGGdpr, whose handler stores its Tag as
        ' IndGG.
        If Prog.Clima.IndNorma = 1 Then
            grpGG.Visible = True
            grpGG.Controls.OfType(Of RadioButton).ToList.ForEach(Sub(x) x.Checked = CInt(x.Tag) = Prog.Clima.IndGG)
        Else
            grpGG.Visible = False
            rbtGGdpr.Checked = True
        End If

        ' Coordinates are shown again after the panels change.
        ScriviCoord()

    End Sub

    Private Sub RbtGG_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtGGnorma.CheckedChanged, rbtGGdpr.CheckedChanged
        Dim rbt = DirectCast(sender, RadioButton)
        If Not rbt.Checked Then Return
        Prog.Clima.IndGG = CByte(rbt.Tag)
        ' lblGG is set before ScriviDatiStag so its TextChanged chain updates the zone and heating
        ' temperature labels.
        lblGG.Text = Prog.Clima.GG.ToString("0")
        ScriviDatiStag()
    End Sub

    Private Sub PnlProv_VisibleChanged(sender As Object, e As EventArgs) Handles pnlProv.VisibleChanged
        ' With no stored province, showing the panel clears the selection, which empties the
        ' dependent combos.
        If pnlProv.Visible AndAlso String.IsNullOrEmpty(Prog.Clima.Sigla) Then
            Me.cboProv.SelectedIndex = -1
        End If
    End Sub

#End Region

End Class
