' Shows a modal info dialog that displays one of several prebuilt rich-text help panels. The
' constructor writes formatted text into each RichTextBox through ChangeStyle and then stores the
' boxes in a fixed order in aRtxt. ApriInfo picks one box by number, makes it visible, sizes the
' form and the OK button around it, and shows the form modally. Closing hides that box again.
' ContentsResized grows each box to fit its text and sets its inner margins. Paint draws a gray
' footer band behind the button.
Imports System.ComponentModel
Imports System.Runtime.InteropServices

Public Class FrmInfo
    ''' <summary>
    ''' Holds the box shown by the latest ApriInfo call, so that Closing can hide that same box.
    ''' </summary>
    Dim rtxt As RichTextBox
    ''' <summary>
    ''' The order of this array is the numbering that callers pass to ApriInfo.
    ''' </summary>
    Dim aRtxt() As RichTextBox
    ''' <summary>
    ''' Sequential layout with four Integers matches the Win32 RECT, so the structure can be passed
    ''' by reference to SendMessage.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> Private Structure RECT
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
    End Structure

    ''' <summary>
    ''' Passing lParam ByRef hands the native side a pointer to the RECT, which EM_SETRECT expects.
    ''' </summary>
    <DllImport("user32.dll", CharSet:=CharSet.Auto)> Private Shared Function SendMessage(hWnd As IntPtr, msg As Integer, wParam As Integer, ByRef lParam As RECT) As IntPtr
    End Function

    ''' <summary>
    ''' Message that sets the formatting rectangle, the area inside a rich edit control where text
    ''' is laid out.
    ''' </summary>
    Private Const EM_SETRECT As Integer = &HB3

    Public Sub New()

        ' La finestra di progettazione richiede la chiamata.
        InitializeComponent()

        ' Il codice seguente aggiunge l'inizializzazione utenti dopo la chiamata InitializeComponent().
        ChangeStyle(RtxtDatiEdif, "La tipologia di intervento e la data di richiesta del titolo abilitativo servono per definire i limiti da rispettare." & vbCrLf & "Ricordiamo che la tipologia di intervento serve anche a caratterizzare i requisiti minimi obbligatori, ovvero secondo il DM 26/6/2015:" & vbCrLf & vbTab & "- H'", 9, FontStyle.Regular)
        ' Writing "T" at 6 pt right after "H'" makes it look like a subscript. ChangeStyle then
        ' sets the font back to 9 pt, so the next SelectedText continues at normal size.
        ChangeStyle(RtxtDatiEdif, "T", 6, FontStyle.Regular)
        ' Each SelectedText assignment inserts at the caret, which sits after the previous
        ' insertion, so the pieces are appended in order.
        RtxtDatiEdif.SelectedText = " per la nuova costruzione, demolizione e ricostruzione, l'ampliamento di edifici esistenti e la ristrutturazione importante di 1° livello;" & vbCrLf & vbTab & "- sia H'"
        ChangeStyle(RtxtDatiEdif, "T", 6, FontStyle.Regular)
        RtxtDatiEdif.SelectedText = " che Uₘ per la ristrutturazione importante di 2° livello;" & vbCrLf & vbTab & "- Uₘ per la riqualificazione energetica di involucro;" & vbCrLf & vbTab & "- U"
        ChangeStyle(RtxtDatiEdif, "bonus", 6, FontStyle.Regular)
        RtxtDatiEdif.SelectedText = " per qualunque intervento che accede alle detrazioni (in aggiunta ai suddetti obblighi)."

        ' The style flags are combined with Or, so this heading is both underlined and bold.
        ChangeStyle(RtxtPT, "Attenzione:", 9, FontStyle.Underline Or FontStyle.Bold)
        ChangeStyle(RtxtPT, vbCrLf & "Ponte termico relativo a serramento:", 9, FontStyle.Bold)
        RtxtPT.SelectedText = " nella scheda dei ponti termici è necessario indicare quali ponti termici sono relativi a un nodo parete-serramento. Questa informazione viene usata da EUREKA nel calcolo di Uₘ per eventualmente escludere i ponti termici relativi ai serramenti (vd. nota al comando ""Escludi ponti termici serramenti da Uₘ"" nella schermata di calcolo)."
        ChangeStyle(RtxtPT, vbCrLf & "Uso dei ponti termici esterni o interni:", 9, FontStyle.Bold)
        RtxtPT.SelectedText = " nella scheda dei ponti termici è necessario indicare quale valore considerare tra la trasmittanza lineare esterna (Ψₑ) e interna (Ψᵢ) se la data del titolo abilitativo è antecedente al 3 giugno 2026; a partire da questa data viene in automatico selezionato ""Ponti termici esterni"" in accordo con il DM 28/10/2025."

        ChangeStyle(RtxtStrutt, "In questa sezione l'utente può aggiungere, modificare o eliminare le strutture di progetto." & vbCrLf & "È possibile inoltre raggruppare le singole strutture come riportato nelle Appendici A e B del manuale del software.", 9, FontStyle.Regular)

        ChangeStyle(RtxtStruttOpa, "È possibile modificare la descrizione e la trasmittanza una volta selezionata la struttura opaca dall'elenco." & vbCrLf & vbCrLf & "L'area da inserire è considerata al netto dei serramenti.", 9, FontStyle.Regular)

        ChangeStyle(RtxtStruttTrasp, "È possibile modificare la descrizione, la trasmittanza, l'area e il numero di serramenti una volta selezionato l'elemento trasparente dall'elenco.", 9, FontStyle.Regular)

        ChangeStyle(RtxtStruttPon, "È possibile modificare la descrizione, la trasmittanza lineare, la lunghezza e la pertinenza una volta selezionato il ponte termico dall'elenco." & vbCrLf & vbCrLf & "La lunghezza va considerata interna o esterna, in accordo con la trasmittanza lineare selezionata nella sezione ""Elementi disperdenti > Ponti termici"".", 9, FontStyle.Regular)

        ChangeStyle(RtxtStruttUm, "Secondo il testo dei Requisiti Minimi, nel caso di interventi di riqualificazione energetica che prevedano l’isolamento termico della superficie opaca interna dell’involucro edilizio o l’isolamento termico in intercapedine, i valori delle trasmittanze limite sono incrementati del 30%.", 9, FontStyle.Regular)

        ChangeStyle(RtxtStruttPonSerr, "Attivando questa opzione EUREKA esclude i ponti termici abbinati ai serramenti nella scheda ""Elementi disperdenti"" dal calcolo della trasmittanza media Uₘ. Questa indicazione è una nota del Decreto 18546/2019 in vigore in Regione Lombardia ""nel caso in cui le parti opache appartengano a un soggetto giuridico diverso da quello a cui appartengono le parti trasparenti e in caso di intervento sulla sola parte opaca, allora i valori delle tabelle 12, 13 e 14 (ndr. ovvero i limiti di Uₘ) non si considerano comprensivi dei ponti termici tra finestra e muro"".", 9, FontStyle.Regular)

        ChangeStyle(RtxtGruppi, "Da questa schermata è possibile aggregare le strutture elaborate per la verifica di H'", 9, FontStyle.Regular)
        ChangeStyle(RtxtGruppi, "T", 6, FontStyle.Regular)
        RtxtGruppi.SelectedText = ", U"
        ChangeStyle(RtxtGruppi, "sc", 6, FontStyle.Regular)
        RtxtGruppi.SelectedText = ", Uₘ e U"
        ChangeStyle(RtxtGruppi, "bonus", 6, FontStyle.Regular)
        RtxtGruppi.SelectedText = " in accordo con i criteri definiti dai testi di legge e dalle FAQ. Per ulteriori approfondimenti si vedano le Appendici A e B del manuale."

        ' Changing this order changes which panel each nrInfo value opens.
        aRtxt = {RtxtDatiEdif, RtxtPT,
                 RtxtStrutt, RtxtStruttOpa, RtxtStruttTrasp, RtxtStruttPon, RtxtStruttUm,
                 RtxtStruttPonSerr, RtxtGruppi}
    End Sub

    ''' <summary>
    ''' Sets the selection font, inserts the text at the caret, then restores 9 pt Regular. Any text
    ''' inserted next directly through SelectedText therefore comes out plain.
    ''' </summary>
    Private Sub ChangeStyle(ByRef Rtxt As RichTextBox,
                            ByVal st As String,
                            ByVal size As Double,
                            ByVal fnt As FontStyle)
        ' The size arrives as a Double and is converted with CSng, because the Font constructor
        ' takes a Single.
        Rtxt.SelectionFont = New Font("Microsoft Sans Serif", CSng(size), fnt)
        Rtxt.SelectedText = st
        Rtxt.SelectionFont = New Font("Microsoft Sans Serif", 9, FontStyle.Regular)
    End Sub

    Public Sub ApriInfo(ByVal nrInfo As Integer)
        ' nrInfo is 1-based and picks by position in aRtxt: 1 opens RtxtDatiEdif and 9 opens
        ' RtxtGruppi. A value of 0 or above 9 throws IndexOutOfRangeException.
        rtxt = aRtxt(nrInfo - 1)
        ' The box must be made visible here, because Closing hides it each time the dialog closes.
        rtxt.Visible = True
        rtxt.Top = 15
        rtxt.Left = 25
        ' Example: a box 400 wide and 200 high with a 23 px button gives ClientSize (25+400+25,
        ' 200+23+50) = (450, 273). The button top is then 15+200+20 = 235, so 15 px are left below
        ' the button.
        ClientSize = New Size(rtxt.Left + rtxt.Width + 25, rtxt.Height + BtnOK.Height + 50)
        ' With no anchor, the button is not pinned to any form edge. The Top and Left values set
        ' next place it relative to the box.
        BtnOK.Anchor = AnchorStyles.None
        BtnOK.Top = rtxt.Top + rtxt.Height + 20
        ' Lines up the button's right edge with the right edge of the box.
        BtnOK.Left = rtxt.Left + rtxt.Width - BtnOK.Width
        System.Media.SystemSounds.Asterisk.Play()
        ' ShowDialog blocks the caller until BtnOK closes the form.
        Me.ShowDialog()
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        ' Close raises Closing, which hides the current box.
        Me.Close()
    End Sub

    Private Sub FrmInfo_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' Hiding the box here means the next ApriInfo call shows only the box it selects.
        rtxt.Visible = False
    End Sub

    Private Sub FrmInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Double buffering cuts flicker. ResizeRedraw repaints the whole client area on resize, so
        ' the footer band is redrawn to the new size.
        Me.DoubleBuffered = True
        Me.ResizeRedraw = True
        BackColor = Color.White
        ' OfType scans only the form's direct Controls, so a box nested in a container would not
        ' get this styling.
        For Each rtx As RichTextBox In Controls.OfType(Of RichTextBox)()
            rtx.ScrollBars = RichTextBoxScrollBars.None
            rtx.BorderStyle = BorderStyle.None
            rtx.BackColor = Color.White
        Next
    End Sub

    ''' <summary>
    ''' This event also fires while the constructor inserts text, so each box already has its height
    ''' before ApriInfo reads it.
    ''' </summary>
    Private Sub TuttiRichTextBox_ContentsResized(sender As Object, e As ContentsResizedEventArgs) Handles RtxtPT.ContentsResized,
                                                                                                           RtxtStrutt.ContentsResized, RtxtStruttOpa.ContentsResized, RtxtStruttTrasp.ContentsResized, RtxtStruttPon.ContentsResized, RtxtStruttUm.ContentsResized,
                                                                                                           RtxtStruttPonSerr.ContentsResized, RtxtGruppi.ContentsResized, RtxtDatiEdif.ContentsResized


        Dim rtb As RichTextBox = DirectCast(sender, RichTextBox)
        Dim margintop As Integer = 12
        Dim marginbot As Integer = 12
        Dim marginleft As Integer = 0

        ' Example: content 150 px high gives a box 150+12+12 = 174 px high.
        rtb.Height = e.NewRectangle.Height + margintop + marginbot

        ' use EM_SETRECT message to set the formatting rectangle margins
        ' send the message
        Dim rc As New RECT With {
            .Left = marginleft,
            .Top = margintop,
            .Right = rtb.ClientSize.Width - 5,
            .Bottom = rtb.ClientSize.Height
        }
        ' ClientSize is read after the height change, so Bottom matches the new size. Top = 12
        ' pushes the text down by the top margin, and Right keeps 5 px clear on the right.
        SendMessage(rtb.Handle, EM_SETRECT, 0, rc)
    End Sub

    Private Sub FrmInfo_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
        ' With the earlier example, the button top is 235, so the footer starts at y = 220.
        Dim yLine As Integer = BtnOK.Top - 15
        ' This local name hides the form's BackColor property. The footer uses the system control
        ' gray, while the body stays white from Load.
        Dim backColor As Color = SystemColors.Control
        Dim lineColor As Color = Color.FromArgb(245, 245, 245)

        ' The rectangle runs from yLine to the bottom edge across the full width, for example 450
        ' × (273 − 220) = 450 × 53.
        Dim footerArea As New Rectangle(0, yLine, Me.ClientSize.Width, Me.ClientSize.Height - yLine)
        Using brush As New SolidBrush(backColor)
            e.Graphics.FillRectangle(brush, footerArea)
        End Using

        Using pen As New Pen(lineColor)
            ' A near-white line at yLine separates the white body from the gray footer.
            e.Graphics.DrawLine(pen, 0, yLine, Me.ClientSize.Width, yLine)
        End Using
    End Sub

End Class
