''' <summary>The sale on the main screen, Checkout's payments and the screens that fill Main.</summary>
Public Class SaleTests

    ''' <summary>Opens Main as Module1 does after sign-in, on a tax rate of 10%.</summary>
    Friend Shared Function OpenMain() As Main
        ' Written before Main is created and shown, so the totals asserted in these tests assume
        ' 10% tax on taxable items: two balls at 2.50 give 5.00 plus 0.50 tax.
        Db.Exec("UPDATE tblSettings SET TaxRate = '0.10'")
        Dim frm As New Main
        frm.Show()
        Return frm
    End Function

    ''' <summary>
    ''' Drives Main the way a clerk does, so the real Add handler runs. Empty strings pass straight
    ''' through: the tests use them for a missing item number and for a blank quantity, which sells
    ''' one (book stock 5 becomes 4).
    ''' </summary>
    Friend Shared Sub AddItem(ByVal frm As Main, ByVal prodId As String, ByVal qty As String)
        frm.txtItemNum.Text = prodId
        frm.txtQty.Text = qty
        frm.btnAddItem.PerformClick()
    End Sub

    ''' <summary>Checks out with the amount tendered and the payment button given; TransChange's change is returned.</summary>
    Friend Shared Function Pay(ByVal frm As Main, ByVal tendered As String, ByVal button As String) As String
        ' Stays Nothing when TransChange never opens, for instance when the payment is refused.
        Dim change As String = Nothing
        ' Both actions are queued before the checkout click. Ui's timer hands each one to the
        ' first visible form of its type, so they must already be waiting when Checkout and then
        ' TransChange open.
        Ui.OnForm(Of Checkout)(Sub(f)
                                   f.txtAmtTendered.Text = tendered
                                   ' The caption is matched with '&' removed, so callers pass the
                                   ' text a user sees, such as "Cash", "Visa", "Credit Account" or
                                   ' "Split Payment".
                                   Ui.Click(f, button)
                               End Sub)
        Ui.OnForm(Of TransChange)(Sub(f)
                                      ' Written inside the action and read after the click,
                                      ' through the captured local.
                                      change = f.lblChangeAmt.Text
                                      ' The first test reads the printed receipt back from
                                      ' ReceiptPrinter.txt in Db.Folder.
                                      f.btnPrintReceipt.PerformClick()
                                  End Sub)
        ' Runs the whole checkout. By the time it returns, the tests expect the sale to be
        ' recorded and Main to have moved to the next transaction number.
        frm.btnCheckout.PerformClick()
        Return change
    End Function

    <Fact>
    Public Sub CashSaleIsRecordedStockLoweredAndReceiptPrinted()
        ' Every test starts with this guard and stops at once when it returns True.
        If Remote.Elsewhere(Me) Then Return
        ' The arguments, as the asserts below read them, are ID, description, price, stock, and 1
        ' for taxable. The ball is taxed; the book, with 0, is not.
        Db.AddProduct("100", "Ball", 2.5D, 10, 1)
        Db.AddProduct("200", "Book", 10D, 5, 0)
        Dim change As String = Nothing
        Ui.Run(Sub()
                   Dim frm = OpenMain()
                   ' A new database has no orders, so the first transaction is 1; after the sale
                   ' it is 2.
                   Assert.Equal("1", frm.lblTransNum.Text)
                   AddItem(frm, "100", "2")
                   AddItem(frm, "200", "")
                   ' 2 x 2.50 taxable at 10% plus 10.00 untaxed
                   Assert.Equal("$15.50", frm.txtTotal.Text)
                   ' 15.50 owed and 20 tendered gives the $4.50 of change, which is checked once
                   ' the UI thread is done.
                   change = Pay(frm, "20", "Cash")
                   Assert.Equal("2", frm.lblTransNum.Text)
                   ' A finished sale empties the item list for the next one.
                   Assert.Empty(frm.lstItems.Items)
               End Sub)
        Assert.Equal("$4.50", change)
        ' Today's year, month number and month name are bound in order to @p0, @p1 and @p2. The
        ' total is the taxed 15.50, not the 15.00 of the lines.
        Assert.Equal(1L, Db.Scalar("SELECT COUNT(*) FROM tblOrders WHERE Order_Id = 1 AND Total = 15.5 AND PmtType = 'Cash' AND EmpId = 'admin' AND Voided = 0 AND Yr = @p0 AND Mo = @p1 AND MonthName = @p2", Date.Today.Year, Date.Today.Month, MonthName(Date.Today.Month)))
        Assert.Equal(2L, Db.Scalar("SELECT COUNT(*) FROM tblOrderDetails WHERE Order_Id = 1"))
        ' Extended price is quantity times price before tax: 2 x 2.50 = 5.00.
        Assert.Equal(5.0, Db.Scalar("SELECT ExtPrice FROM tblOrderDetails WHERE ProdId = '100'"))
        ' Stock falls by the quantity sold: 10 - 2 = 8 for the ball, and 5 - 1 = 4 for the book.
        Assert.Equal(8L, Db.Scalar("SELECT Qty FROM tblProduct WHERE ProdId = '100'"))
        Assert.Equal(4L, Db.Scalar("SELECT Qty FROM tblProduct WHERE ProdId = '200'"))
        ' The receipt lands in a text file named after the printer setting, in Db.Folder.
        Dim receipt As String = IO.File.ReadAllText(IO.Path.Combine(Db.Folder, "ReceiptPrinter.txt"))
        Assert.Contains("Ball", receipt)
        Assert.Contains("Book", receipt)
    End Sub

    <Fact>
    Public Sub SalesGoOnOnceTheClosedCheckoutAndItsMessageAreCollected()
        If Remote.Elsewhere(Me) Then Return
        Db.AddProduct("100", "Ball", 2.5D, 10, 1)
        Ui.Run(Sub()
                   Dim frm = OpenMain()
                   AddItem(frm, "100", "1")
                   ' Cash with nothing tendered raises the only message. The second click, with 5
                   ' tendered for a 2.75 sale, completes it.
                   Ui.OnForm(Of Checkout)(Sub(f)
                                              f.btnCash.PerformClick()
                                              f.txtAmtTendered.Text = "5"
                                              f.btnCash.PerformClick()
                                          End Sub)
                   Ui.OnForm(Of TransChange)(Sub(f) f.btnPrintReceipt.PerformClick())
                   frm.btnCheckout.PerformClick()
               End Sub)
        ' Ui.Run does not clear Messages, so this is checked before the second run adds to it.
        Assert.Equal({"Please enter amount tendered"}, Ui.Messages)
        ' Collecting twice, with finalizers run in between, lets the forms disposed at the end of
        ' the first run be reclaimed, along with anything their finalizers release. Ui holds
        ' handled forms only weakly, so it keeps none of them alive.
        For n As Integer = 1 To 2
            GC.Collect()
            GC.WaitForPendingFinalizers()
        Next
        ' A fresh Main after the collections must still complete a sale.
        Ui.Run(Sub()
                   Dim frm = OpenMain()
                   AddItem(frm, "100", "1")
                   Pay(frm, "5", "Cash")
               End Sub)
        ' One order comes from each run.
        Assert.Equal(2L, Db.Scalar("SELECT COUNT(*) FROM tblOrders"))
    End Sub

    <Fact>
    Public Sub ItemAndCheckoutMistakesAreRefused()
        If Remote.Elsewhere(Me) Then Return
        Db.AddProduct("100", "Ball", 2.5D, 10, 1)
        Ui.Run(Sub()
                   Dim frm = OpenMain()
                   ' Checkout on an empty sale gives the first message. The next two adds give the
                   ' item-number and not-found messages and leave the list empty.
                   frm.btnCheckout.PerformClick()
                   AddItem(frm, "", "1")
                   AddItem(frm, "999", "1")
                   Assert.Empty(frm.lstItems.Items)
                   AddItem(frm, "100", "1")
                   ' Not enough tendered: Checkout stays open, and is closed without a sale
                   Ui.OnForm(Of Checkout)(Sub(f)
                                              ' The non-numeric "ten" is reported as no amount
                                              ' tendered, the same message as a blank box.
                                              f.txtAmtTendered.Text = "ten"
                                              f.btnCheck.PerformClick()
                                              f.txtAmtTendered.Text = "1"
                                              ' 1 is below the 2.75 owed (2.50 plus 10% tax),
                                              ' hence the not-enough message.
                                              f.btnCash.PerformClick()
                                              f.Close()
                                          End Sub)
                   frm.btnCheckout.PerformClick()
               End Sub)
        ' Messages arrive in the order the steps raised them.
        Assert.Equal({"There are no items in this sale", "Please enter an item number", "Item not found in database", "Please enter amount tendered", "Not enough tendered to complete sale"}, Ui.Messages)
        Assert.Equal(0L, Db.Scalar("SELECT COUNT(*) FROM tblOrders"))
    End Sub

    <Fact>
    Public Sub CreditAccountSaleLowersTheCreditAndIsRefusedWithoutEnough()
        If Remote.Elsewhere(Me) Then Return
        Db.AddProduct("200", "Book", 10D, 5, 0)
        ' A credit of 15 covers one 10.00 book but not two. Taxable 1 adds nothing here because
        ' the book itself is untaxed.
        Db.Exec("INSERT INTO tblCustomer (AccountNum, Name, Taxable, AvailableCredit) VALUES ('C1', 'Ann', 1, 15)")
        Ui.Run(Sub()
                   Dim frm = OpenMain()
                   frm.txtAccountNum.Text = "C1"
                   AddItem(frm, "200", "1")
                   ' The first sale charges 10 to the account, leaving 5.
                   Pay(frm, "10", "Credit Account")
                   frm.txtAccountNum.Text = "C1"
                   AddItem(frm, "200", "1")
                   ' The second 10.00 sale exceeds the 5 left, so Account is refused and Checkout
                   ' is closed without a sale.
                   Ui.OnForm(Of Checkout)(Sub(f)
                                              f.txtAmtTendered.Text = "10"
                                              f.btnAccount.PerformClick()
                                              f.Close()
                                          End Sub)
                   frm.btnCheckout.PerformClick()
               End Sub)
        Assert.Equal(5.0, Db.Scalar("SELECT AvailableCredit FROM tblCustomer"))
        ' The payment type is stored as "Account", not as the button's caption.
        Assert.Equal("Account", Db.Scalar("SELECT PmtType FROM tblOrders"))
        Assert.Equal(1L, Db.Scalar("SELECT COUNT(*) FROM tblOrders"))
        ' The refusal is the last message; only its start is fixed.
        Assert.StartsWith("Customer does not have enough available credit", Ui.Messages.Last())
    End Sub

    <Fact>
    Public Sub CardAndSplitPaymentsAreRecorded()
        If Remote.Elsewhere(Me) Then Return
        Db.AddProduct("200", "Book", 10D, 5, 0)
        Ui.Run(Sub()
                   Dim frm = OpenMain()
                   AddItem(frm, "200", "1")
                   ' Queued before Pay so it waits for the auth-code screen that the Visa payment
                   ' brings up. Ok with an empty code is refused first, which is Messages(0)
                   ' below.
                   Ui.OnForm(Of CreditAuthCode)(Sub(f)
                                                    f.btnOk.PerformClick()
                                                    f.txtAuthCode.Text = "A123"
                                                    f.btnOk.PerformClick()
                                                End Sub)
                   Pay(frm, "10", "Visa")
                   ' Three books make 30.00, which the split below covers as 10 + 20.
                   AddItem(frm, "200", "3")
                   ' Queued ahead of Pay, for the split screen that the Split Payment choice
                   ' brings up.
                   Ui.OnForm(Of SplitPmt)(Sub(f)
                                              ' Amounts part typed, then one with its dollar sign
                                              f.txtPmt1.Text = "."
                                              f.txtPmt2.Text = "-"
                                              f.txtPmt1.Text = "$10"
                                              f.txtPmt2.Text = "20"
                                              f.btnOk.PerformClick()
                                              ' OK with amounts but no payment types chosen is
                                              ' refused.
                                              Assert.Equal("Please select both payment types", Ui.Messages.Last())
                                              f.cmbType1.SelectedIndex = 0
                                              f.cmbType2.SelectedIndex = 1
                                              f.btnOk.PerformClick()
                                          End Sub)
                   ' Nothing is tendered here; the amounts come from the split screen.
                   Pay(frm, "", "Split Payment")
               End Sub)
        Assert.Equal("Please enter the authorization code", Ui.Messages(0))
        Assert.Equal("A123", Db.Scalar("SELECT AuthNumber FROM tblOrders WHERE Order_Id = 1"))
        Assert.Equal("Visa", Db.Scalar("SELECT PmtType FROM tblOrders WHERE Order_Id = 1"))
        Assert.Equal("Split", Db.Scalar("SELECT PmtType FROM tblOrders WHERE Order_Id = 2"))
        ' A split order stores an empty authorization number, not NULL.
        Assert.Equal("", Db.Scalar("SELECT AuthNumber FROM tblOrders WHERE Order_Id = 2"))
    End Sub

    <Fact>
    Public Sub FindItemCustomerListAndTransFindFillMain()
        If Remote.Elsewhere(Me) Then Return
        Db.AddProduct("100", "Ball", 2.5D, 10, 1)
        ' Ann is tax-exempt, with a tax ID and a city; Bob is taxable, with neither.
        Db.Exec("INSERT INTO tblCustomer (AccountNum, Name, City, TaxId, Taxable, AvailableCredit) VALUES ('C1', 'Ann', 'Springfield', 'T-9', 0, 0)")
        Db.Exec("INSERT INTO tblCustomer (AccountNum, Name, Taxable, AvailableCredit) VALUES ('D2', 'Bob', 1, 0)")
        Ui.Run(Sub()
                   Dim frm = OpenMain()
                   ' A taxable customer ticks the taxable box, and one with no tax ID is warned of
                   frm.chkTaxable.Checked = False
                   Ui.OnForm(Of CustomerList)(Sub(f)
                                                  ' Typing a name filters the list down to Bob before
                                                  ' row 0 is picked.
                                                  f.txtName.Text = "Bob"
                                                  f.lstCustomer.Items(0).Selected = True
                                                  f.btnSelect.PerformClick()
                                              End Sub)
                   frm.mnuCustomers.PerformClick()
                   Assert.True(frm.chkTaxable.Checked)
                   Ui.OnForm(Of CustomerList)(Sub(f)
                                                  f.txtName.Text = "An"
                                                  Assert.Equal(1, f.lstCustomer.Items.Count)
                                                  ' An account prefix lists by account alone: with
                                                  ' "An" still in the name box, row 0 is Bob, account
                                                  ' D2.
                                                  f.txtAccountNum.Text = "D"
                                                  Assert.Equal("Bob", f.lstCustomer.Items(0).SubItems(1).Text)
                                                  ' After clearing, row 0 is Ann, as the city and
                                                  ' taxable asserts after the pick confirm.
                                                  f.btnClearSearch.PerformClick()
                                                  f.lstCustomer.Items(0).Selected = True
                                                  f.btnSelect.PerformClick()
                                              End Sub)
                   frm.mnuCustomers.PerformClick()
                   Assert.Equal("Springfield", frm.txtCity.Text)
                   Assert.False(frm.chkTaxable.Checked)
                   Ui.OnForm(Of FindItem)(Sub(f)
                                              ' Row 0 is the only product, the ball; two of them
                                              ' are added at 2.50 each.
                                              f.lstPlu.Items(0).Selected = True
                                              f.txtQty.Text = "2"
                                              f.btnAddItem.PerformClick()
                                          End Sub)
                   frm.mnuFindItem.PerformClick()
                   ' The tax-exempt customer pays no tax on the taxable ball
                   Assert.Equal("$5.00", frm.txtTotal.Text)
                   Pay(frm, "5", "Cash")
                   ' Recalls transaction 1 into Main: its lines, its customer and its total.
                   Ui.OnForm(Of TransFind)(Sub(f)
                                               f.txtTransNum.Text = "1"
                                               f.btnOk.PerformClick()
                                           End Sub)
                   frm.mnuFindTrans.PerformClick()
                   ' The columns are product ID, description, quantity, price and extended price,
                   ' as plain text.
                   Assert.Equal({"100", "Ball", "2", "2.5", "5"}, frm.lstItems.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text).ToArray())
                   Assert.Equal("Ann", frm.txtName.Text)
                   Assert.Equal("$5.00", frm.txtTotal.Text)
                   ' A recalled sale hides Checkout; New Sale brings it back and moves on to
                   ' transaction 2.
                   Assert.False(frm.btnCheckout.Visible)
                   frm.mnuNewSale.PerformClick()
                   Assert.True(frm.btnCheckout.Visible)
                   Assert.Equal("2", frm.lblTransNum.Text)
               End Sub)
        ' The only message is the warning for Bob, who has no tax ID.
        Assert.Equal({"Tax ID number not on file"}, Ui.Messages)
    End Sub

    <Fact>
    Public Sub CustomerAddsANewAccountAndRefusesATakenOne()
        If Remote.Elsewhere(Me) Then Return
        Ui.Run(Sub()
                   Dim frm As New Customer
                   frm.Show()
                   frm.txtAccountNum.Text = "C1"
                   frm.txtName.Text = "Ann"
                   frm.txtCredit.Text = "50"
                   ' Unchecked, with no tax ID typed, the row is stored with Taxable 0 and TaxId
                   ' NULL.
                   frm.chkTaxable.Checked = False
                   frm.btnAdd.PerformClick()
                   frm = New Customer
                   frm.Show()
                   frm.txtAccountNum.Text = "C1"
                   ' A second form with the taken account number is refused and stays open.
                   frm.btnAdd.PerformClick()
                   Assert.True(frm.Visible)
               End Sub)
        Assert.Equal({"Customer added successfully", "Account number already exists.  Please enter a different account number"}, Ui.Messages)
        Assert.Equal(1L, Db.Scalar("SELECT COUNT(*) FROM tblCustomer WHERE Name = 'Ann' AND Taxable = 0 AND AvailableCredit = 50 AND TaxId IS NULL"))
    End Sub
End Class
