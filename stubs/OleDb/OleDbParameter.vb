' Stand-in for the Jet OLE DB provider (System.Data.OleDb), which Mono does not implement: the
' work is handed to SQLite through Mono.Data.Sqlite. Parameters are bound by position, in the
' order they were added; their names are ignored.
Imports System.Collections
Imports System.Data.Common

Namespace Global.System.Data.OleDb

    Public Class OleDbParameter
        Inherits DbParameter

        Public Sub New()
        End Sub

        ''' <summary>
        ''' OleDbParameter infers its DbType and OleDbType from the value given, but here DbType
        ''' stays at its default whatever the value, and ResetDbType below does nothing.
        ''' </summary>
        Public Sub New(name As String, value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

        Public Overrides Property DbType As DbType
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion
        Public Overrides Property Value As Object

        Public Overrides Sub ResetDbType()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly _list As New List(Of OleDbParameter)

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Dim p As New OleDbParameter(parameterName, value)
            _list.Add(p)
            Return p
        End Function

        Default Public Shadows ReadOnly Property Item(index As Integer) As OleDbParameter
            Get
                Return _list(index)
            End Get
        End Property

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return _list
            End Get
        End Property

        Public Overrides ReadOnly Property IsFixedSize As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property IsReadOnly As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property IsSynchronized As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides Function Add(value As Object) As Integer
            ' Nothing, or a parameter already held by another collection, is added here without a
            ' check, while OleDbParameterCollection throws ArgumentNullException or
            ' ArgumentException for these.
            _list.Add(CType(value, OleDbParameter))
            Return _list.Count - 1
        End Function

        Public Overrides Sub AddRange(values As Array)
            For Each v In values
                Add(v)
            Next
        End Sub

        Public Overrides Sub Clear()
            _list.Clear()
        End Sub

        Public Overrides Function Contains(value As Object) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Function Contains(value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(array As Array, index As Integer)
            CType(_list, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return _list.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(index As Integer) As DbParameter
            Return _list(index)
        End Function

        Protected Overrides Function GetParameter(parameterName As String) As DbParameter
            ' A name that is not in the list gives an index of -1 here, so List throws
            ' ArgumentOutOfRangeException, where OleDbParameterCollection throws
            ' IndexOutOfRangeException.
            Return _list(IndexOf(parameterName))
        End Function

        Public Overrides Function IndexOf(value As Object) As Integer
            Return _list.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(parameterName As String) As Integer
            Return _list.FindIndex(Function(p) p.ParameterName = parameterName)
        End Function

        Public Overrides Sub Insert(index As Integer, value As Object)
            _list.Insert(index, CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(value As Object)
            _list.Remove(CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(index As Integer)
            _list.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(parameterName As String)
            _list.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(index As Integer, value As DbParameter)
            _list(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(parameterName As String, value As DbParameter)
            _list(IndexOf(parameterName)) = CType(value, OleDbParameter)
        End Sub
    End Class

End Namespace
