Imports System.IO
Imports PdfSharp.Fonts

''' <summary>
''' Caratteri per il PDF: ogni famiglia richiesta diventa DejaVu Sans (Linux, pacchetto
''' fonts-dejavu-core) o Arial (Windows, %WINDIR%\Fonts).
''' </summary>
Public Class ZenvozoFont
    Implements IFontResolver

    Private Shared ReadOnly mBloccoImposta As New Object

    ''' <summary>
    ''' Imposta una volta sola questo risolutore per PDFsharp.
    ''' </summary>
    Public Shared Sub Imposta()
        SyncLock mBloccoImposta
            If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New ZenvozoFont
        End SyncLock
    End Sub

    Private Shared ReadOnly Property Windows As Boolean
        Get
            Return Environment.OSVersion.Platform = PlatformID.Win32NT
        End Get
    End Property

    Public Function ResolveTypeface(familyName As String, bold As Boolean, italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
        'nome del file senza estensione
        Dim faccia As String
        If Windows Then
            faccia = "arial" & If(bold, "bd", "") & If(italic, "i", "")
        Else
            faccia = "DejaVuSans" & If(bold OrElse italic, "-", "") & If(bold, "Bold", "") & If(italic, "Oblique", "")
        End If
        Return New FontResolverInfo(faccia)
    End Function

    Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
        Dim cartella As String = If(Windows,
            Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Windows), "Fonts"),
            "/usr/share/fonts/truetype/dejavu")
        Return File.ReadAllBytes(Path.Combine(cartella, faceName & ".ttf"))
    End Function

End Class
