Imports System.IO
Imports MigraDoc.DocumentObjectModel
Imports System.Windows.Forms.DataVisualization.Charting

Public Module ZenvozoRtfRep

    ''' <summary>
    ''' A MigraDoc colour, not a System.Drawing one, so it can be used directly in report
    ''' formatting.
    ''' </summary>
    Public ReadOnly lightGray As Color = Color.FromRgb(230, 230, 230)

    ''' <summary>
    ''' Immagine del grafico, per la relazione.
    ''' </summary>
    Public Function ChartToImage(chrt As Chart) As System.Drawing.Image
        Dim ms As New MemoryStream
        chrt.SaveImage(ms, ChartImageFormat.Png)
        ' Rewinds so FromStream reads the PNG just written from its start; the stream is left open
        ' because the returned image keeps reading from it.
        ms.Position = 0
        Return System.Drawing.Image.FromStream(ms)
    End Function

    ''' <summary>
    ''' Aggiunge l'immagine al paragrafo, larga larghezza cm, con l'allineamento dato.
    ''' </summary>
    Public Sub AddImageToParagraph(img As System.Drawing.Image, par As Paragraph, larghezza As Double, allineamento As ParagraphAlignment)
        Using ms As New MemoryStream
            img.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
            ' The "base64:" prefix embeds the PNG bytes in the document without a temporary file;
            ' with the aspect ratio locked, only the width is set.
            With par.AddImage("base64:" & Convert.ToBase64String(ms.ToArray))
                .LockAspectRatio = True
                .Width = Unit.FromCentimeter(larghezza)
            End With
        End Using
        par.Format.Alignment = allineamento
    End Sub

End Module
