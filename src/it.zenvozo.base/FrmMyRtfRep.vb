Imports System.IO
Imports System.Text.RegularExpressions
Imports MigraDoc.DocumentObjectModel
Imports MigraDoc.Rendering
Imports MigraDoc.RtfRendering

''' <summary>
''' Finestra della relazione: mostra il documento in RTF con il numero di pagine e lo salva in RTF o PDF.
''' </summary>
Public Class FrmMyRtfRep

    ''' <summary>
    ''' Documento da mostrare, da dare prima di ShowDialog.
    ''' </summary>
    Public doc As Document

    ''' <summary>
    ''' Azione eseguita alla chiusura della finestra.
    ''' </summary>
    Public CallChiudi As Action

    Public Overridable Sub BtnChiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub FrmMyRtfRep_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If doc Is Nothing Then Return
        rtbRep.Rtf = TestoRtf(doc)
        txtPag.Text = NumPagine(doc).ToString
    End Sub

    Private Sub FrmMyRtfRep_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        CallChiudi?.Invoke()
    End Sub

    Private Sub BtnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        If doc Is Nothing Then Return
        Using dlg As New SaveFileDialog With {.Filter = "RTF (*.rtf)|*.rtf|PDF (*.pdf)|*.pdf", .FileName = "Relazione"}
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
            Try
                Cursor.Current = Cursors.WaitCursor
                Salva(doc, dlg.FileName)
            Catch ex As Exception
                MessageBox.Show(Me, "Salvataggio non riuscito: " & ex.Message, "Salva", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Cursor.Current = Cursors.Default
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Il documento in RTF per la RichTextBox: in soli caratteri ASCII (gli altri come \uN?) e senza
    ''' le proprieta' di forma delle immagini ({\*\picprop ...}), che la RichTextBox di Mono non legge.
    ''' </summary>
    Public Shared Function TestoRtf(documento As Document) As String
        Dim rtf As String = New RtfDocumentRenderer().RenderToString(documento, Path.GetTempPath)
        rtf = Regex.Replace(rtf, "\{\\\*\\picprop(\{\\sp\{[^{}]*\}\{[^{}]*\}\})*\}", "")
        Return Regex.Replace(rtf, "[^\x00-\x7F]", Function(m) "\u" & (AscW(m.Value) - If(AscW(m.Value) > 32767, 65536, 0)) & "?")
    End Function

    ''' <summary>
    ''' Pagine del documento impaginato come PDF; se i caratteri per il PDF mancano, una stima:
    ''' le sezioni piu' le interruzioni di pagina.
    ''' </summary>
    Public Shared Function NumPagine(documento As Document) As Integer
        Try
            Return RendiPdf(documento).PageCount
        Catch ex As Exception
            Return documento.Sections.Cast(Of Section).Sum(Function(sez) 1 + sez.Elements.OfType(Of PageBreak).Count)
        End Try
    End Function

    ''' <summary>
    ''' Salva il documento in PDF se il file finisce in .pdf, altrimenti in RTF.
    ''' </summary>
    Public Shared Sub Salva(documento As Document, file As String)
        If Path.GetExtension(file).Equals(".pdf", StringComparison.OrdinalIgnoreCase) Then
            RendiPdf(documento).Save(file)
        Else
            Dim rtf As New RtfDocumentRenderer
            rtf.Render(documento, file, Path.GetTempPath)
        End If
    End Sub

    'impagina una copia: un documento MigraDoc va a un solo renderer PDF
    Private Shared Function RendiPdf(documento As Document) As PdfDocumentRenderer
        ZenvozoFont.Imposta()
        Dim pdf As New PdfDocumentRenderer With {.Document = documento.Clone}
        pdf.RenderDocument()
        Return pdf
    End Function

End Class
