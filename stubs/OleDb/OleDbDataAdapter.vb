' Stand-in for the Jet OLE DB provider (System.Data.OleDb), which Mono does not implement: the
' work is handed to SQLite through Mono.Data.Sqlite. IDbDataAdapter is implemented again so that
' the base class's Fill uses the typed SelectCommand below.
Imports System.Data.Common

Namespace Global.System.Data.OleDb

    Public Class OleDbDataAdapter
        Inherits DbDataAdapter
        Implements IDbDataAdapter

        Public Sub New()
        End Sub

        Public Shadows Property SelectCommand As OleDbCommand

        Private Property SelectCommandOfInterface As IDbCommand Implements IDbDataAdapter.SelectCommand
            Get
                Return SelectCommand
            End Get
            Set(value As IDbCommand)
                SelectCommand = CType(value, OleDbCommand)
            End Set
        End Property
    End Class

End Namespace
