' Closes this window when its proceed button is clicked, doing nothing else.
Option Strict Off
Option Explicit On 
Public Class UpdateAvailable

    Private Sub btnProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProceed.Click
        ' Closing is the button's only effect; no other work happens here.
        Me.Close()
    End Sub
End Class
