''' <summary>
''' Looks up an order by the transaction number typed in and loads it into the owning Main form: its
''' line items, its customer details and its order total. All database work goes through the shared
''' dbconn, DbCommand and DbReader, which are reused for three queries in turn. The shared counter i
''' indexes list rows, and the shared blnTransfound flag records whether the order was found.
''' </summary>
Public Class TransFind

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub TransFind_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        Dim objMain As Main

        'Trap database errors
        Try

            'Declare object variable
            objMain = Me.Owner

            dbconn.Open()

            ' Doubling each single quote keeps input such as AB'1 inside the quoted literal as
            ' AB''1.
            Dim strTransNum As String = txtTransNum.Text.Replace("'", "''")

            'Check for transaction number
            DbCommand.CommandText = "SELECT * FROM tblOrderDetails INNER JOIN tblCustomer ON tblOrderDetails.Customer = tblCustomer.AccountNum WHERE Order_Id = '" & strTransNum & "'"

            'Link to connection
            DbCommand.Connection = dbconn
            DbReader = DbCommand.ExecuteReader()

            ' An order number with no matching rows takes the Else branch and leaves the Main form
            ' unchanged.
            If DbReader.HasRows Then

                ' Find each of the records in the tblOrderDetails
                ' datatable in the database table

                i = 0

                ' i counts from 0 and Items(i) is used as the row just added, so subitems attach
                ' correctly only when lstItems starts empty. For example, two order lines give
                ' rows 0 and 1, each with four subitems.
                Do While DbReader.Read()

                    objMain.lstItems.Items.Add(Convert.ToString(DbReader("ProdId")))

                    objMain.lstItems.Items(i).SubItems.Add(Convert.ToString(DbReader("Description")))
                    objMain.lstItems.Items(i).SubItems.Add(Convert.ToString(DbReader("QtyOrdered")))
                    objMain.lstItems.Items(i).SubItems.Add(Convert.ToString(DbReader("SalesPrice")))
                    objMain.lstItems.Items(i).SubItems.Add(Convert.ToString(DbReader("ExtPrice")))

                    i = i + 1
                Loop

                DbReader.Close()


                ' The same joined query runs again because the first reader is exhausted; the
                ' customer columns are read from the first joined row.
                DbCommand.CommandText = "SELECT * FROM tblOrderDetails INNER JOIN tblCustomer ON tblOrderDetails.Customer = tblCustomer.AccountNum WHERE Order_Id = '" & strTransNum & "'"

                'Link to connection
                DbCommand.Connection = dbconn
                DbReader = DbCommand.ExecuteReader()

                If DbReader.Read Then
                    'Get customer information and put in the form
                    objMain.txtAccountNum.Text = Convert.ToString(DbReader("AccountNum"))
                    objMain.txtAddress.Text = Convert.ToString(DbReader("Address"))
                    objMain.txtAddress2.Text = Convert.ToString(DbReader("Address2"))
                    objMain.txtCity.Text = Convert.ToString(DbReader("City"))
                    objMain.txtEmail.Text = Convert.ToString(DbReader("Email"))
                    objMain.txtName.Text = Convert.ToString(DbReader("Name"))
                    objMain.txtPhone.Text = Convert.ToString(DbReader("Phone"))
                    objMain.txtPhone2.Text = Convert.ToString(DbReader("Phone2"))
                    objMain.txtState.Text = Convert.ToString(DbReader("State"))
                    objMain.txtTaxID.Text = Convert.ToString(DbReader("TaxId"))
                    objMain.txtZip.Text = Convert.ToString(DbReader("Zip"))

                    objMain.lblTransNum.Text = Convert.ToString(DbReader("Order_Id"))

                    DbReader.Close()
                End If


                ' The total comes from tblOrders and is shown as currency text.
                DbCommand.CommandText = "SELECT * FROM tblOrders WHERE Order_Id = '" & strTransNum & "'"

                'Link to connection
                DbCommand.Connection = dbconn
                DbReader = DbCommand.ExecuteReader()


                If DbReader.Read Then
                    objMain.txtTotal.Text = Convert.ToString(Format(DbReader("Total"), "Currency"))
                End If
                DbReader.Close()

                ' A loaded transaction hides the checkout button.
                objMain.btnCheckout.Visible = False

                blnTransfound = True
            Else
                dbconn.Close()
                MessageBox.Show("Transaction not found")
                blnTransfound = False
            End If

        Catch ex1 As Exception
            ' If the database call fails, an error message is shown and blnTransfound keeps its
            ' earlier value.
            dbconn.Close()
            MessageBox.Show("Problem accessing the database.  Please contact customer support with the folowing message" & vbCrLf & vbCrLf & ex1.Message)

        End Try

        dbconn.Close()
        ' The dialog closes in every path, whether the order was found, not found or failed.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Cancel closes the dialog without touching the Main form or blnTransfound.
    ''' </summary>
    Private Sub Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub
End Class
