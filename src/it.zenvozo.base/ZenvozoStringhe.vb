Public Module ZenvozoStringhe

    ''' <summary>
    ''' Restituisce nome, o nome con un numero se la descrizione e' gia' usata nell'elenco.
    ''' </summary>
    Public Function GetUniqueName(elenco As IEnumerable, nome As String) As String
        Dim usati As New HashSet(Of String)
        For Each o As Object In elenco
            usati.Add(CStr(o.Descr))
        Next
        If Not usati.Contains(nome) Then Return nome
        Dim n As Integer = 1
        Do While usati.Contains($"{nome} ({n})")
            n += 1
        Loop
        Return $"{nome} ({n})"
    End Function

    ''' <summary>
    ''' Tipi di ambiente verso cui da' la struttura (UNI/TS 11300-1): 0 esterno, da 1 a 12 ambienti
    ''' non riscaldati, oltre 12 terreno. ZenvozoCostanti.Btr segue lo stesso ordine da 1.
    ''' </summary>
    Public ReadOnly TipoAmbNrisc As String() = {
        "Esterno",
        "Ambiente con una parete esterna",
        "Ambiente senza serramenti esterni e con almeno due pareti esterne",
        "Ambiente con serramenti esterni e con almeno due pareti esterne (es. autorimesse)",
        "Ambiente con tre pareti esterne (es. vani scala esterni)",
        "Piano interrato o seminterrato senza finestre o serramenti esterni",
        "Piano interrato o seminterrato con finestre o serramenti esterni",
        "Sottotetto con elevato tasso di ventilazione (copertura discontinua, senza feltro o assito)",
        "Sottotetto con altro tetto non isolato",
        "Sottotetto con tetto isolato",
        "Aree interne di circolazione (senza muri esterni, ricambio < 0,5 1/h)",
        "Aree interne di circolazione liberamente ventilate",
        "Pavimento su vespaio aerato",
        "Pavimento controterra"}

    ''' <summary>
    ''' Categorie dei ponti termici (UNI EN ISO 14683): codice -> (descrizione, riga della tabella
    ''' dei limiti di Psi). Una riga negativa indica un alias della categoria con la riga opposta,
    ''' 0 nessun limite: i limiti di Psi del DM 28/10/2025 non sono noti, quindi nessuna categoria
    ''' ha un limite.
    ''' </summary>
    Public ReadOnly categoriePonti As New Dictionary(Of String, (String, Integer)) From {
        {"R", ("Copertura", 0)},
        {"B", ("Balcone", 0)},
        {"C", ("Angolo", 0)},
        {"IF", ("Solaio intermedio", 0)},
        {"IW", ("Parete interna", 0)},
        {"GF", ("Pavimento controterra", 0)},
        {"P", ("Pilastro", 0)},
        {"Wa", ("Serramento: davanzale", 0)},
        {"Wb", ("Serramento: architrave", 0)},
        {"Wc", ("Serramento: spalletta", 0)},
        {"Bw", ("Balcone con serramento", 0)}}

End Module
