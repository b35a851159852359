Public Class InitialInvNum

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Stores a voided placeholder order just below the entered number before the dialog closes.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Empty, non-numeric or out-of-range text is caught here, before the conversion below.
        If Not Integer.TryParse(txtInvNum.Text, Nothing) Then
            MessageBox.Show("You must enter a valid invoice number")
            txtInvNum.Select()
        Else
            Try
                'Trying to open
                intTransId = Convert.ToInt32(txtInvNum.Text)

                dbconn.Open()
                ' The placeholder sits one below the entered number: entering 1000 stores Order_Id
                ' 999.
                Dim DbCmd As New OleDb.OleDbCommand("INSERT INTO tblOrders (Order_Id, AccountNum) VALUES ('" & (intTransId - 1) & "','InitialInvoice')", dbconn)
                Dim Reader As OleDb.OleDbDataReader = DbCmd.ExecuteScalar
                DbCmd.Dispose()
                DbCmd.CommandText = "UPDATE tblOrders SET Voided = true WHERE Order_Id = '" & (intTransId - 1) & "'"
                DbCmd.Connection = dbconn
                DbReader = DbCmd.ExecuteScalar
                dbconn.Close()
                Me.Close()
            Catch ex As Exception
                dbconn.Close()
                MessageBox.Show("Problem acessing the database.  Please contact technical support with the following message" & vbCrLf & vbCrLf & ex.Message)
                ' Any database failure clears CoSet, where the database can still be opened, and exits the app.
                Try
                    dbconn.Open()
                    Dim dbCmd As New OleDb.OleDbCommand("UPDATE tblSettings SET CoSet = No", dbconn)
                    Dim dbReader As OleDb.OleDbDataReader = dbCmd.ExecuteScalar
                    dbCmd.Dispose()
                Catch
                End Try
                dbconn.Close()
                Application.Exit()
            End Try
        End If
        dbconn.Close()
    End Sub
End Class
