''' <summary>
''' Shown by Module1.main while the program starts.
''' </summary>
Partial Public Class Splash

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub Splash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblVersion.Text = "Version " & strCurrentVersion
    End Sub
End Class
