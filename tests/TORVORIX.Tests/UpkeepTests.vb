''' <summary>The data upkeep screens, driven through their handlers on a new database.</summary>
Public Class UpkeepTests

    ''' <summary>The category, department and vendor a product needs, and product 100 on file.</summary>
    Private Shared Sub SeedLists()
        ' Positional inserts. The ball is product 100: taxable, 10 in stock, at 2.50.
        Db.Exec("INSERT INTO tblCategory VALUES ('Toys')")
        Db.Exec("INSERT INTO tblDepartment VALUES ('Main')")
        Db.Exec("INSERT INTO tblVendor (VendorID, VName) VALUES ('V1', 'Acme')")
        Db.AddProduct("100", "Ball", 2.5D, 10, 1)
    End Sub

    ''' <summary>
    ''' Types an ID into the search box and clicks Search, which fills the form's fields from the
    ''' product row.
    ''' </summary>
    Private Shared Sub Search(ByVal frm As Inventory, ByVal prodId As String)
        frm.txtSearch.Text = prodId
        frm.btnSearch.PerformClick()
    End Sub

    ''' <summary>
    ''' Joins control texts with "|", taking a check box as its True or False state, so one assert
    ''' can compare a whole form.
    ''' </summary>
    Private Shared Function Texts(ByVal ParamArray controls() As Control) As String
        Return String.Join("|", controls.Select(Function(c) If(TypeOf c Is CheckBox, CType(c, CheckBox).Checked.ToString(), c.Text)))
    End Function

    <Fact>
    Public Sub CategoriesAddsListsAndDeletes()
        If Remote.Elsewhere(Me) Then Return
        Ui.Run(Sub()
                   Dim frm As New Categories
                   frm.Show()
                   ' The apostrophe is dropped on save: "Kid's Toys" becomes "Kids Toys".
                   frm.txtCategory.Text = "Kid's Toys"
                   frm.btnAdd.PerformClick()
                   Assert.Equal(New Object() {"Kids Toys"}, frm.lstCategories.Items.Cast(Of Object)().ToArray())
                   frm.lstCategories.SelectedIndex = 0
                   ' Deleting the last category reports success, then reports that the list is
                   ' empty.
                   frm.btnDelete.PerformClick()
                   Assert.Empty(frm.lstCategories.Items)
                   ' Departments is the same screen over tblDepartment
                   Dim dep As New Departments
                   dep.Show()
                   dep.txtDepartment.Text = "Men's"
                   dep.btnAdd.PerformClick()
                   ' The same apostrophe rule applies here as for categories.
                   Assert.Equal(New Object() {"Mens"}, dep.lstDepartments.Items.Cast(Of Object)().ToArray())
                   Assert.Equal(1L, Db.Scalar("SELECT COUNT(*) FROM tblDepartment WHERE Department = 'Mens'"))
                   dep.lstDepartments.SelectedIndex = 0
                   dep.btnDelete.PerformClick()
                   Assert.Empty(dep.lstDepartments.Items)
                   ' A delete that fails is reported, and the shared connection is closed again
                   dbconn.Open()
                   frm.btnDelete.PerformClick()
                   dbconn.Open()
                   dep.btnDelete.PerformClick()
                   Assert.Equal(ConnectionState.Closed, dbconn.State)
               End Sub)
        Assert.Equal({"Category added successfully", "Category deleted successfully", "There are no categories to display." & vbCrLf & vbCrLf & "Please ad a category",
                      "Department added successfully", "Department deleted successfully", "There are no Departments to display." & vbCrLf & vbCrLf & "Please ad a Department",
                      "Error deleting category.  Please contact technical support" & vbCrLf & vbCrLf & "The connection is already open.",
                      "Error deleting Department.  Please contact technical support" & vbCrLf & vbCrLf & "The connection is already open."}, Ui.Messages)
        Assert.Equal(0L, Db.Scalar("SELECT COUNT(*) FROM tblCategory"))
        Assert.Equal(0L, Db.Scalar("SELECT COUNT(*) FROM tblDepartment"))
    End Sub

    <Fact>
    Public Sub VendorsAddRefuseTakenIdPickUpdateAndDelete()
        If Remote.Elsewhere(Me) Then Return
        ' Delete confirmed on an empty list is reported, not a crash
        Ui.Run(Sub()
                   Dim none As New Vendors
                   none.Show()
                   ' Yes confirms a delete with nothing selected; the three messages it yields are
                   ' only counted.
                   Ui.Answer("Yes")
                   none.btnDelete.PerformClick()
               End Sub)
        Assert.Equal(3, Ui.Messages.Count)
        Ui.Messages.Clear()
        ' Another vendor is put on file before the form opens, and it is listed ahead of Acme.
        Db.Exec("INSERT INTO tblVendor (VendorID, VName, City) VALUES ('B2', 'Beta', 'Ogdenville')")
        Ui.Run(Sub()
                   Dim frm As New Vendors
                   frm.Show()
                   frm.txtVendorID.Text = "V1"
                   frm.txtName.Text = "Acme"
                   frm.txtCity.Text = "Springfield"
                   frm.txtAcctNum.Text = "A-7"
                   frm.btnAdd.PerformClick()
                   ' The same ID with another name is refused.
                   frm.txtVendorID.Text = "V1"
                   frm.txtName.Text = "Other"
                   frm.btnAdd.PerformClick()
                   Assert.Equal(New Object() {"Beta", "Acme"}, frm.cmbVendors.Items.Cast(Of Object)().ToArray())
                   ' Picking a vendor fills the fields from its row.
                   frm.cmbVendors.SelectedIndex = 1
                   Assert.Equal("V1|Acme|Springfield|A-7", Texts(frm.txtVendorID, frm.txtName, frm.txtCity, frm.txtAcctNum))
                   frm.txtCity.Text = "Shelbyville"
                   ' Updates V1 in place: there are still two vendors, one of them V1 with the new
                   ' city.
                   frm.btnUpdate.PerformClick()
                   Assert.Equal(1L, Db.Scalar("SELECT COUNT(*) FROM tblVendor WHERE VendorID = 'V1' AND VName = 'Acme' AND City = 'Shelbyville' AND AccountNum = 'A-7'"))
                   Assert.Equal(2L, Db.Scalar("SELECT COUNT(*) FROM tblVendor"))
                   ' An update whose insert fails keeps the vendor as it was
                   Db.Exec("CREATE TRIGGER Refused BEFORE INSERT ON tblVendor WHEN NEW.City = 'Bad' BEGIN SELECT RAISE(ABORT, 'refused'); END")
                   ' Picked again so that the fields are reloaded from the row before each action.
                   frm.cmbVendors.SelectedIndex = 1
                   frm.txtCity.Text = "Bad"
                   frm.btnUpdate.PerformClick()
                   Assert.Equal(1L, Db.Scalar("SELECT COUNT(*) FROM tblVendor WHERE VendorID = 'V1' AND City = 'Shelbyville'"))
                   ' Delete answered No keeps the vendor, Yes removes it
                   frm.cmbVendors.SelectedIndex = 1
                   ' With no answer given, the confirm box gets the default No, and the vendor is
                   ' kept.
                   frm.btnDelete.PerformClick()
                   Assert.Equal(2L, Db.Scalar("SELECT COUNT(*) FROM tblVendor"))
                   frm.cmbVendors.SelectedIndex = 1
                   Ui.Answer("Yes")
                   ' Yes removes V1, leaving only B2.
                   frm.btnDelete.PerformClick()
               End Sub)
        Assert.Equal({"Vendor successfully added", "Vendor ID already exists.  Please enter a different Vendor ID", "Vendor successfully updated",
                      "Error updating database.  Please contact support with the following error" & vbCrLf & vbCrLf & "Abort due to constraint violation" & vbCrLf & "refused", "Are you sure you want to delete this vendor?", "Are you sure you want to delete this vendor?"}, Ui.Messages)
        Assert.Equal("B2", Db.Scalar("SELECT group_concat(VendorID) FROM tblVendor"))
    End Sub

    <Fact>
    Public Sub InventorySearchesAndAddsButRefusesMissingListsQuantityOrPrice()
        If Remote.Elsewhere(Me) Then Return
        Ui.Run(Sub()
                   ' With no category on file, the form reports it and hides at once.
                   Dim empty As New Inventory
                   empty.Show()
                   Assert.False(empty.Visible)
               End Sub)
        SeedLists()
        Ui.Run(Sub()
                   Dim frm As New Inventory
                   frm.Show()
                   Search(frm, "100")
                   Assert.Equal("100|Ball|10|Toys|Main|Acme|True", Texts(frm.txtProdId, frm.txtDescription, frm.txtQty, frm.cmbCategory, frm.cmbDepartment, frm.cmbVendor, frm.chkTaxable))
                   Assert.Equal(2.5D, CDec(frm.txtPrice.Text))
                   ' Not found is reported, but the fields keep Ball's data.
                   Search(frm, "999")
                   ' The fields still hold Ball: saved under a new ID once quantity and price are given
                   frm.txtProdId.Text = "200"
                   frm.txtQty.Text = ""
                   ' A blank quantity is refused, then a blank price; the third add goes through
                   ' with Ball's description, category, department and vendor.
                   frm.btnAdd.PerformClick()
                   frm.txtQty.Text = "5"
                   frm.txtPrice.Text = ""
                   frm.btnAdd.PerformClick()
                   frm.txtPrice.Text = "10"
                   frm.chkTaxable.Checked = False
                   frm.btnAdd.PerformClick()
               End Sub)
        Assert.Equal({"You must first add a CATEGORY to the database." & vbCrLf & vbCrLf & "Please use the DATA menu to add a category", "Product ID not found in the databse",
                      "You must enter an item quantity on hand", "You must enter a price", "Item successfully added"}, Ui.Messages)
        Assert.Equal(1L, Db.Scalar("SELECT COUNT(*) FROM tblProduct WHERE ProdId = '200' AND Description = 'Ball' AND Category = 'Toys' AND Department = 'Main' AND VendorID = 'V1' AND Price = 10 AND Qty = 5 AND Taxable = 0"))
    End Sub

    <Fact>
    Public Sub InventoryEditFollowsTheSelSettingsAndDeleteAsksFirst()
        If Remote.Elsewhere(Me) Then Return
        SeedLists()
        Db.AddProduct("200", "Book", 10D, 5, 0)
        ' A NULL Taxable, which the search below must read as unchecked.
        Db.Exec("UPDATE tblProduct SET Taxable = NULL WHERE ProdId = '200'")
        ' Category becomes optional; vendor stays required.
        Db.Exec("UPDATE tblSettings SET SelCategory = 0")
        Ui.Run(Sub()
                   Dim frm As New Inventory
                   frm.Show()
                   ' SelCategory No: an edit may leave the category empty
                   Search(frm, "100")
                   frm.txtPrice.Text = "3"
                   frm.cmbCategory.SelectedIndex = -1
                   ' Saved with an empty category and the new price of 3; stock and the taxable
                   ' flag are unchanged.
                   frm.btnEdit.PerformClick()
                   Assert.Equal(1L, Db.Scalar("SELECT COUNT(*) FROM tblProduct WHERE ProdId = '100' AND Description = 'Ball' AND Category = '' AND Department = 'Main' AND VendorID = 'V1' AND Price = 3 AND Qty = 10 AND Taxable = 1"))
                   ' An edit whose vendor has no row any more is refused, and the product kept
                   Search(frm, "100")
                   frm.txtPrice.Text = "4"
                   ' Renamed so that the vendor name in the box matches no row. The edit fails
                   ' with the database error, and the price stays 3.
                   Db.Exec("UPDATE tblVendor SET VName = 'Acme Inc'")
                   frm.btnEdit.PerformClick()
                   ' The name is restored so that the next searches find the vendor again.
                   Db.Exec("UPDATE tblVendor SET VName = 'Acme'")
                   ' SelVendor Yes: an edit without a vendor is refused, and the product kept
                   Search(frm, "100")
                   frm.cmbVendor.SelectedIndex = -1
                   frm.btnEdit.PerformClick()
                   Assert.Equal(1L, Db.Scalar("SELECT COUNT(*) FROM tblProduct WHERE ProdId = '100' AND Price = 3"))
                   ' No taxable value on file reads as not taxable
                   Search(frm, "200")
                   Assert.False(frm.chkTaxable.Checked)
                   ' The default No keeps the item; the Yes after it deletes it.
                   frm.btnDelete.PerformClick()
                   Assert.Equal(1L, Db.Scalar("SELECT COUNT(*) FROM tblProduct WHERE ProdId = '200'"))
                   Ui.Answer("Yes")
                   frm.btnDelete.PerformClick()
               End Sub)
        Assert.Equal({"Item successfully updated", "Error updating database." & vbCrLf & vbCrLf & "Please contact technical support", "Please select a vendor from the list", "Are you sure that you want to delete this item?",
                      "Are you sure that you want to delete this item?", "Item successfully deleted"}, Ui.Messages)
        Assert.Equal(0L, Db.Scalar("SELECT COUNT(*) FROM tblProduct WHERE ProdId = '200'"))
    End Sub

    <Fact>
    Public Sub AddItemAddsButRefusesMissingVendorsAndTakenProdId()
        If Remote.Elsewhere(Me) Then Return
        Db.Exec("INSERT INTO tblCategory VALUES ('Toys')")
        Db.Exec("INSERT INTO tblDepartment VALUES ('Main')")
        Ui.Run(Sub()
                   ' With no vendor on file, the form reports it and hides.
                   Dim none As New AddItem
                   none.Show()
                   Assert.False(none.Visible)
               End Sub)
        Db.Exec("INSERT INTO tblVendor (VendorID, VName) VALUES ('V1', 'Acme')")
        Db.AddProduct("100", "Ball", 2.5D, 10, 1)
        Ui.Run(Sub()
                   Dim frm As New AddItem
                   frm.Show()
                   frm.txtProdId.Text = "200"
                   frm.txtDescription.Text = "Book"
                   frm.txtQty.Text = "5"
                   frm.txtPrice.Text = "10"
                   ' Each list has one entry, so index 0 picks Toys, Main and Acme.
                   frm.cmbCategory.SelectedIndex = 0
                   frm.cmbDepartment.SelectedIndex = 0
                   frm.cmbVendor.SelectedIndex = 0
                   frm.chkTaxable.Checked = False
                   frm.btnAdd.PerformClick()
                   ' Product 100 already exists, so it is refused and its stock stays 10.
                   frm.txtProdId.Text = "100"
                   frm.txtQty.Text = "1"
                   frm.txtPrice.Text = "1"
                   frm.btnAdd.PerformClick()
                   ' A vendor whose row is gone since the list was filled is refused
                   Db.Exec("UPDATE tblVendor SET VName = 'Acme Inc'")
                   frm.txtProdId.Text = "300"
                   frm.cmbCategory.SelectedIndex = 0
                   frm.cmbDepartment.SelectedIndex = 0
                   frm.cmbVendor.SelectedIndex = 0
                   ' Refused with the database error; no row for 300 is written.
                   frm.btnAdd.PerformClick()
               End Sub)
        Assert.Equal({"You must first add a VENDOR to the database." & vbCrLf & vbCrLf & "Please use the DATA menu to add a vendor", "Item successfully added",
                      "Product ID already exists.  Please use a different Product ID", "Error updating database." & vbCrLf & vbCrLf & "Please contact technical support"}, Ui.Messages)
        Assert.Equal(0L, Db.Scalar("SELECT COUNT(*) FROM tblProduct WHERE ProdId = '300'"))
        Assert.Equal(1L, Db.Scalar("SELECT COUNT(*) FROM tblProduct WHERE ProdId = '200' AND Description = 'Book' AND Category = 'Toys' AND Department = 'Main' AND VendorID = 'V1' AND Price = 10 AND Qty = 5 AND Taxable = 0"))
        Assert.Equal(1L, Db.Scalar("SELECT COUNT(*) FROM tblProduct WHERE ProdId = '100'"))
        Assert.Equal(10L, Db.Scalar("SELECT Qty FROM tblProduct WHERE ProdId = '100'"))
    End Sub

    <Fact>
    Public Sub EmployeeIsForAdministratorsWhoAddPickEditAndDelete()
        If Remote.Elsewhere(Me) Then Return
        Ui.Run(Sub()
                   ' Below level 3, the form refuses, hides and fills nothing.
                   intEmpLevel = 2
                   Dim clerk As New Employee
                   clerk.Show()
                   Assert.False(clerk.Visible)
                   Assert.Empty(clerk.cmbEmployee.Items)
                   intEmpLevel = 3
                   Dim frm As New Employee
                   frm.Show()
                   frm.txtEmpId.Text = "e1"
                   frm.txtName.Text = "Ed"
                   frm.txtPassword.Text = "pw"
                   ' A new employee without the admin box ticked gets level 1.
                   frm.btnAdd.PerformClick()
                   Assert.Equal(1L, Db.Scalar("SELECT COUNT(*) FROM tblEmployee WHERE EmpId = 'e1' AND Name = 'Ed' AND Password = 'pw' AND Level = 1"))
                   frm.txtEmpId.Text = "admin"
                   frm.txtName.Text = "Imposter"
                   ' The administrator's ID is already taken.
                   frm.btnAdd.PerformClick()
                   ' The list shows names, with the built-in admin shown as Administrator.
                   Assert.Equal(New Object() {"Administrator", "Ed"}, frm.cmbEmployee.Items.Cast(Of Object)().ToArray())
                   frm.cmbEmployee.SelectedIndex = 1
                   ' Picking an employee fills ID, name, password and the admin box.
                   Assert.Equal("e1|Ed|pw|False", Texts(frm.txtEmpId, frm.txtName, frm.txtPassword, frm.chkAdmin))
                   frm.txtName.Text = "Eddie"
                   frm.chkAdmin.Checked = True
                   ' With admin ticked, the edit stores level 3.
                   frm.btnEdit.PerformClick()
                   Assert.Equal(1L, Db.Scalar("SELECT COUNT(*) FROM tblEmployee WHERE EmpId = 'e1' AND Name = 'Eddie' AND Password = 'pw' AND Level = 3"))
                   ' An administrator edited back to a clerk gets level 1 again
                   frm.cmbEmployee.SelectedIndex = 1
                   frm.chkAdmin.Checked = False
                   frm.btnEdit.PerformClick()
                   Assert.Equal(1L, Db.Scalar("SELECT Level FROM tblEmployee WHERE EmpId = 'e1'"))
                   ' A changed ID replaces the picked employee
                   frm.cmbEmployee.SelectedIndex = 1
                   frm.txtEmpId.Text = "e2"
                   ' e1 is gone; the same employee now has ID e2.
                   frm.btnEdit.PerformClick()
                   Assert.Equal("e2", Db.Scalar("SELECT group_concat(EmpId) FROM tblEmployee WHERE Name = 'Eddie'"))
                   ' An edit whose insert fails keeps the employee
                   Db.Exec("CREATE TRIGGER Refused BEFORE INSERT ON tblEmployee WHEN NEW.Name = 'Bad' BEGIN SELECT RAISE(ABORT, 'refused'); END")
                   frm.cmbEmployee.SelectedIndex = 1
                   frm.txtName.Text = "Bad"
                   ' Refused by the trigger and reported with the database message; e2 is kept as
                   ' Eddie.
                   frm.btnEdit.PerformClick()
                   Assert.Equal(1L, Db.Scalar("SELECT COUNT(*) FROM tblEmployee WHERE EmpId = 'e2' AND Name = 'Eddie'"))
                   frm.cmbEmployee.SelectedIndex = 1
                   ' The default No keeps both employees; the Yes after it removes e2.
                   frm.btnDelete.PerformClick()
                   Assert.Equal(2L, Db.Scalar("SELECT COUNT(*) FROM tblEmployee"))
                   Ui.Answer("Yes")
                   frm.btnDelete.PerformClick()
                   ' A clerk added after an administrator is a clerk, and a password is kept as typed
                   frm.txtEmpId.Text = "a3"
                   frm.chkAdmin.Checked = True
                   frm.btnAdd.PerformClick()
                   frm.txtEmpId.Text = "c4"
                   frm.txtPassword.Text = "it's"
                   frm.btnAdd.PerformClick()
               End Sub)
        Assert.Equal({"You do not have authorization to view employee information", "Employee added successfuly", "Employee ID is already taken.", "Employee information successfully edited", "Employee information successfully edited",
                      "Employee information successfully edited", "Error editing employee information" & vbCrLf & "Please contact technical support" & vbCrLf & "Abort due to constraint violation" & vbCrLf & "refused",
                      "Are you sure you want to delete this employee?", "Are you sure you want to delete this employee?", "Employee successfully deleted", "Employee added successfuly", "Employee added successfuly"}, Ui.Messages)
        ' Left are admin, then a3 at level 3 and c4 at level 1.
        Assert.Equal("admin 3,a3 3,c4 1", Db.Scalar("SELECT group_concat(EmpId || ' ' || Level) FROM tblEmployee"))
        ' Unlike in category names, the apostrophe is kept.
        Assert.Equal("it's", Db.Scalar("SELECT Password FROM tblEmployee WHERE EmpId = 'c4'"))
    End Sub

    <Fact>
    Public Sub PluShowsAFoundItemInPluPriceAndRefusesAnUnknownOne()
        If Remote.Elsewhere(Me) Then Return
        Db.AddProduct("100", "Ball", 2.5D, 10, 1)
        ' A 13-character ID, the length that triggers a lookup on its own.
        Db.AddProduct("0123456789012", "Kite", 7D, 3, 1)
        ' A product with no description, for the second reported case.
        Db.Exec("INSERT INTO tblProduct (ProdId, Price, Qty) VALUES ('300', 1, 1)")
        Dim shown As New List(Of String)
        Dim read As Action(Of PluPrice) = Sub(f)
                                              Dim s = f.lstPlu.Items(0).SubItems
                                              ' The columns are ID, description, price and
                                              ' quantity. The price is parsed with
                                              ' NumberStyles.Any, so a currency-formatted 2.50
                                              ' joins as 2.5.
                                              shown.Add(String.Join("|", s(0).Text, s(1).Text, Decimal.Parse(s(2).Text, Globalization.NumberStyles.Any), s(3).Text))
                                              f.btnOk.PerformClick()
                                          End Sub
        Ui.Run(Sub()
                   Dim frm As New PLU
                   frm.Show()
                   frm.txtItemNum.Text = "999"
                   ' An unknown ID is reported, and PLU stays open.
                   frm.btnOk.PerformClick()
                   Assert.True(frm.Visible)
                   ' A row with no description is reported, and the next lookup still opens the connection
                   frm.txtItemNum.Text = "300"
                   frm.btnOk.PerformClick()
                   ' Queued after the lookup for 300, for the price screen that the ball's lookup
                   ' opens.
                   Ui.OnForm(read)
                   frm.txtItemNum.Text = "100"
                   frm.btnOk.PerformClick()
                   ' A found item opens PluPrice, and PLU closes.
                   Assert.False(frm.Visible)
                   ' A scanned 13-character code looks itself up without Ok
                   Dim scan As New PLU
                   scan.Show()
                   Ui.OnForm(read)
                   ' Setting the text alone is enough to look the item up.
                   scan.txtItemNum.Text = "0123456789012"
               End Sub)
        Assert.Equal({"100|Ball|2.5|10", "0123456789012|Kite|7|3"}, shown)
        ' Two messages: not found for 999, then the one for the row without a description.
        Assert.Equal(2, Ui.Messages.Count)
        Assert.Equal("Item not found in database", Ui.Messages(0))
    End Sub
End Class
