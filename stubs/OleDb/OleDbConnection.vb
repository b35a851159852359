' Stand-in for the Jet OLE DB provider (System.Data.OleDb), which Mono does not implement: the
' work is handed to SQLite through Mono.Data.Sqlite. Data Source names a SQLite file; a missing
' file is created by running pos.sql from the same folder.
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Inherits DbConnection

        Private _cs As String = ""
        Friend Sqlite As SqliteConnection
        Friend ReadOnly Readers As New List(Of OleDbDataReader)

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _cs
            End Get
            Set(value As String)
                ' Assigning while the connection is open is accepted here, unlike OleDbConnection,
                ' which throws InvalidOperationException while the connection is open.
                _cs = If(value, "")
            End Set
        End Property

        ''' <summary>The Data Source value of the connection string, as written.</summary>
        Public Overrides ReadOnly Property DataSource As String
            Get
                For Each part In _cs.Split(";"c)
                    Dim kv = part.Split(New Char() {"="c}, 2)
                    If kv.Length = 2 AndAlso kv(0).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then Return kv(1).Trim()
                Next
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                ' This stub gives an empty string whether open or closed, while OleDbConnection
                ' throws InvalidOperationException when closed and otherwise reports the
                ' provider's version.
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(Sqlite Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Public Overrides Sub Open()
            If Sqlite IsNot Nothing Then Throw New InvalidOperationException("The connection is already open.")
            Dim file = DataSource.Replace("\"c, "/"c)
            Dim isNew = Not IO.File.Exists(file)
            Dim c As New SqliteConnection("Data Source=" & file)
            c.Open()
            If isNew Then
                Try
                    Using cmd As New SqliteCommand(IO.File.ReadAllText(Path.Combine(Path.GetDirectoryName(file), "pos.sql")), c)
                        cmd.ExecuteNonQuery()
                    End Using
                Catch
                    c.Close()
                    IO.File.Delete(file)
                    Throw
                End Try
            End If
            Sqlite = c
        End Sub

        ''' <summary>Closes any reader still open on this connection, then the connection; harmless when closed.</summary>
        Public Overrides Sub Close()
            For Each r In Readers.ToArray()
                r.Close()
            Next
            If Sqlite IsNot Nothing Then Sqlite.Close()
            Sqlite = Nothing
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            If Sqlite Is Nothing Then Throw New InvalidOperationException("The connection is not open.")
            ' The isolation level is ignored here, while OleDbConnection passes it on to the
            ' provider.
            Return New OleDbTransaction(Me, Sqlite.BeginTransaction())
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function
    End Class

End Namespace
