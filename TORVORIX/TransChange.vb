Public Class TransChange

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub TransChange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Changed accepted
        decChange = decChange - decChange - decChange

        lblChangeAmt.Text = Format(decChange, "Currency").ToString

        blnTransComplete = True

    End Sub

    Private Sub btnPrintReceipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintReceipt.Click

        Me.Close()
    End Sub
End Class
