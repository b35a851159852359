' Plain stand-in for the Crystal Reports engine: the connection details a report's tables are
' pointed at. They are only kept; the data always comes from the DataSet given to SetDataSource.
Namespace CrystalDecisions.Shared

    Public Class ConnectionInfo
        Public Property ServerName As String
    End Class

    Public Class TableLogOnInfo
        Public Property ConnectionInfo As New ConnectionInfo
    End Class

End Namespace
