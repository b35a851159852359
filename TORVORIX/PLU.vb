' Looks up one product by the code in the item text box and copies its ID, description, price and
' quantity into variables declared outside this class. It then shows the PluPrice dialog, which
' reads those variables, and closes itself afterwards. Each path closes the shared connection so
' the next lookup can open it again.
Imports System.Data.OleDb

Public Class PLU
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private Sub txtItemNum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemNum.TextChanged
        ' Entering exactly 13 characters starts the lookup without pressing OK; other lengths wait
        ' for a click.
        If txtItemNum.Text.Length = 13 Then
            btnOk.PerformClick()
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            dbconn.Open()
            Dim dbCommand As New OleDbCommand("SELECT * FROM tblProduct WHERE ProdId = ?", dbconn)
            ' OleDb binds parameters by position, so this value fills the single placeholder
            ' whatever its name.
            dbCommand.Parameters.AddWithValue("?", txtItemNum.Text)
            Dim dbReader As OleDbDataReader

            dbReader = dbCommand.ExecuteReader()
            If dbReader.Read() Then
                strItemNum = dbReader("ProdId")
                strItemDesc = dbReader("Description")
                decPluPrice = dbReader("Price")
                decQty = dbReader("Qty")

                ' The connection is closed before the modal dialog opens, so it is not held open
                ' while the dialog is showing.
                dbconn.Close()
                dbCommand.Dispose()
                dbReader.Close()
                Dim fPluPrice As New PluPrice
                fPluPrice.ShowDialog()
                fPluPrice.Dispose()
                ' This form closes only after the dialog returns.
                Me.Close()
            Else
                MessageBox.Show("Item not found in database")
                dbconn.Close()
                dbCommand.Dispose()
                dbReader.Close()
            End If
        Catch ex As Exception
            ' A failed query or an empty field leaves the shared connection closed for the next lookup.
            MessageBox.Show(ex.Message)
            dbconn.Close()
        End Try
    End Sub
End Class
