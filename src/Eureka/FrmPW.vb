' Drives licence activation through a single form. Five mode buttons each set TipoAtt from their
' TabIndex, and Btn_Click shows only that mode's panels and lays out the activate and deactivate
' buttons. The user and password text boxes are copied into fields as they change. BtnAttiv_Click
' and BtnDisatt_Click both branch on TipoAtt and call the activation module. A successful
' activation opens the main form, while a successful deactivation ends the application.
Imports it.zenvozo.base

Public Class FrmPW

    ''' <summary>
    ''' TipoAtt starts at 0, so pressing Activate before any mode button falls through to the Case
    ''' Else branch of BtnAttiv_Click.
    ''' </summary>
    Dim user As String = "", pass As String = "", TipoAtt As Integer = 0
    Public Sub New()
        InitializeComponent()
        ZenvozoForm.ColForm(Me, My.Resources.eureka, applCol)
        lblTitolo.Text = ""
    End Sub

    Public Sub Btn_Click(sender As Object, e As EventArgs) Handles _
        BtnDemo.Click, BtnSocio.Click, BtnAzienda.Click, BtnStudenti.Click, BtnTEP.Click
        Dim btn As Button = CType(sender, Button)
        ' The mode comes from the button's TabIndex, so changing the tab order in the designer
        ' changes which panels and which activation path a button selects.
        TipoAtt = btn.TabIndex
        ' Only top-level panels and their direct child panels are hidden; panels nested deeper
        ' keep their previous visibility.
        For Each pnl As Panel In Me.Controls.OfType(Of Panel)()
            pnl.Visible = False
            For Each pnl2 As Panel In pnl.Controls.OfType(Of Panel)()
                pnl2.Visible = False
            Next
        Next
        ' These defaults are restored on every click because several cases below move or hide the
        ' buttons and relocate the panel.
        PnlLicenza.Visible = True
        PnlLicenza.Top = 355
        BtnDisatt.Visible = True
        BtnDisatt.Enabled = False
        BtnAttiv.Left = 111
        BtnAttiv.Text = "Attiva"
        Select Case TipoAtt
            Case 0
                PnlLicenza.Top = lblTitolo.Location.Y + 25
                BtnDisatt.Visible = False
                ' Centres the button in its parent. With a parent 300 wide and a button 80 wide,
                ' Left becomes (300 - 80) / 2 = 110. The Double result is converted to Integer
                ' when assigned.
                BtnAttiv.Left = (BtnAttiv.Parent.Size.Width - BtnAttiv.Size.Width) / 2
                BtnAttiv.Text = "Avvia"
                PnlTepLicenza.Visible = True
            Case 1
                PnlPsw.Visible = True
                PnlZenvozoPsw1.Visible = True
                PnlZenvozoPsw2.Visible = True
                PnlZenvozoLicenza.Visible = True
                ' Deactivation is offered only when the current activation type is between 1 and
                ' 5.
                If ZenvozoAttiv.bTipoAttiv > 0 And ZenvozoAttiv.bTipoAttiv <= 5 Then BtnDisatt.Enabled = True
            Case 2
                PnlCod.Visible = True
                PnlAzienda.Visible = True
                PnlZenvozoLicenza.Visible = True
                BtnDisatt.Visible = False
                BtnAttiv.Left = (BtnAttiv.Parent.Size.Width - BtnAttiv.Size.Width) / 2
            Case 3
                PnlCod.Visible = True
                PnlStudenti.Visible = True
                PnlZenvozoLicenza.Visible = True
                BtnDisatt.Visible = False
                BtnAttiv.Left = (BtnAttiv.Parent.Size.Width - BtnAttiv.Size.Width) / 2
            Case 5
                PnlCod.Visible = True
                PnlTepCod.Visible = True
                PnlTepLicenza.Visible = True
                BtnDisatt.Visible = False
                BtnAttiv.Left = (BtnAttiv.Parent.Size.Width - BtnAttiv.Size.Width) / 2
            Case 4
                PnlPsw.Visible = True
                PnlTepPsw1.Visible = True
                PnlTepPsw2.Visible = True
                PnlTepLicenza.Visible = True
                If ZenvozoAttiv.bTipoAttiv = ZenvozoAttiv.TipoAttiv.AttSitoTep Then BtnDisatt.Enabled = True
        End Select
        ' Button captions may contain line breaks, which are replaced with spaces so the title
        ' stays on one line.
        lblTitolo.Text = $"Attivazione {btn.Text.Replace(vbCrLf, " ")}"
    End Sub

    Private Sub BtnAnnulla_Click(sender As Object, e As EventArgs) Handles BtnAnnulla.Click
        Close()
    End Sub
    Private Sub TxtUser_TextChanged(sender As Object, e As EventArgs) Handles txtUser.TextChanged
        user = txtUser.Text
    End Sub
    Private Sub TxtPass_TextChanged(sender As Object, e As EventArgs) Handles txtPsw.TextChanged
        pass = txtPsw.Text
    End Sub
    Private Sub TxtPW_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPW.KeyPress
        ' Each typed character is replaced by the character Interi returns for it.
        e.KeyChar = ZenvozoUtil.Interi(e.KeyChar)
    End Sub

    Private Sub FrmPW_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Shows the serial number that the TEP activation and deactivation calls also use.
        txtSN.Text = ZenvozoAttiv.SN
    End Sub
    Private Sub ChkAccetto_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAccetto1.CheckedChanged, ChkAccetto2.CheckedChanged
        Dim chk As CheckBox = CType(sender, CheckBox)
        If chk.Checked Then chk.ForeColor = Color.Black
    End Sub

    Private Sub LnkLicenza_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LnkLicenzaZenvozo.LinkClicked
        Process.Start("http://www.associazione.example/docs/software/LicenzaSoftware.pdf")
    End Sub

    Private Sub LnkAttivaz_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAttivaz.LinkClicked
        Process.Start("https://www.associazione.example/software-soci-download-e-attivazione/")
    End Sub

    Private Sub LnkMailSoftware_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkMail2.LinkClicked
        Process.Start("mailto:comunicazione@associazione.example")
    End Sub
    Private Sub LnkFAQ_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkFAQ.LinkClicked
        Process.Start("https://www.associazione.example/software-istruzioni-per-luso/")
    End Sub

    Private Sub BtnAttiv_Click(sender As Object, e As EventArgs) Handles BtnAttiv.Click
        ' The licence check runs first for every mode and returns early if it fails.
        If Not ZenvozoAttiv.VerifLicenza(ChkAccetto1, ChkAccetto2) Then Exit Sub
        Select Case TipoAtt
            Case 1
                ' Reads the fields filled by the TextChanged handlers, not the text boxes
                ' directly.
                If user = "" Or pass = "" Then
                    MessageBox.Show("Inserire nome utente e password")
                Else
                    If ZenvozoAttiv.VerifSocio(user, pass, "") = 1 Then FrmMainEureka.Show()
                End If
            Case 2, 3
                Try
                    ' Empty or non-numeric input makes CInt throw, and the catch stores 0 instead.
                    ' A value such as "12.6" is rounded to 13.
                    ZenvozoAttiv.PW = CInt(txtPW.Text)
                Catch
                    ZenvozoAttiv.PW = 0
                End Try
                If ZenvozoAttiv.MemCod Then FrmMainEureka.Show()
            Case 4
                If user = "" Or pass = "" Then
                    MessageBox.Show("Inserire nome utente e password")
                Else
                    If ZenvozoAttiv.AttivaTEP(user, pass, ZenvozoAttiv.SN) Then FrmMainEureka.Show()
                End If
            ' Covers modes 0 and 5 and any other TabIndex value, opening the main form with no
            ' further check beyond the licence step.
            Case Else
                FrmMainEureka.Show()
        End Select
    End Sub

    Private Sub LnkMailTep_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LnkMailTep.LinkClicked
        Process.Start("mailto:software@partner.example")
    End Sub

    Private Sub LnkLicenzaTep_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LnkLicenzaTep.LinkClicked
        Process.Start("http://software.partner.example/wp-content/uploads/2024/02/2024-02-21-Licenza-software.pdf")
    End Sub

    Private Sub BtnDisatt_Click(sender As Object, e As EventArgs) Handles BtnDisatt.Click
        ' This check runs before the mode branch, so even unsupported modes prompt for
        ' credentials.
        If user = "" Or pass = "" Then
            MessageBox.Show("Inserire utente e password")
            txtUser.Focus()
            Exit Sub
        End If
        ' Only modes 1 and 4 do anything here; every other mode hides this button in Btn_Click.
        Select Case TipoAtt
            Case 1
                ' The result is compared with the string "1", and End terminates the whole process
                ' immediately.
                If ZenvozoAttiv.DisattivaSocio(user, pass, "") = "1" Then End
            Case 4
                If ZenvozoAttiv.DisattivaTEP(user, pass, ZenvozoAttiv.SN) Then End
        End Select

    End Sub

    Private Sub LnkTepInfo_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) _
        Handles LnkTepInfo.LinkClicked
        Process.Start("https://my.partner.example/userLicenza/visualizza")
    End Sub
End Class
