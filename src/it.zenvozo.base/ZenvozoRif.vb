Public Module ZenvozoRif

    ''' <summary>
    ''' Simbolo, colore e carattere dell'esito di una verifica: 1 verificato, 0 non verificato,
    ''' 2 (o altro) non verificato perche' non richiesto.
    ''' </summary>
    Public Function SetComparisonResult(esito As Integer) As (String, Color, Font)
        Select Case esito
            Case 1
                Return ("✔", Color.Green, New Font("DejaVu Sans", 10, FontStyle.Bold))
            Case 0
                Return ("✘", Color.Red, New Font("DejaVu Sans", 10, FontStyle.Bold))
            Case Else
                Return ("–", Color.Gray, New Font("DejaVu Sans", 10, FontStyle.Regular))
        End Select
    End Function

End Module
