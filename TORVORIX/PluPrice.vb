Public Class PluPrice
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' Shows the shared values the lookup form sets before opening this dialog; sub-items follow
    ''' the column order Item#, Description, Price, Qty.
    ''' </summary>
    Private Sub PluPrice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lstPlu.Items.Add(strItemNum)
        lstPlu.Items(0).SubItems.Add(strItemDesc)
        lstPlu.Items(0).SubItems.Add(decPluPrice)
        lstPlu.Items(0).SubItems.Add(decQty)
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Close()
    End Sub
End Class
