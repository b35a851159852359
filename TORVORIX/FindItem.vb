''' <summary>
''' Lets the user pick a product from a list filled from tblProduct, then passes its item number and
''' quantity to the owning Main form and clicks Main's add button. Loading reads every product row,
''' sorted by category then product id, into lstPlu, using the shared counter gshrItemLookupIndex as
''' the row index. The form needs a Main instance as Owner, since adding casts Owner to Main.
''' </summary>
Public Class FindItem

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub FindItem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim CmdSqlP As OleDb.OleDbCommand
        Dim ReaderP As OleDb.OleDbDataReader

        ' Subitems are attached through this index, so it must match the row just added, counting
        ' from an empty list.
        gshrItemLookupIndex = 0     'Reset this varaiable to the start

        Try
            dbconn.Open()

            'Get the plu list information
            CmdSqlP = New OleDb.OleDbCommand("SELECT * FROM tblProduct ORDER BY Category, ProdId", dbconn)
            ReaderP = CmdSqlP.ExecuteReader
            Do While ReaderP.Read
                lstPlu.Items.Add(ReaderP("ProdId"))
                lstPlu.Items(gshrItemLookupIndex).SubItems.Add(ReaderP("Description"))
                lstPlu.Items(gshrItemLookupIndex).SubItems.Add(ReaderP("Price"))
                lstPlu.Items(gshrItemLookupIndex).SubItems.Add(ReaderP("Qty"))
                lstPlu.Items(gshrItemLookupIndex).SubItems.Add(ReaderP("Category"))
                lstPlu.Items(gshrItemLookupIndex).SubItems.Add(ReaderP("Department"))

                gshrItemLookupIndex = gshrItemLookupIndex + 1
            Loop

            dbconn.Close()
            CmdSqlP.Dispose()
            ReaderP.Close()
        Catch ex As Exception
            ' Rows read before the failure stay in the list.
            MessageBox.Show(ex.Message)
            dbconn.Close()
        End Try
    End Sub

    Private Sub btnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddItem.Click
        If lstPlu.SelectedItems.Count > 0 Then
            Dim m As Main = CType(Me.Owner, Main)
            ' Items(0).Index is 0, so this reads the ProdId of the first selected row.
            m.txtItemNum.Text = lstPlu.SelectedItems.Item(lstPlu.Items.Item(0).Index).Text
            m.txtQty.Text = Me.txtQty.Text
            ' Main's add handler reads the two text boxes, so both are filled before the click.
            m.btnAddItem.PerformClick()
            Me.Close()
        Else
            MessageBox.Show("Please select an item from the listbox")
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
