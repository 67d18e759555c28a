' Stand-in for System.Data.OleDb.OleDbParameterCollection (Access OLE DB provider), which Mono
' lacks; a list of parameters that OleDbCommand binds by position.
Imports System.Data.SQLite

Namespace OleDb

    ''' <summary>
    ''' Parameters are SQLiteParameter objects rather than OleDbParameter. AddWithValue returns the
    ''' base DbParameter, where the real collection returns OleDbParameter, so members that only
    ''' OleDbParameter has, such as OleDbType, are not there.
    ''' </summary>
    Public Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly mLista As New List(Of DbParameter)

        Public Function AddWithValue(parameterName As String, value As Object) As DbParameter
            Dim p As New SQLiteParameter(parameterName, value)
            mLista.Add(p)
            Return p
        End Function

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return mLista.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return CType(mLista, ICollection).SyncRoot
            End Get
        End Property

        Public Overrides Function Add(value As Object) As Integer
            mLista.Add(CType(value, DbParameter))
            Return mLista.Count - 1
        End Function

        Public Overrides Sub AddRange(values As Array)
            For Each v In values
                Add(v)
            Next
        End Sub

        Public Overrides Sub Clear()
            mLista.Clear()
        End Sub

        Public Overrides Function Contains(value As Object) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Function Contains(value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(array As Array, index As Integer)
            CType(mLista, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return mLista.GetEnumerator
        End Function

        Public Overrides Function IndexOf(value As Object) As Integer
            Return mLista.IndexOf(TryCast(value, DbParameter))
        End Function

        Public Overrides Function IndexOf(parameterName As String) As Integer
            Return mLista.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(index As Integer, value As Object)
            mLista.Insert(index, CType(value, DbParameter))
        End Sub

        Public Overrides Sub Remove(value As Object)
            mLista.Remove(CType(value, DbParameter))
        End Sub

        Public Overrides Sub RemoveAt(index As Integer)
            mLista.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(parameterName As String)
            mLista.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Function GetParameter(index As Integer) As DbParameter
            Return mLista(index)
        End Function

        Protected Overrides Function GetParameter(parameterName As String) As DbParameter
            Return mLista(IndexOf(parameterName))
        End Function

        Protected Overrides Sub SetParameter(index As Integer, value As DbParameter)
            mLista(index) = value
        End Sub

        Protected Overrides Sub SetParameter(parameterName As String, value As DbParameter)
            mLista(IndexOf(parameterName)) = value
        End Sub

    End Class

End Namespace
