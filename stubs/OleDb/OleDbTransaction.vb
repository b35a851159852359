' Stand-in for the Jet OLE DB provider (System.Data.OleDb), which Mono does not implement: a
' transaction on the connection's SQLite file. Closing the connection before Commit rolls it back.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbTransaction
        Inherits DbTransaction

        Private ReadOnly _conn As OleDbConnection
        Private ReadOnly _trans As SqliteTransaction

        Friend Sub New(connection As OleDbConnection, transaction As SqliteTransaction)
            _conn = connection
            _trans = transaction
        End Sub

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return _conn
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return _trans.IsolationLevel
            End Get
        End Property

        Public Overrides Sub Commit()
            _trans.Commit()
        End Sub

        Public Overrides Sub Rollback()
            _trans.Rollback()
        End Sub
    End Class

End Namespace
