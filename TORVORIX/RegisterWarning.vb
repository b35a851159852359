' Counts the rows in tblOrders when the form loads and shows a trial-limit message once that count
' passes 26. The count is kept in intNumOfTrans, which both close paths check again: past 26 they
' set blnKillApp and open a Main form modally. The register button opens RegisterSoftware modally
' and then closes this form.
Partial Public Class RegisterWarning

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Stays 0 if the load query throws, so the close paths then skip the blnKillApp branch.
    ''' </summary>
    Private intNumOfTrans As Integer = 0
    Private Sub RegisterWarning_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            dbconn.Open()
            DbCommand.CommandText = "SELECT * FROM tblOrders"
            DbCommand.Connection = dbconn
            DbReader = DbCommand.ExecuteReader
            If DbReader.HasRows = True Then
                ' Counts rows by reading through the whole result, so 27 orders give 27.
                While DbReader.Read = True
                    intNumOfTrans += 1
                End While
            End If
            dbconn.Close()
            DbReader.Close()

            ' For example, 26 rows show no message, while 27 rows show it.
            If intNumOfTrans > 26 Then
                MessageBox.Show("You have exceed the 25 transaction limit for this trial version.  You must register this program to contnue use.")
            End If
        Catch ex As Exception
            dbconn.Close()
            DbReader.Close()
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub RegisterSoftware_Close(ByVal sender As System.Object, ByVal e As EventArgs) Handles MyBase.Closed
        If intNumOfTrans > 26 Then
            blnKillApp = True
            Dim frmMain As New Main
            frmMain.ShowDialog()
        End If
    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        Dim frmReg As New RegisterSoftware
        frmReg.ShowDialog()
        ' ShowDialog returns only after RegisterSoftware closes, so disposal and closing this form
        ' wait for the user to leave it.
        frmReg.Dispose()
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If intNumOfTrans > 26 Then
            blnKillApp = True
            Dim frmMain As New Main
            frmMain.ShowDialog()
        End If
        Me.Close()
    End Sub

    Private Sub lnkSalesSupport_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSalesSupport.LinkClicked
        Try
            ' Opens the default mail client through the mailto scheme.
            System.Diagnostics.Process.Start("mailto:sales@vendor.example?Subject=EZ Retail POS Sales")
        Catch ex As Exception
            ' Shows the Err number and description run together with no separator.
            MessageBox.Show(Err.Number & Err.Description)
        End Try

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://www.vendor.example/download.asp")
    End Sub
End Class
