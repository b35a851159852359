' Stand-in for the Jet OLE DB provider (System.Data.OleDb), which Mono does not implement: the
' work is handed to SQLite through Mono.Data.Sqlite. A stored value that does not convert to its
' column's declared type reads as DBNull.
Imports System.Collections
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly _r As SqliteDataReader
        Private ReadOnly _cmd As SqliteCommand
        Private ReadOnly _conn As OleDbConnection

        Friend Sub New(r As SqliteDataReader, cmd As SqliteCommand, conn As OleDbConnection)
            _r = r
            _cmd = cmd
            _conn = conn
            conn.Readers.Add(Me)
        End Sub

        ''' <summary>Harmless when already closed.</summary>
        Public Overrides Sub Close()
            If Not _r.IsClosed Then
                _r.Close()
                _cmd.Dispose()
            End If
            _conn.Readers.Remove(Me)
        End Sub

        Public Overrides Function Read() As Boolean
            Return _r.Read()
        End Function

        Public Overrides Function NextResult() As Boolean
            Return _r.NextResult()
        End Function

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return _r.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _r.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return _r.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _r.RecordsAffected
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        ''' <summary>The column named, in any letter case.</summary>
        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function GetOrdinal(name As String) As Integer
            For i = 0 To FieldCount - 1
                ' OleDbDataReader tries a case-sensitive match before a case-insensitive one, so
                ' where two column names differ only in letter case it can pick another column
                ' than this loop, which always takes the first match in any case.
                If String.Equals(GetName(i), name, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Throw New IndexOutOfRangeException(name)
        End Function

        Public Overrides Function GetName(ordinal As Integer) As String
            Return _r.GetName(ordinal)
        End Function

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Return _r.GetFieldType(ordinal)
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return _r.GetDataTypeName(ordinal)
        End Function

        ''' <summary>The value as its column's declared type, or DBNull when it is null or does not convert.</summary>
        Public Overrides Function GetValue(ordinal As Integer) As Object
            If _r.IsDBNull(ordinal) Then Return DBNull.Value
            Try
                Select Case Type.GetTypeCode(_r.GetFieldType(ordinal))
                    Case TypeCode.Boolean : Return _r.GetBoolean(ordinal)
                    Case TypeCode.Int32 : Return _r.GetInt32(ordinal)
                    Case TypeCode.Int64 : Return _r.GetInt64(ordinal)
                    Case TypeCode.Decimal : Return _r.GetDecimal(ordinal)
                    Case TypeCode.Double : Return _r.GetDouble(ordinal)
                    Case TypeCode.DateTime : Return _r.GetDateTime(ordinal)
                    Case Else : Return _r.GetValue(ordinal)
                End Select
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                Return DBNull.Value
            End Try
        End Function

        Public Overrides Function GetValues(values() As Object) As Integer
            Dim n = Math.Min(values.Length, FieldCount)
            For i = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return TypeOf GetValue(ordinal) Is DBNull
        End Function

        ''' <summary>
        ''' These typed getters convert with the Visual Basic conversion functions, so GetInt32 on a
        ''' Double value gives it rounded and GetString on a number gives its text, while
        ''' OleDbDataReader does no conversion and throws InvalidCastException when the value is not
        ''' already of the type asked for.
        ''' </summary>
        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            Return CBool(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return CByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return CChar(GetValue(ordinal))
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As Date
            Return CDate(GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return CDec(GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return CDbl(GetValue(ordinal))
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return CSng(GetValue(ordinal))
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return _r.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return CShort(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return CInt(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return CLng(GetValue(ordinal))
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            Return CStr(GetValue(ordinal))
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer() As Byte, bufferOffset As Integer, length As Integer) As Long
            Return _r.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer() As Char, bufferOffset As Integer, length As Integer) As Long
            Return _r.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function
    End Class

End Namespace
