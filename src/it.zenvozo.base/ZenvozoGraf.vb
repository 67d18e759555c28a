''' <summary>
''' Renders a value as a 20-pixel-high bar image scaled against a maximum, with the value written
''' over it to two decimals. It also holds the programme colours. The Object overload reads the
''' value and colour from the element at run time and forwards them to the drawing overload with a
''' width of 104.
''' </summary>
Public Module ZenvozoGraf
    'colori degli elementi (opachi, trasparenti, ponti termici) e del programma
    Public ReadOnly colPan As Color = Color.FromArgb(230, 160, 90)
    Public ReadOnly colApollo As Color = Color.FromArgb(120, 180, 230)
    Public ReadOnly colIris As Color = Color.FromArgb(170, 120, 200)
    Public ReadOnly colEureka As Color = Color.FromArgb(250, 200, 60)

    ''' <summary>
    ''' Barra dell'H di un elemento (proprieta' Ht e ColoreZENVOZO dell'elemento) in scala su Hmax.
    ''' </summary>
    Public Function GrafH(ByVal el As Object, ByVal Hmax As Double) As Image
        ' Ht and ColoreZENVOZO are resolved by late binding, so an object lacking either member
        ' fails at run time.
        Return GrafH(el.Ht, Hmax, el.ColoreZENVOZO, 104)
    End Function

    Function GrafH(ByVal H As Double, ByVal Hmax As Double, ByVal col As Color, ByVal width As Integer) As Image
        Dim Bm As Bitmap
        Dim Ds As Graphics
        Dim Rt As Rectangle
        Dim brsCol As SolidBrush
        Dim brsBla As SolidBrush
        Dim fnt As Font

        Bm = New Bitmap(width, 20)

        Ds = Graphics.FromImage(Bm)

        brsCol = New SolidBrush(col)
        brsBla = New SolidBrush(Color.Black)
        fnt = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)

        If Hmax > 0 Then
            ' With width 104, H 3 and Hmax 6, the coloured bar is CInt(100*3/6) = 50 pixels and
            ' white fills the remaining 50. A non-positive Hmax skips the bar and leaves only the
            ' text.
            Rt = New Rectangle(0, 2, CInt((width - 4) * H / Hmax), 16)
            Ds.FillRectangle(brsCol, Rt)
            Ds.FillRectangle(Brushes.White, CInt((width - 4) * H / Hmax), 2, width - 4 - CInt((width - 4) * H / Hmax), 16)
            Ds.DrawRectangle(Pens.Black, Rt)
        End If
        Ds.DrawString(H.ToString("0.00"), fnt, brsBla, 2, 4)
        Ds.Dispose()
        brsCol.Dispose()
        brsBla.Dispose()
        fnt.Dispose()
        ' The returned clone belongs to the caller, so the working bitmap can be disposed.
        GrafH = Bm.Clone
        Bm.Dispose()
    End Function

End Module
