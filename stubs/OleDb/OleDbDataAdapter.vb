' Stand-in for System.Data.OleDb.OleDbDataAdapter (Access OLE DB provider), which Mono lacks;
' Fill runs its OleDbCommand on SQLite, opening and closing the connection as the real one does.

Namespace OleDb

    Public Class OleDbDataAdapter
        Inherits DbDataAdapter

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return CType(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

    End Class

End Namespace
