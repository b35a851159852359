''' <summary>The reports of Main's Reports menu, read from ReportView's viewer.</summary>
Public Class ReportTests

    ''' <summary>Opens a report from the menu; returns its title, then the given column of each row.</summary>
    Private Shared Function Open(ByVal item As ToolStripMenuItem, ByVal column As String) As String()
        Dim result As String() = Nothing
        ' The handler is registered before the menu click, so it reads the ReportView and closes
        ' it once the report opens; if no ReportView opens, result stays Nothing.
        Ui.OnForm(Of ReportView)(Sub(f)
                                     Dim grid = CType(f.crView.Controls("grdReport"), DataGridView)
                                     ' The first element is the report title, then the named
                                     ' column's value for each grid row, in the grid's order.
                                     result = {f.crView.Controls("lblTitle").Text}.Concat(grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(column).Value))).ToArray()
                                     f.Close()
                                 End Sub)
        item.PerformClick()
        Return result
    End Function

    ''' <summary>Orders 1 (Ann), 2 (Bob) and 3 (Ann, then voided), all today.</summary>
    Private Shared Function SellToAnnAndBob() As Main
        Db.AddProduct("100", "Ball", 2.5D, 10, 1)
        Db.Exec("INSERT INTO tblCustomer (AccountNum, Name, Taxable, AvailableCredit) VALUES ('C1', 'Ann', 1, 0), ('D2', 'Bob', 1, 0)")
        Dim frm = SaleTests.OpenMain()
        ' Each sale uses the account typed just before it, so orders 1, 2 and 3 go to C1, D2 and
        ' C1.
        For Each account In {"C1", "D2", "C1"}
            frm.txtAccountNum.Text = account
            SaleTests.AddItem(frm, "100", "1")
            SaleTests.Pay(frm, "5", "Cash")
        Next
        ' Order 3 is voided directly in the file after it was paid, so every report below must
        ' leave it out.
        Db.Exec("UPDATE tblOrders SET Voided = 1 WHERE Order_Id = @p0", 3)
        Return frm
    End Function

    ''' <summary>The message a week report shows on a Sunday, when it reports today only.</summary>
    Private Shared Function Sunday() As String()
        ' An empty array on any other day lets the message assertions hold whatever day the tests
        ' run.
        Return If(Date.Today.DayOfWeek = DayOfWeek.Sunday, {"Today is the first day of the week.  Only today's sales will be reported"}, {})
    End Function

    <Fact>
    Public Sub SalesReportsListTodaysOrdersButNotVoidedOnes()
        If Remote.Elsewhere(Me) Then Return
        Ui.Run(Sub()
                   Dim frm = SellToAnnAndBob()
                   ' Orders 1 and 2 fall in every period because they were made today; voided
                   ' order 3 never appears.
                   Assert.Equal({"Today's Sales", "1", "2"}, Open(frm.mnuDaySales, "Order_Id"))
                   Assert.Equal({"This Week's Sales", "1", "2"}, Open(frm.mnuWeekSales, "Order_Id"))
                   Assert.Equal({"Monthly Sales", "1", "2"}, Open(frm.mnuMonthSales, "Order_Id"))
                   Assert.Equal({"Yearly Sales", "1", "2"}, Open(frm.mnuYearSales, "Order_Id"))
               End Sub)
        ' Only the week report can add a message, and only on a Sunday.
        Assert.Equal(Sunday(), Ui.Messages)
    End Sub

    <Fact>
    Public Sub CustomerReportsListOnlyThatCustomersOrders()
        If Remote.Elsewhere(Me) Then Return
        Ui.Run(Sub()
                   Dim frm = SellToAnnAndBob()
                   frm.txtAccountNum.Text = "C1"
                   ' Ann has orders 1 and 3, but 3 is voided, so only 1 is listed.
                   Assert.Equal({"Today's Sales", "1"}, Open(frm.mnuCustDaySales, "Order_Id"))
                   Assert.Equal({"This Week's Sales", "1"}, Open(frm.mnuCustWeekSales, "Order_Id"))
                   Assert.Equal({"Monthly Sales", "1"}, Open(frm.mnuCustMonthSales, "Order_Id"))
                   frm.txtAccountNum.Text = "D2"
                   Assert.Equal({"Yearly Sales", "2"}, Open(frm.mnuCustYearSales, "Order_Id"))
                   ' Without a customer no report opens
                   frm.txtAccountNum.Text = ""
                   Dim opened As Boolean = False
                   Ui.OnForm(Of ReportView)(Sub(f)
                                                opened = True
                                                f.Close()
                                            End Sub)
                   ' With an empty account the handler never runs, so opened stays False.
                   frm.mnuCustDaySales.PerformClick()
                   Assert.False(opened)
               End Sub)
        ' The Sunday message comes from the customer week report, before the prompt from the last
        ' click.
        Assert.Equal(Sunday().Concat({"Please select a customer first"}), Ui.Messages)
    End Sub

    <Fact>
    Public Sub InventoryReportsListTheProducts()
        If Remote.Elsewhere(Me) Then Return
        ' Products are added out of id order, so the by-product report's 100, 200, 300 shows that
        ' it sorts them.
        Db.AddProduct("300", "Kite", 7D, 1, 1)
        Db.AddProduct("100", "Ball", 2.5D, 10, 1)
        Db.AddProduct("200", "Book", 10D, 5, 0)
        Ui.Run(Sub()
                   Dim frm = SaleTests.OpenMain()
                   Assert.Equal({"Inventory by Product", "100", "200", "300"}, Open(frm.mnuInvByProd, "ProdId"))
                   Dim byCategory = Open(frm.mnuInvByCategory, "ProdId")
                   Assert.Equal("Inventory by Category", byCategory(0))
                   ' Every product has category Toys and department Main, so row order within a
                   ' group isn't fixed and the ids are sorted before comparing.
                   Assert.Equal({"100", "200", "300"}, byCategory.Skip(1).OrderBy(Function(p) p))
                   Dim byDepartment = Open(frm.mnuInvByDepartment, "ProdId")
                   Assert.Equal("Inventory by Department", byDepartment(0))
                   Assert.Equal({"100", "200", "300"}, byDepartment.Skip(1).OrderBy(Function(p) p))
               End Sub)
        ' None of the inventory reports shows a message.
        Assert.Empty(Ui.Messages)
    End Sub
End Class
