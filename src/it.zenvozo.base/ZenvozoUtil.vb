Imports System.Globalization

Public Module ZenvozoUtil

    ''' <summary>
    ''' Numero da un testo scritto con "," o "." come separatore decimale; testo vuoto o non
    ''' valido vale 0.
    ''' </summary>
    Public Function Val(testo As String) As Double
        Dim r As Double
        If String.IsNullOrWhiteSpace(testo) Then Return 0
        If Double.TryParse(testo.Trim.Replace(","c, "."c), NumberStyles.Float, CultureInfo.InvariantCulture, r) Then Return r
        Return 0
    End Function

    ''' <summary>
    ''' Filtro dei tasti per i numeri interi: restituisce il tasto, o Chr(0) per scartarlo.
    ''' </summary>
    Public Function Interi(tasto As Char) As Char
        If Char.IsDigit(tasto) OrElse Char.IsControl(tasto) Then Return tasto
        Return Chr(0)
    End Function

    ''' <summary>
    ''' Filtro dei tasti per i numeri reali (anche negativi, con "," o ".").
    ''' </summary>
    Public Function Reali(tasto As Char) As Char
        If Char.IsDigit(tasto) OrElse Char.IsControl(tasto) OrElse tasto = ","c OrElse tasto = "."c OrElse tasto = "-"c Then Return tasto
        Return Chr(0)
    End Function

End Module
