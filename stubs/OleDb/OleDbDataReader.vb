' Stand-in for System.Data.OleDb.OleDbDataReader (Access OLE DB provider), which Mono lacks;
' it reads the rows of a SQLite reader. A column that is not there throws, as with OLE DB, and
' SQLite's 64-bit integers come as Int32, the type of Access's Long Integer.
Imports System.Data.SQLite

Namespace OleDb

    ''' <summary>
    ''' The typed getters, such as GetInt32 and GetInt64, pass straight to SQLite. Only GetValue,
    ''' the two indexers, GetValues and GetFieldType turn a SQLite integer column into Int32, so
    ''' GetInt64 still works on such a column here.
    ''' </summary>
    Public Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly mDR As SQLiteDataReader
        Private ReadOnly mCmd As SQLiteCommand
        Private ReadOnly mConn As OleDbConnection
        Private mChiuso As Boolean

        Friend Sub New(dr As SQLiteDataReader, cmd As SQLiteCommand, conn As OleDbConnection)
            mDR = dr
            mCmd = cmd
            mConn = conn
            mConn.Registra(Me)
        End Sub

        ''' <summary>Closes the SQLite reader and its command, so the connection can free the file.</summary>
        Public Overrides Sub Close()
            If mChiuso Then Return
            mChiuso = True
            mDR.Close()
            mCmd.Dispose()
            mConn.Rilascia(Me)
        End Sub

        Public Overrides Function GetOrdinal(name As String) As Integer
            Dim i = mDR.GetOrdinal(name)
            If i < 0 Then Throw New IndexOutOfRangeException(name)
            Return i
        End Function

        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return mDR.Depth
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return mDR.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return mDR.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return mChiuso
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return mDR.RecordsAffected
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            Return mDR.Read()
        End Function

        Public Overrides Function NextResult() As Boolean
            Return mDR.NextResult()
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            Return mDR.GetSchemaTable()
        End Function

        Public Overrides Function GetName(ordinal As Integer) As String
            Return mDR.GetName(ordinal)
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return mDR.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Dim t = mDR.GetFieldType(ordinal)
            Return If(t Is GetType(Long), GetType(Integer), t)
        End Function

        Public Overrides Function GetValue(ordinal As Integer) As Object
            Dim v = mDR.GetValue(ordinal)
            ' CInt throws OverflowException for a stored integer outside the Int32 range, for
            ' example 3000000000, which an Access Long Integer column cannot hold.
            Return If(TypeOf v Is Long, CInt(v), v)
        End Function

        Public Overrides Function GetValues(values() As Object) As Integer
            Dim n = Math.Min(values.Length, FieldCount)
            For i = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return mDR.IsDBNull(ordinal)
        End Function

        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            Return mDR.GetBoolean(ordinal)
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return mDR.GetByte(ordinal)
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer() As Byte, bufferOffset As Integer, length As Integer) As Long
            Return mDR.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return mDR.GetChar(ordinal)
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer() As Char, bufferOffset As Integer, length As Integer) As Long
            Return mDR.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As Date
            Return mDR.GetDateTime(ordinal)
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return mDR.GetDecimal(ordinal)
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return mDR.GetDouble(ordinal)
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return mDR.GetFloat(ordinal)
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return mDR.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return mDR.GetInt16(ordinal)
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return mDR.GetInt32(ordinal)
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return mDR.GetInt64(ordinal)
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            Return mDR.GetString(ordinal)
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

    End Class

End Namespace
