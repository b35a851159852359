Imports System.Data.OleDb

''' <summary>
''' The sale screen and the menu that opens every other screen. The sale's lines are kept in
''' Module1's gshrProdId, gshrItemPrice (extended price) and gshrTax (tax at decTaxRate), up to
''' gshrIndex.
''' </summary>
Partial Public Class Main

    ''' <summary>
    ''' Only builds the designer's controls; the tax rate and the invoice number are loaded later,
    ''' in Main_Load.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' RegisterWarning opens this form with blnKillApp set once the trial limit is passed.
        If blnKillApp Then
            End
        End If
        ' The tax rate is read once here and kept in decTaxRate for every line added during this
        ' run. If the read fails, decTaxRate keeps whatever value it already had, and the screen
        ' still opens.
        Try
            dbconn.Open()
            DbCommand.Parameters.Clear()
            DbCommand.CommandText = "SELECT TaxRate FROM tblSettings"
            DbCommand.Connection = dbconn
            decTaxRate = Convert.ToDecimal(DbCommand.ExecuteScalar())
            dbconn.Close()
        Catch ex As Exception
            dbconn.Close()
            MessageBox.Show("Problem reading the tax rate.  Please verify your company settings" & vbCrLf & vbCrLf & ex.Message)
        End Try
        ' The invoice number is looked up after the tax rate, so a failed settings read does not
        ' stop the number from showing.
        GetNextTransId()
        ' Setting Checked raises CheckedChanged only if the value actually changes, so UpdateTotal
        ' runs here only when the box started unchecked.
        chkTaxable.Checked = True
    End Sub

    ''' <summary>
    ''' The next invoice number is one more than the highest Order_Id, 1 for an empty table.
    ''' </summary>
    Private Sub GetNextTransId()
        ' The connection is opened and closed inside this method, so it can be called again later,
        ' as mnuRestore_Click does after swapping the database file.
        Try
            dbconn.Open()
            DbCommand.Parameters.Clear()
            DbCommand.CommandText = "SELECT MAX(Order_Id) FROM tblOrders"
            DbCommand.Connection = dbconn
            Dim objMax As Object = DbCommand.ExecuteScalar()
            dbconn.Close()
            ' MAX over an empty table returns DBNull rather than Nothing, so the first sale gets
            ' number 1. With rows up to 41, the next number is 42.
            If objMax Is DBNull.Value Then
                intTransId = 1
            Else
                intTransId = Convert.ToInt32(objMax) + 1
            End If
        Catch ex As Exception
            dbconn.Close()
            MessageBox.Show("Problem accessing the database.  Please contact customer support with the following message" & vbCrLf & vbCrLf & ex.Message)
        End Try
        ' The label is set even when the query fails, and then it shows whatever intTransId
        ' already held.
        lblTransNum.Text = Convert.ToString(intTransId)
    End Sub

    Private Sub btnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddItem.Click
        If txtItemNum.Text = "" Then
            MessageBox.Show("Please enter an item number")
            txtItemNum.Select()
            Exit Sub
        End If
        ' An empty quantity counts as one unit. Text that is not a number makes Convert.ToDecimal
        ' throw, and the Catch below reports it.
        If txtQty.Text = "" Then txtQty.Text = "1"

        Try
            dbconn.Open()
            ' OleDb binds each ? by the order in which parameters are added, not by name. The
            ' "@ProdId" name is only a label.
            Dim cmd As New OleDbCommand("SELECT * FROM tblProduct WHERE ProdId = ?", dbconn)
            cmd.Parameters.AddWithValue("@ProdId", txtItemNum.Text)
            Dim reader As OleDbDataReader = cmd.ExecuteReader()
            ' A product that is not found leaves the arrays, gshrIndex and the list untouched.
            If reader.Read() Then
                Dim decPrice As Decimal = Convert.ToDecimal(reader("Price"))
                decQty = Convert.ToDecimal(txtQty.Text)
                gshrProdId(gshrIndex) = Convert.ToString(reader("ProdId"))
                ' The extended price is stored, not the unit price. For example, 3 at 2.50 stores
                ' 7.50.
                gshrItemPrice(gshrIndex) = decPrice * decQty
                ' Any non-zero Taxable value counts as taxable. Line tax is kept unrounded: 7.50
                ' at a rate of 0.07 stores 0.525.
                If Convert.ToInt32(reader("Taxable")) <> 0 Then
                    gshrTax(gshrIndex) = gshrItemPrice(gshrIndex) * decTaxRate
                Else
                    gshrTax(gshrIndex) = 0
                End If

                ' The list row and array slot gshrIndex are filled together. Row i of lstItems
                ' therefore always matches index i of the arrays, and ClearSale keeps them matched
                ' by emptying both.
                Dim item As ListViewItem = lstItems.Items.Add(gshrProdId(gshrIndex))
                item.SubItems.Add(Convert.ToString(reader("Description")))
                item.SubItems.Add(Convert.ToString(decQty))
                item.SubItems.Add(Format(decPrice, "Currency"))
                item.SubItems.Add(Format(gshrItemPrice(gshrIndex), "Currency"))
                ' gshrIndex is advanced only after the slot is fully written, so UpdateTotal sums
                ' exactly the finished lines.
                gshrIndex += 1
                UpdateTotal()

                ' The inputs are cleared only on success, so an unknown item number stays on
                ' screen to be corrected.
                txtItemNum.Clear()
                txtQty.Clear()
            Else
                MessageBox.Show("Item not found in database")
            End If
            dbconn.Close()
        Catch ex As Exception
            dbconn.Close()
            MessageBox.Show("Problem adding the item.  Please contact customer support with the following message" & vbCrLf & vbCrLf & ex.Message)
        End Try
        txtItemNum.Select()
    End Sub

    ''' <summary>
    ''' Subtotal plus the lines' tax, the tax only while the customer is taxable.
    ''' </summary>
    Private Sub UpdateTotal()
        decSubtotal = 0
        decTax = 0
        ' The totals are rebuilt from the arrays on every call rather than adjusted one line at a
        ' time. This lets the taxable box and ClearSale simply call it again.
        For shrindex = 0 To gshrIndex - 1
            decSubtotal += gshrItemPrice(shrindex)
            decTax += gshrTax(shrindex)
        Next
        ' Line tax is always kept in gshrTax, so checking the box again restores the tax without
        ' looking the products up again.
        If Not chkTaxable.Checked Then decTax = 0
        ' Tax is rounded once, on the sum, using the default banker's rounding of Math.Round. For
        ' example, 0.525 becomes 0.52, while two lines of 0.525 sum to 1.05.
        decTax = Math.Round(decTax, 2)
        txtTotal.Text = Format(decSubtotal + decTax, "Currency")
    End Sub

    Private Sub chkTaxable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTaxable.CheckedChanged
        UpdateTotal()
    End Sub

    Private Sub btnCheckout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckout.Click
        If lstItems.Items.Count = 0 Then
            MessageBox.Show("There are no items in this sale")
            Exit Sub
        End If
        ' The total is read back from the formatted text that UpdateTotal wrote, and is handed to
        ' Checkout together with strCustomer through shared variables.
        dblTransTotal = CDbl(txtTotal.Text)
        strCustomer = txtAccountNum.Text

        Dim frmCheckout As New Checkout
        frmCheckout.ShowDialog()
        frmCheckout.Dispose()

        ' Checkout reports success through blnTransComplete. The sale is written before the
        ' receipt is printed because PrintReceipt reads its lines back from tblOrderDetails.
        If blnTransComplete Then
            RecordSale()
            PrintReceipt()
            ClearSale()
            ' The next number is advanced locally instead of re-reading MAX(Order_Id). It matches
            ' the database only while this program is the one adding orders.
            intTransId += 1
            lblTransNum.Text = Convert.ToString(intTransId)
            ' The flag and the payment strings are reset so that the next sale's checkout starts
            ' clean.
            blnTransComplete = False
            strPmtMethod = ""
            strAuthNumber = ""
        End If
    End Sub

    ''' <summary>
    ''' Stores the order, its lines and the lower stock under intTransId.
    ''' </summary>
    Private Sub RecordSale()
        Try
            dbconn.Open()
            ' The order row takes its total from txtTotal, so it includes tax only when the box
            ' was checked at checkout.
            Dim cmd As New OleDbCommand("INSERT INTO tblOrders (Order_Id, AccountNum, Total, PmtType, AuthNumber, EmpId, Timestamp, MonthName, Mo, Yr, Voided) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", dbconn)
            cmd.Parameters.AddWithValue("@Order_Id", intTransId)
            cmd.Parameters.AddWithValue("@AccountNum", txtAccountNum.Text)
            cmd.Parameters.AddWithValue("@Total", CDec(txtTotal.Text))
            cmd.Parameters.AddWithValue("@PmtType", strPmtType)
            cmd.Parameters.AddWithValue("@AuthNumber", strAuthNumber)
            cmd.Parameters.AddWithValue("@EmpId", strEmpID)
            cmd.Parameters.AddWithValue("@Timestamp", Date.Today)
            cmd.Parameters.AddWithValue("@MonthName", strMonthName)
            cmd.Parameters.AddWithValue("@Mo", Date.Today.Month)
            cmd.Parameters.AddWithValue("@Yr", Date.Today.Year)
            cmd.Parameters.AddWithValue("@Voided", False)
            cmd.ExecuteNonQuery()

            ' The detail rows come from the list's text columns, not the arrays. The price columns
            ' hold currency-formatted text that CDec parses back.
            For Each item As ListViewItem In lstItems.Items
                ' The command text and parameters are replaced before each statement, so one
                ' command object serves both the insert and the stock update.
                cmd.CommandText = "INSERT INTO tblOrderDetails (Order_Id, ProdId, Description, QtyOrdered, SalesPrice, ExtPrice, Customer) VALUES (?, ?, ?, ?, ?, ?, ?)"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@Order_Id", intTransId)
                cmd.Parameters.AddWithValue("@ProdId", item.Text)
                cmd.Parameters.AddWithValue("@Description", item.SubItems(1).Text)
                cmd.Parameters.AddWithValue("@QtyOrdered", CDec(item.SubItems(2).Text))
                cmd.Parameters.AddWithValue("@SalesPrice", CDec(item.SubItems(3).Text))
                cmd.Parameters.AddWithValue("@ExtPrice", CDec(item.SubItems(4).Text))
                cmd.Parameters.AddWithValue("@Customer", txtAccountNum.Text)
                cmd.ExecuteNonQuery()

                ' Stock is lowered by the quantity sold. There is no transaction, so a failure
                ' partway through leaves the earlier rows already written.
                cmd.CommandText = "UPDATE tblProduct SET Qty = Qty - ? WHERE ProdId = ?"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@Qty", CDec(item.SubItems(2).Text))
                cmd.Parameters.AddWithValue("@ProdId", item.Text)
                cmd.ExecuteNonQuery()
            Next
            cmd.Dispose()
            dbconn.Close()
        Catch ex As Exception
            dbconn.Close()
            MessageBox.Show("Problem recording the sale.  Please contact customer support with the following message" & vbCrLf & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub PrintReceipt()
        Try
            Dim dsReceipt As New DataSet()
            Dim daReceipt As New OleDbDataAdapter()
            ' This reads back the rows that RecordSale just wrote for the same intTransId. Fill
            ' opens and closes dbconn itself when it is closed.
            daReceipt.SelectCommand = New OleDbCommand("SELECT * FROM tblOrderDetails WHERE Order_Id = ?", dbconn)
            daReceipt.SelectCommand.Parameters.AddWithValue("@Order_Id", intTransId)
            daReceipt.Fill(dsReceipt, "tblOrderDetails")
            rptReceipt.SetDataSource(dsReceipt)
            ' The printer name and the copy count come from shared settings values.
            rptReceipt.PrintOptions.PrinterName = strPrinterName
            rptReceipt.PrintToPrinter(intPrintCopies, False, 0, 0)
        Catch ex As Exception
            MessageBox.Show("Problem printing the receipt.  Please check the receipt printer in your company settings" & vbCrLf & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub ClearSale()
        lstItems.Items.Clear()
        ' The whole arrays are cleared, not just up to gshrIndex, so no values from an earlier
        ' sale remain past the new index.
        Array.Clear(gshrProdId, 0, gshrProdId.Length)
        Array.Clear(gshrItemPrice, 0, gshrItemPrice.Length)
        Array.Clear(gshrTax, 0, gshrTax.Length)
        gshrIndex = 0
        ' Only the text boxes directly inside grpCustomer are blanked. Other controls in the group
        ' keep their values.
        For Each ctl As Control In grpCustomer.Controls
            If TypeOf ctl Is TextBox Then ctl.Text = ""
        Next
        chkTaxable.Checked = True
        txtItemNum.Clear()
        txtQty.Clear()
        ' The recalculation runs after gshrIndex returns to 0, so the total shows zero.
        UpdateTotal()
    End Sub

    Private Sub mnuNewSale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewSale.Click
        ClearSale()
        ' The checkout button is shown again and blnTransfound is reset, and intTransId is
        ' displayed again for the new sale.
        btnCheckout.Visible = True
        blnTransfound = False
        lblTransNum.Text = Convert.ToString(intTransId)
    End Sub

    Private Sub mnuFindTrans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFindTrans.Click
        ' TransFind adds its lines from the first row on, so the screen starts empty.
        ClearSale()
        Dim frmFind As New TransFind
        ' Passing Me makes this form the dialog's owner.
        frmFind.ShowDialog(Me)
        frmFind.Dispose()
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' One handler serves eight menu items. The final Else covers mnuRegister, so every other
    ''' sender not listed above also opens RegisterSoftware.
    ''' </summary>
    Private Sub mnuOpenForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCategories.Click, mnuDepartments.Click, mnuVendors.Click, mnuInventory.Click, mnuAddItem.Click, mnuEmployees.Click, mnuPriceCheck.Click, mnuRegister.Click
        Dim frm As Form
        If sender Is mnuCategories Then
            frm = New Categories
        ElseIf sender Is mnuDepartments Then
            frm = New Departments
        ElseIf sender Is mnuVendors Then
            frm = New Vendors
        ElseIf sender Is mnuInventory Then
            frm = New Inventory
        ElseIf sender Is mnuAddItem Then
            frm = New AddItem
        ElseIf sender Is mnuEmployees Then
            frm = New Employee
        ElseIf sender Is mnuPriceCheck Then
            frm = New PLU
        Else
            frm = New RegisterSoftware
        End If
        ' Each form is modal and disposed once it closes, so a new instance is built on every
        ' click.
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub mnuCustomers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustomers.Click
        Dim frmCustomers As New CustomerList
        frmCustomers.ShowDialog(Me)
        frmCustomers.Dispose()
    End Sub

    ''' <summary>
    ''' FindItem works with this form through the txtItemNum text box.
    ''' </summary>
    Private Sub mnuFindItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFindItem.Click
        Dim frmFindItem As New FindItem
        frmFindItem.ShowDialog(Me)
        frmFindItem.Dispose()
        ' Mono disables this form while FindItem is open, so FindItem's click on Add Item is lost
        ' there; the item it wrote into txtItemNum is added here.
        If txtItemNum.Text <> "" Then btnAddItem.PerformClick()
    End Sub

    Private Sub mnuSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSettings.Click
        Dim frmSettings As New Settings
        frmSettings.ShowDialog()
        frmSettings.Dispose()
        ' The first save asks for the starting invoice number.
        lblTransNum.Text = Convert.ToString(intTransId)
    End Sub

    Private Sub mnuSalesReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDaySales.Click, mnuWeekSales.Click, mnuMonthSales.Click, mnuYearSales.Click, mnuCustDaySales.Click, mnuCustWeekSales.Click, mnuCustMonthSales.Click, mnuCustYearSales.Click
        ' Customer reports need an account number on the sale screen, and it is handed to
        ' ReportView through strSelectedCustomer.
        If sender Is mnuCustDaySales Or sender Is mnuCustWeekSales Or sender Is mnuCustMonthSales Or sender Is mnuCustYearSales Then
            If txtAccountNum.Text = "" Then
                MessageBox.Show("Please select a customer first")
                Exit Sub
            End If
            strReportType = "Customer"
            strSelectedCustomer = txtAccountNum.Text
        Else
            strReportType = "Standard"
        End If
        blnProductReport = False
        ' Exactly one of the four period flags ends up true, matching the menu item that was
        ' clicked, whether or not it is a customer report.
        blnDay = sender Is mnuDaySales Or sender Is mnuCustDaySales
        blnWeek = sender Is mnuWeekSales Or sender Is mnuCustWeekSales
        blnMonth = sender Is mnuMonthSales Or sender Is mnuCustMonthSales
        blnYear = sender Is mnuYearSales Or sender Is mnuCustYearSales
        Dim frmReport As New ReportView
        frmReport.ShowDialog()
        frmReport.Dispose()
    End Sub

    Private Sub mnuInventoryReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvByProd.Click, mnuInvByCategory.Click, mnuInvByDepartment.Click
        ' ReportView tells inventory reports from sales reports by blnProductReport and picks the
        ' grouping from strReportType.
        blnProductReport = True
        If sender Is mnuInvByProd Then
            strReportType = "InvByProd"
        ElseIf sender Is mnuInvByCategory Then
            strReportType = "InvByCategory"
        Else
            strReportType = "InvByDepartment"
        End If
        Dim frmReport As New ReportView
        frmReport.ShowDialog()
        frmReport.Dispose()
    End Sub

    Private Sub mnuBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBackup.Click
        Dim dlgSave As New SaveFileDialog
        dlgSave.FileName = "pos_backup.mdb"
        dlgSave.InitialDirectory = Application.StartupPath
        If dlgSave.ShowDialog() = DialogResult.OK Then
            Try
                ' The shared connection is closed first so that pos.mdb is not held open while it
                ' is copied.
                dbconn.Close()
                ' Passing True lets the copy overwrite an existing file with the chosen name.
                System.IO.File.Copy(System.IO.Path.Combine(Application.StartupPath, "pos.mdb"), dlgSave.FileName, True)
                MessageBox.Show("Database backed up successfully")
            Catch ex As Exception
                MessageBox.Show("Problem backing up the database" & vbCrLf & vbCrLf & ex.Message)
            End Try
        End If
        dlgSave.Dispose()
    End Sub

    Private Sub mnuRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRestore.Click
        Dim dlgOpen As New OpenFileDialog
        dlgOpen.InitialDirectory = Application.StartupPath
        If dlgOpen.ShowDialog() = DialogResult.OK Then
            If MessageBox.Show("Restoring replaces all current data with the backup.  Continue?", "Restore Database", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                Try
                    dbconn.Close()
                    ' The backup overwrites pos.mdb in the program folder, which dbconn is
                    ' expected to open on its next use.
                    System.IO.File.Copy(dlgOpen.FileName, System.IO.Path.Combine(Application.StartupPath, "pos.mdb"), True)
                    MessageBox.Show("Database restored successfully")
                Catch ex As Exception
                    MessageBox.Show("Problem restoring the database" & vbCrLf & vbCrLf & ex.Message)
                End Try
                ' The next invoice number is re-read from the restored data, and this happens even
                ' if the copy failed.
                GetNextTransId()
            End If
        End If
        dlgOpen.Dispose()
    End Sub
End Class
