Imports System.Data.SqlClient

Public Class CheckUpddates

    ''' <summary>
    ''' Check if a software update is available
    ''' </summary>
    ''' <param name="Product">name of the Software that will be controlled </param>
    ''' <param name="Version">Version of the Software</param>
    ''' <param name="CurrentVersion">number of the current Version use only the numers</param>
    Public Function Check(ByVal Product As String, ByVal Version As String, ByVal CurrentVersion As String) As String
        Dim cn As SqlConnection
        Dim mdr As SqlDataReader
        Try
            Dim cmd As SqlCommand
            Dim current As Double
            Dim actual As Double

            cn = New SqlConnection(System.Configuration.ConfigurationManager.ConnectionStrings("UpdateServer").ConnectionString)
            cmd = New SqlCommand("SELECT * FROM DB_127627.dbo.Software WHERE Product = @Product AND Version = @Version")
            cmd.Parameters.AddWithValue("@Product", If(Product, String.Empty))
            cmd.Parameters.AddWithValue("@Version", If(Version, String.Empty))
            cn.Open()
            cmd.Connection = cn
            mdr = cmd.ExecuteReader

            ' Only the first matching row is compared; no row means no update.
            If mdr.Read Then
                ' Versions compare as numbers, so "1.10" reads as 1.1 and counts as older than
                ' 1.2.
                actual = Convert.ToDouble(mdr("Nmbr"))
                ' Parsed with a point as the decimal separator, whatever the culture; non-numeric
                ' text throws and ends in "False".
                current = Convert.ToDouble(CurrentVersion, System.Globalization.CultureInfo.InvariantCulture)

                If (current < actual) Then
                    ' The String return type turns this into "True".
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If

        Catch ex As Exception
            ' Any connection, query or parse failure reports no update.
            Return False
        Finally
            If mdr IsNot Nothing Then mdr.Close()
            If cn IsNot Nothing Then cn.Close()
        End Try

    End Function
End Class
