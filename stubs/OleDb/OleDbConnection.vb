' Stand-in for System.Data.OleDb.OleDbConnection (Access OLE DB provider), which Mono lacks;
' the file named by the connection string's Data Source is opened as a SQLite database.
Imports System.Data.SQLite
Imports System.IO

Namespace OleDb

    Public Class OleDbConnection
        Inherits DbConnection

        Private mConnString As String = ""
        Private ReadOnly mConn As New SQLiteConnection()
        ' Readers still open are closed with the connection, so the file is released.
        Private ReadOnly mLettori As New List(Of OleDbDataReader)

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return mConnString
            End Get
            Set(value As String)
                mConnString = If(value, "")
                mConn.ConnectionString = StringaSQLite(mConnString)
            End Set
        End Property

        ''' <summary>The SQLite connection that does the work.</summary>
        Friend ReadOnly Property Interna As SQLiteConnection
            Get
                Return mConn
            End Get
        End Property

        ''' <summary>
        ''' An OLE DB string (Provider=...;Data Source=file;...) gives its Data Source only; a plain
        ''' SQLite string is kept. Pooling is off so that Close frees the file.
        ''' </summary>
        Friend Shared Function StringaSQLite(s As String) As String
            If String.IsNullOrWhiteSpace(s) Then Return ""
            Dim cs As New DbConnectionStringBuilder() With {.ConnectionString = s}
            Dim sb As SQLiteConnectionStringBuilder
            If cs.ContainsKey("Provider") Then
                Dim ds As Object = Nothing
                cs.TryGetValue("Data Source", ds)
                ' Like the Access provider, a missing file is an error, not a new empty database.
                sb = New SQLiteConnectionStringBuilder() With {.DataSource = CStr(ds), .FailIfMissing = True}
            Else
                sb = New SQLiteConnectionStringBuilder(s)
            End If
            If Not cs.ContainsKey("Pooling") Then sb.Pooling = False
            If Not String.IsNullOrEmpty(sb.DataSource) Then sb.DataSource = PercorsoLocale(sb.DataSource)
            Return sb.ConnectionString
        End Function

        ''' <summary>
        ''' The program writes Windows paths (backslashes, any letter case); native SQLite opens the
        ''' name as given, so on Unix the backslashes become slashes and each part of the path
        ''' takes the spelling found on disk.
        ''' </summary>
        Friend Shared Function PercorsoLocale(p As String) As String
            If Path.DirectorySeparatorChar <> "/"c OrElse p = ":memory:" Then Return p
            p = Path.GetFullPath(p.Replace("\"c, "/"c))
            Dim dir As String = "/"
            For Each parte In p.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
                Dim trovato As String = Nothing
                If Directory.Exists(dir) Then
                    Dim nomi = Directory.GetFileSystemEntries(dir).Select(Function(x) Path.GetFileName(x)).ToList
                    trovato = If(nomi.FirstOrDefault(Function(n) n = parte),
                                 nomi.FirstOrDefault(Function(n) String.Equals(n, parte, StringComparison.OrdinalIgnoreCase)))
                End If
                dir = Path.Combine(dir, If(trovato, parte))
            Next
            Return dir
        End Function

        Public Overrides ReadOnly Property Database As String
            Get
                Return mConn.Database
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return mConn.DataSource
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return mConn.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return mConn.State
            End Get
        End Property

        Public Overrides Sub ChangeDatabase(databaseName As String)
            mConn.ChangeDatabase(databaseName)
        End Sub

        Public Overrides Sub Open()
            mConn.Open()
        End Sub

        ''' <summary>Opens the connection if it is closed (the commands open it on first use).</summary>
        Friend Sub ApriSeChiusa()
            If mConn.State <> ConnectionState.Open Then mConn.Open()
        End Sub

        Friend Sub Registra(r As OleDbDataReader)
            SyncLock mLettori
                mLettori.Add(r)
            End SyncLock
        End Sub

        Friend Sub Rilascia(r As OleDbDataReader)
            SyncLock mLettori
                mLettori.Remove(r)
            End SyncLock
        End Sub

        Public Overrides Sub Close()
            Dim aperti As OleDbDataReader()
            SyncLock mLettori
                aperti = mLettori.ToArray
            End SyncLock
            For Each r In aperti
                r.Close()
            Next
            mConn.Close()
        End Sub

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            ApriSeChiusa()
            Return mConn.BeginTransaction(isolationLevel)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                Close()
                mConn.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
