' Stand-in for the Jet OLE DB provider (System.Data.OleDb), which Mono does not implement: the
' work is handed to SQLite through Mono.Data.Sqlite. Access SQL is translated on the way: see
' ToSqlite.
Imports System.Data.Common
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbCommand
        Inherits DbCommand

        ''' <summary>The one text form dates are stored and compared in.</summary>
        Friend Const DateFormat As String = "yyyy-MM-dd HH:mm:ss"

        Private _conn As OleDbConnection
        Private ReadOnly _params As New OleDbParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            _conn = connection
        End Sub

        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource
        Protected Overrides Property DbTransaction As DbTransaction

        Public Shadows Property Connection As OleDbConnection
            Get
                Return _conn
            End Get
            Set(value As OleDbConnection)
                _conn = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _conn
            End Get
            Set(value As DbConnection)
                _conn = CType(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _params
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _params
            End Get
        End Property

        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using c = Build()
                Return c.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>First column of the first row; Nothing for a statement that returns no rows.</summary>
        Public Overrides Function ExecuteScalar() As Object
            Using r = ExecuteReader()
                Return If(r.Read(), r.GetValue(0), Nothing)
            End Using
        End Function

        ''' <summary>Runs the statement now; a statement that is not a query gives a reader with no rows.</summary>
        Public Shadows Function ExecuteReader() As OleDbDataReader
            Dim c = Build()
            Try
                Return New OleDbDataReader(c.ExecuteReader(), c, _conn)
            Catch
                c.Dispose()
                Throw
            End Try
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader()
        End Function

        ''' <summary>A SQLite command for the translated text, with the parameters bound in order as @p1, @p2 ...</summary>
        Private Function Build() As SqliteCommand
            If _conn Is Nothing OrElse _conn.Sqlite Is Nothing Then Throw New InvalidOperationException("The command needs an open connection.")
            Dim c As New SqliteCommand(ToSqlite(CommandText), _conn.Sqlite)
            For i = 0 To _params.Count - 1
                Dim v = _params(i).Value
                If TypeOf v Is Boolean Then
                    v = If(CBool(v), 1, 0)
                ElseIf TypeOf v Is Date Then
                    v = CDate(v).ToString(DateFormat, CultureInfo.InvariantCulture)
                ElseIf TypeOf v Is Decimal Then
                    v = CDbl(v)
                End If
                c.Parameters.AddWithValue("@p" & (i + 1), If(v, DBNull.Value))
            Next
            Return c
        End Function

        ''' <summary>
        ''' Access SQL to SQLite: ALTER TABLE t ALTER COLUMN does nothing; DELETE * FROM loses the *;
        ''' outside quotes and brackets, the words Yes/True become 1 and No/False 0, #date# literals
        ''' become quoted DateFormat text, and each ? becomes @p1, @p2 ... in order.
        ''' </summary>
        Friend Shared Function ToSqlite(sql As String) As String
            Dim s = If(sql, "").Trim()
            If Regex.IsMatch(s, "^ALTER\s+TABLE\s+\S+\s+ALTER\s", RegexOptions.IgnoreCase) Then Return "SELECT 1 WHERE 0"
            s = Regex.Replace(s, "^DELETE\s+\*\s*FROM\b", "DELETE FROM", RegexOptions.IgnoreCase)
            Dim b As New StringBuilder()
            Dim n = 0, i = 0
            While i < s.Length
                Dim ch = s(i), j = i + 1
                If ch = "'"c OrElse ch = """"c OrElse ch = "["c Then
                    j = s.IndexOf(If(ch = "["c, "]"c, ch), i + 1) + 1
                    If j = 0 Then j = s.Length
                    b.Append(s, i, j - i)
                ElseIf ch = "#"c Then
                    j = s.IndexOf("#"c, i + 1) + 1
                    Dim text = s.Substring(i + 1, j - i - 2), d As Date
                    If Not Date.TryParse(text, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then d = Date.Parse(text, CultureInfo.CurrentCulture)
                    b.Append("'" & d.ToString(DateFormat, CultureInfo.InvariantCulture) & "'")
                ElseIf ch = "?"c Then
                    n += 1
                    b.Append("@p" & n)
                ElseIf Char.IsLetter(ch) OrElse ch = "_"c Then
                    While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "_"c)
                        j += 1
                    End While
                    Dim word = s.Substring(i, j - i)
                    Select Case word.ToUpperInvariant()
                        Case "YES", "TRUE" : word = "1"
                        Case "NO", "FALSE" : word = "0"
                    End Select
                    b.Append(word)
                Else
                    b.Append(ch)
                End If
                i = j
            End While
            Return b.ToString()
        End Function
    End Class

End Namespace
