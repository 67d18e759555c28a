' Stand-in for System.Data.OleDb.OleDbCommand (Access OLE DB provider), which Mono lacks;
' it turns the Access SQL into SQLite SQL and runs it on the connection's SQLite database.
Imports System.Data.SQLite

Namespace OleDb

    Public Class OleDbCommand
        Inherits DbCommand

        Private mConn As OleDbConnection
        Private mTrans As DbTransaction
        Private ReadOnly mPar As New OleDbParameterCollection

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            mConn = connection
        End Sub

        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean = True
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both

        ''' <summary>Bound by position: the Nth parameter fills the Nth placeholder, names ignored.</summary>
        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return mPar
            End Get
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return mConn
            End Get
            Set(value As DbConnection)
                mConn = CType(value, OleDbConnection)
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return mPar
            End Get
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return mTrans
            End Get
            Set(value As DbTransaction)
                mTrans = value
            End Set
        End Property

        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New SQLiteParameter()
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using c = Prepara()
                Return c.ExecuteNonQuery()
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using c = Prepara()
                Return c.ExecuteScalar()
            End Using
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(behavior As CommandBehavior) As OleDbDataReader
            Dim c = Prepara()
            Try
                Return New OleDbDataReader(c.ExecuteReader(behavior), c, mConn)
            Catch
                c.Dispose()
                Throw
            End Try
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

        ''' <summary>
        ''' A SQLite command for this text and these parameters. A closed connection is opened
        ''' here, so the callers need not call Open.
        ''' </summary>
        Private Function Prepara() As SQLiteCommand
            If mConn Is Nothing Then Throw New InvalidOperationException("Connection property has not been initialized.")
            mConn.ApriSeChiusa()
            Dim n As Integer
            Dim c As New SQLiteCommand(TraduciSql(CommandText, n), mConn.Interna) With {
                .CommandTimeout = CommandTimeout,
                .Transaction = TryCast(mTrans, SQLiteTransaction)
            }
            If n > mPar.Count Then
                c.Dispose()
                Throw New InvalidOperationException("No value given for one or more required parameters.")
            End If
            For k = 1 To n
                c.Parameters.Add(New SQLiteParameter("@p" & k, If(mPar(k - 1).Value, DBNull.Value)))
            Next
            Return c
        End Function

        ''' <summary>
        ''' Access SQL to SQLite SQL: the concatenation &amp; becomes ||, and each @name placeholder
        ''' becomes @p1, @p2... in order of appearance, so a repeated name takes the next parameter,
        ''' as with OLE DB. n is the placeholder count. No SQL of the program has &amp; or @ inside a
        ''' quoted literal, so quotes are not looked at.
        ''' </summary>
        Friend Shared Function TraduciSql(sql As String, ByRef n As Integer) As String
            Dim sb As New Text.StringBuilder
            n = 0
            Dim i = 0
            Do While i < If(sql, "").Length
                Dim c = sql(i)
                If c = "&"c Then
                    sb.Append("||")
                ElseIf c = "@"c AndAlso i + 1 < sql.Length AndAlso (Char.IsLetterOrDigit(sql(i + 1)) OrElse sql(i + 1) = "_"c) Then
                    n += 1
                    sb.Append("@p").Append(n)
                    Do While i + 1 < sql.Length AndAlso (Char.IsLetterOrDigit(sql(i + 1)) OrElse sql(i + 1) = "_"c)
                        i += 1
                    Loop
                Else
                    sb.Append(c)
                End If
                i += 1
            Loop
            Return sb.ToString
        End Function

    End Class

End Namespace
