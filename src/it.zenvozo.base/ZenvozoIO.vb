Public Module ZenvozoIO

    Public Enum TipoConn
        Locale
        Locale_SQLite
    End Enum

    ''' <summary>
    ''' Progetto aperto nel programma.
    ''' </summary>
    Public Property Prog As ClsProg

    ''' <summary>
    ''' Cartella del programma.
    ''' </summary>
    Public ReadOnly Property percorsoAppl As String
        Get
            Return AppDomain.CurrentDomain.BaseDirectory.TrimEnd("\"c, "/"c)
        End Get
    End Property

    ''' <summary>
    ''' Stringa di connessione a un file Access (Locale) o SQLite (Locale_SQLite).
    ''' </summary>
    Public Function StringaConn(tipo As TipoConn, file As String, password As String) As String
        Select Case tipo
            Case TipoConn.Locale_SQLite
                Return $"Data Source={file};Version=3;Pooling=False;"
            Case Else
                Dim s As String = $"Provider=Microsoft.ACE.OLEDB.12.0;Data Source={file};Persist Security Info=False;"
                If Not String.IsNullOrEmpty(password) Then s &= $"Jet OLEDB:Database Password={password};"
                Return s
        End Select
    End Function

End Module
