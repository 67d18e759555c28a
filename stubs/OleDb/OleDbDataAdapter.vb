' Stand-in for System.Data.OleDb.OleDbDataAdapter (Access OLE DB provider), which Mono lacks;
' Fill runs its OleDbCommand on SQLite, opening and closing the connection as the real one does.

Namespace OleDb

    Public Class OleDbDataAdapter
        Inherits DbDataAdapter

        ' Made from a connection string, so it belongs to the adapter.
        Private mConnPropria As OleDbConnection

        Public Sub New()
        End Sub

        Public Sub New(selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Sub New(selectCommandText As String, selectConnectionString As String)
            mConnPropria = New OleDbConnection(selectConnectionString)
            SelectCommand = New OleDbCommand(selectCommandText, mConnPropria)
        End Sub

        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return CType(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso mConnPropria IsNot Nothing Then mConnPropria.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
