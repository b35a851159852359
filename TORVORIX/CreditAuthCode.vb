''' <summary>
''' Checkout shows this dialog for card payments; the code is kept in strAuthNumber.
''' </summary>
Partial Public Class CreditAuthCode

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If txtAuthCode.Text = "" Then
            MessageBox.Show("Please enter the authorization code")
            txtAuthCode.Select()
        Else
            strAuthNumber = txtAuthCode.Text
            Me.Close()
        End If
    End Sub
End Class
