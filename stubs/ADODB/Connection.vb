' Stand-in for the ADODB COM library: a Connection that hands each statement on to the
' System.Data.OleDb stand-in. A failing statement, such as adding a column that already exists,
' throws.
Namespace Global.ADODB

    Public Class Connection
        Private ReadOnly _conn As New Global.System.Data.OleDb.OleDbConnection()

        Public Property ConnectionString As String

        Public Sub Open()
            _conn.ConnectionString = ConnectionString
            _conn.Open()
        End Sub

        Public Sub Execute(sql As String)
            Using cmd As New Global.System.Data.OleDb.OleDbCommand(sql, _conn)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        ''' <summary>Harmless when not open.</summary>
        Public Sub Close()
            _conn.Close()
        End Sub
    End Class

End Namespace
