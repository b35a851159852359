' Lets the user look up, add, change and delete rows of tblProduct, with the category, department
' and vendor choices loaded from their own tables. When the form loads, FillCombo requires
' tblCategory, tblDepartment and tblVendor to each hold at least one row; if one is empty it shows
' a message and closes the form, and otherwise it fills the three combo boxes. Search copies one
' product into the controls and turns its stored VendorId into a vendor name. Add and Edit go the
' other way, looking up the selected vendor name to get the VendorId they write. Each database
' step goes through the one dbconn connection, which is opened for a query and closed before the
' next one.
Option Explicit On 
Public Class Inventory

    ''' <summary>
    ''' InitializeComponent creates the controls, so it has to run before the Load handler and
    ''' FillCombo touch them.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Runs when the form opens. FillCombo may close the form again straight away if a lookup table
    ''' is empty.
    ''' </summary>
    Private Sub Inventory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'set focus to Search textbox
        txtProdId.Select()

        'populate combos with data
        FillCombo()

    End Sub

    ''' <summary>
    ''' Checks the lookup tables in a fixed order: category, then department, then vendor. At the
    ''' first empty one it stops, shows a message naming that table and calls Me.Close. Only when
    ''' all three have a row does it load the combos, one after another, through the same DataSet,
    ''' DataTable and adapter variables. It is called from Load and again after Add, so each combo's
    ''' items are cleared before it is refilled.
    ''' </summary>
    Private Sub FillCombo()

        'fill cmbCategory with categories in tblCategory, etc.

        dbconn.Open()

        'make sure that the tables are not empty
        Dim myCommand As New OleDb.OleDbCommand("SELECT * FROM tblCategory", dbconn)
        'use a DataReader to check the table
        Dim reader As OleDb.OleDbDataReader = myCommand.ExecuteReader()

        ' Read returns True when the query produced at least one row, which is all this test
        ' needs; the row's values are not used.
        If reader.Read() Then

            'close connection and move to next query
            dbconn.Close()
            ' The reader from the check above is still open, so the connection is closed and
            ' reopened to free it before the next ExecuteReader runs on it.
            dbconn.Open()

            'make sure that the table is not empty
            Dim myCommand2 As New OleDb.OleDbCommand("SELECT * FROM tblDepartment", dbconn)
            'use a DataReader to check the table
            Dim reader2 As OleDb.OleDbDataReader = myCommand2.ExecuteReader()

            ' Reached only when at least one category exists.
            If reader2.Read() Then

                'close connection and move to next query
                dbconn.Close()
                dbconn.Open()

                'make sure that the table is not empty
                Dim myCommand3 As New OleDb.OleDbCommand("SELECT * FROM tblVendor", dbconn)
                'use a DataReader to check the table
                Dim reader3 As OleDb.OleDbDataReader = myCommand3.ExecuteReader()

                ' Vendors are checked last, so this branch is reached only when all three tables
                ' hold at least one row.
                If reader3.Read() Then

                    'close connection and move to next query
                    dbconn.Close()

                    Dim strFileLocation As String
                    strFileLocation = Mid(Application.ExecutablePath, 1, Len(Application.ExecutablePath) - 14)
                    Dim DBLocation As String
                    DBLocation = "Provider=Microsoft.JET.OLEDB.4.0;Data Source = pos.mdb"

                    dbconn.Open()

                    Dim sqlcmd As OleDb.OleDbCommand
                    Dim sAdapter As OleDb.OleDbDataAdapter
                    Dim sqlStr As String
                    Dim sdatasetlookup As DataSet
                    Dim MainTable As DataTable
                    sdatasetlookup = New DataSet
                    sAdapter = New OleDb.OleDbDataAdapter

                    ' Fill puts the one selected column into a table inside sdatasetlookup, and
                    ' Tables(0) below picks that table up.
                    With sAdapter
                        .TableMappings.Add("tblCategory", "Category")
                        sqlStr = "Select [Category] from tblCategory"
                        sqlcmd = New OleDb.OleDbCommand(sqlStr, dbconn)
                        sqlcmd.CommandType = CommandType.Text
                        .SelectCommand = sqlcmd
                        .Fill(sdatasetlookup)
                        .Dispose()
                    End With

                    sdatasetlookup.AcceptChanges()
                    MainTable = sdatasetlookup.Tables(0)
                    sdatasetlookup.Dispose()

                    dbconn.Close()

                    'Load Category into cmbCategory
                    cmbCategory.Items.Clear()

                    Dim rowlookup As DataRow

                    ' BeginUpdate and EndUpdate keep the combo from redrawing once per added item.
                    cmbCategory.BeginUpdate()
                    ' ToString turns a DBNull value into an empty string, so a null category shows
                    ' as a blank entry instead of raising an error.
                    For Each rowlookup In MainTable.Rows
                        cmbCategory.Items.Add(rowlookup("Category").ToString())
                    Next
                    cmbCategory.EndUpdate()

                    sqlStr = ""
                    sqlcmd.Dispose()
                    sAdapter.Dispose()

                    ' The emptiness checks above make sure the loop ran at least once, so
                    ' rowlookup holds the last row read.
                    rowlookup.Delete()
                    ' The department Fill below adds its rows to this same table in the DataSet.
                    ' Clearing it first keeps the category rows out of the department list.
                    MainTable.Clear()

                    'Load Department into cmbDepartment

                    dbconn.Open()

                    With sAdapter
                        .TableMappings.Add("tblDepartment", "Department")
                        sqlStr = "Select [Department] from tblDepartment"
                        sqlcmd = New OleDb.OleDbCommand(sqlStr, dbconn)
                        sqlcmd.CommandType = CommandType.Text
                        .SelectCommand = sqlcmd
                        .Fill(sdatasetlookup)
                        .Dispose()
                    End With

                    sdatasetlookup.AcceptChanges()
                    ' As with categories, Tables(0) is the table just filled. After the Clear
                    ' above, its rows hold only department values.
                    MainTable = sdatasetlookup.Tables(0)
                    sdatasetlookup.Dispose()

                    dbconn.Close()

                    'Load Department into cmbDepartment
                    cmbDepartment.Items.Clear()

                    cmbDepartment.BeginUpdate()
                    For Each rowlookup In MainTable.Rows
                        cmbDepartment.Items.Add(rowlookup("Department").ToString())
                    Next
                    cmbDepartment.EndUpdate()

                    sqlStr = ""
                    sqlcmd.Dispose()
                    sAdapter.Dispose()

                    rowlookup.Delete()
                    ' Emptied again so the vendor Fill starts with no department rows in the
                    ' table.
                    MainTable.Clear()

                    'Load Vendor into cmbVendor

                    dbconn.Open()

                    With sAdapter
                        ' The list holds vendor names, not ids. Add and Edit later look a name up
                        ' in tblVendor to get its VendorId, so two vendors sharing a VName resolve
                        ' to whichever row that lookup reads first.
                        .TableMappings.Add("tblVendor", "VName")
                        sqlStr = "Select [VName] from tblVendor"
                        sqlcmd = New OleDb.OleDbCommand(sqlStr, dbconn)
                        sqlcmd.CommandType = CommandType.Text
                        .SelectCommand = sqlcmd
                        .Fill(sdatasetlookup)
                        .Dispose()
                    End With

                    sdatasetlookup.AcceptChanges()
                    MainTable = sdatasetlookup.Tables(0)
                    sdatasetlookup.Dispose()

                    dbconn.Close()

                    'Load Vendor into cmbVendor
                    cmbVendor.Items.Clear()

                    cmbVendor.BeginUpdate()
                    For Each rowlookup In MainTable.Rows
                        cmbVendor.Items.Add(rowlookup("VName").ToString())
                    Next
                    cmbVendor.EndUpdate()

                    sqlStr = ""
                    sqlcmd.Dispose()
                    sAdapter.Dispose()

                    rowlookup.Delete()
                    MainTable.Clear()
                    dbconn.Close()

                Else

                    MessageBox.Show("You must first add a VENDOR to the database." & vbCrLf & vbCrLf & "Please use the DATA menu to add a vendor")

                    dbconn.Close()
                    ' Closing here ends the form. The two outer Else branches do the same for an
                    ' empty department or category table.
                    Me.Close()

                End If

            Else

                MessageBox.Show("You must first add a DEPARTMENT to the database." & vbCrLf & vbCrLf & "Please use the DATA menu to add a department")

                dbconn.Close()
                Me.Close()

            End If

        Else

            MessageBox.Show("You must first add a CATEGORY to the database." & vbCrLf & vbCrLf & "Please use the DATA menu to add a category")

            dbconn.Close()
            Me.Close()

        End If

    End Sub

    ''' <summary>
    ''' Finds the product whose ProdId equals the search box text. OleDb binds each ? marker by
    ''' position, so only the order of added parameters matters, not their names.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        dbconn.Open()

        Dim myCommand As New OleDb.OleDbCommand("SELECT * FROM tblProduct WHERE ProdId = ?", dbconn)
        myCommand.Parameters.AddWithValue("ProdId", txtSearch.Text)
        Dim reader As OleDb.OleDbDataReader = myCommand.ExecuteReader()

        ' On a match, each column is copied into its control, and DBNull becomes an empty string.
        ' Non-text columns become text by implicit conversion, since Option Strict is not turned
        ' on in this file.
        If reader.Read() Then

            'item was found on the database

            'populate textboxes with data

            If reader(“ProdId”) Is DBNull.Value Then
                txtProdId.Text = String.Empty
            Else
                txtProdId.Text = reader(“ProdId”)
            End If

            If reader(“Description”) Is DBNull.Value Then
                txtDescription.Text = String.Empty
            Else
                txtDescription.Text = reader(“Description”)
            End If

            If reader(“Description2”) Is DBNull.Value Then
                txtDescription2.Text = String.Empty
            Else
                txtDescription2.Text = reader(“Description2”)
            End If

            If reader(“Cost”) Is DBNull.Value Then
                txtCost.Text = String.Empty
            Else
                txtCost.Text = reader(“Cost”)
            End If

            If reader(“Price”) Is DBNull.Value Then
                txtPrice.Text = String.Empty
            Else
                txtPrice.Text = reader(“Price”)
            End If

            If reader(“Qty”) Is DBNull.Value Then
                txtQty.Text = String.Empty
            Else
                txtQty.Text = reader(“Qty”)
            End If

            If reader(“Category”) Is DBNull.Value Then
                cmbCategory.Text = String.Empty
            Else
                cmbCategory.Text = reader(“Category”)
            End If

            If reader(“Department”) Is DBNull.Value Then
                cmbDepartment.Text = String.Empty
            Else
                cmbDepartment.Text = reader(“Department”)
            End If

            If reader(“Notes”) Is DBNull.Value Then
                txtProdNotes.Text = String.Empty
            Else
                txtProdNotes.Text = reader(“Notes”)
            End If

            ' Any nonzero stored value checks the box and an empty one clears it; Add and Edit store
            ' the CheckState number, so Checked is saved as "1" and Unchecked as "0".
            If reader("Taxable") Is DBNull.Value OrElse reader("Taxable") = 0 Then
                chkTaxable.Checked = False
            Else
                chkTaxable.Checked = True
            End If

            If reader(“VendorId”) Is DBNull.Value Then
                cmbVendor.Text = String.Empty
            Else
                ' The stored id goes into strVendorId, which Add and Edit also assign before they
                ' write a row.
                strVendorId = reader(“VendorID”)
                myCommand.Dispose()
                ' The product reader must be closed before the same connection can run the vendor
                ' query. The command is reused, so its ProdId parameter is cleared and the
                ' VendorId bound in its place.
                reader.Close()
                myCommand.CommandText = "SELECT * FROM tblVendor WHERE VendorId = ?"
                myCommand.Parameters.Clear()
                myCommand.Parameters.AddWithValue("VendorId", strVendorId)
                myCommand.Connection = dbconn
                reader = myCommand.ExecuteReader()
                ' If no vendor has that id, cmbVendor keeps whatever text it already had and only
                ' the message appears.
                If reader.Read = True Then
                    cmbVendor.Text = reader(“VName”)
                Else
                    MessageBox.Show("Error retrieving vendor information." & vbCrLf & vbCrLf & "Please contact technical support", "Error")
                End If

            End If


            dbconn.Close()
            myCommand.Dispose()
            reader.Close()

        Else
            ' None of the fields change when the ID is not found, and focus returns to the search
            ' box so another ID can be typed.
            MessageBox.Show("Product ID not found in the databse", "Item not found")
            txtSearch.Select()
            dbconn.Close()
            myCommand.Dispose()
            reader.Close()
        End If

        ' Closing an already closed connection has no effect, so this Close can follow both
        ' branches.
        dbconn.Close()

    End Sub

    ''' <summary>
    ''' Quantity and price must be filled in before anything is read. Then the new ProdId is checked
    ''' against tblProduct, and the vendor, category and department selections are required. The
    ''' vendor name is turned into its VendorId, and the row is inserted. Once the first two checks
    ''' pass, FillCombo runs at the end whether or not a row was inserted, unless the vendor lookup
    ''' exits early.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        If txtQty.Text = "" Then

            MessageBox.Show("You must enter an item quantity on hand")

        ElseIf txtPrice.Text = "" Then

            MessageBox.Show("You must enter a price")

        Else

            'prevent injection by removing the tic mark
            Dim strProdId As String = txtProdId.Text.Replace("'", "")
            Dim strDescription As String = txtDescription.Text.Replace("'", "")
            Dim strDescription2 As String = txtDescription2.Text.Replace("'", "")
            Dim strCost As String = txtCost.Text.Replace("'", "")
            Dim strPrice As String = txtPrice.Text.Replace("'", "")
            Dim strQty As String = txtQty.Text.Replace("'", "")
            Dim strProdNotes As String = txtProdNotes.Text.Replace("'", "")

            dbconn.Open()

            'check if ProdId exists
            Dim myCommand As New OleDb.OleDbCommand
            myCommand.CommandText = "SELECT * FROM tblProduct WHERE ProdId = ?"
            myCommand.Parameters.AddWithValue("ProdId", txtProdId.Text)
            myCommand.Connection = dbconn
            Dim reader As OleDb.OleDbDataReader = myCommand.ExecuteReader

            ' Any matching row means the ID is already in use, and nothing is inserted.
            If reader.Read() Then

                'ProdId exists
                MessageBox.Show("Product ID already exists.  Please use a different Product ID", "Error")
                txtProdId.Select()

            Else

                ' Closed here because each query below opens dbconn again for itself.
                reader.Close()
                myCommand.Dispose()
                dbconn.Close()

                'add new item
                Try

                    ' ProdId is required even though the duplicate check above has already run
                    ' with the same text.
                    If txtProdId.Text = "" Then
                        MessageBox.Show("Please enter a product ID", "Enter product ID")

                    ElseIf cmbVendor.Text = "" Then
                        MessageBox.Show("Please select a vendor from the list", "Select vendor")
                        cmbVendor.Select()
                        reader.Close()
                        myCommand.Dispose()
                        dbconn.Close()

                    ElseIf cmbCategory.Text = "" Then
                        MessageBox.Show("Please select a category from the list", "Select category")
                        cmbCategory.Select()
                        reader.Close()
                        myCommand.Dispose()
                        dbconn.Close()

                    ElseIf cmbDepartment.Text = "" Then
                        MessageBox.Show("Please select a department from the list", "Select department")
                        cmbDepartment.Select()
                        reader.Close()
                        myCommand.Dispose()
                        dbconn.Close()

                    Else

                        reader.Close()
                        myCommand.Dispose()
                        dbconn.Close()

                        dbconn.Open()

                        'select the vendorID to insert it into tblProduct
                        myCommand.CommandText = "SELECT * FROM tblVendor WHERE VName = ?"
                        ' The combo shows vendor names while tblProduct stores the VendorId, so
                        ' the selected name is looked up first, and the first matching row
                        ' supplies the id.
                        myCommand.Parameters.Clear()
                        myCommand.Parameters.AddWithValue("VName", cmbVendor.Text)
                        myCommand.Connection = dbconn
                        reader = myCommand.ExecuteReader

                        If reader.Read = True Then
                            ' Convert.ToString turns a DBNull VendorId into an empty string rather
                            ' than throwing.
                            strVendorId = Convert.ToString(reader("VendorId"))
                        Else
                            ' If the name is not in tblVendor, no row is inserted and the sub
                            ' exits before the closing FillCombo call.
                            MessageBox.Show("Error updating database." & vbCrLf & vbCrLf & "Please contact technical support", "Error")
                            dbconn.Close()
                            Exit Sub
                        End If

                        reader.Close()
                        myCommand.Dispose()
                        dbconn.Close()

                        dbconn.Open()

                        ' The eleven ? markers are filled in the order the parameters are added
                        ' below, so that order has to match this column list.
                        myCommand.CommandText = "INSERT INTO tblProduct (ProdID, Category, Description, Description2, Cost, Price, Department, Qty, Taxable, VendorID, Notes) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
                        myCommand.Parameters.Clear()
                        ' Apostrophes are removed from most text values before they are stored, so
                        ' a description typed as 5' cable is saved as 5 cable. Department is
                        ' passed as typed.
                        myCommand.Parameters.AddWithValue("ProdID", Me.txtProdId.Text.Replace("'", ""))
                        myCommand.Parameters.AddWithValue("Category", Me.cmbCategory.Text.Replace("'", ""))
                        myCommand.Parameters.AddWithValue("Description", Me.txtDescription.Text.Replace("'", ""))
                        myCommand.Parameters.AddWithValue("Description2", Me.txtDescription2.Text.Replace("'", ""))
                        myCommand.Parameters.AddWithValue("Cost", Me.txtCost.Text.Replace("'", ""))
                        myCommand.Parameters.AddWithValue("Price", Me.txtPrice.Text.Replace("'", ""))
                        myCommand.Parameters.AddWithValue("Department", Me.cmbDepartment.Text)
                        myCommand.Parameters.AddWithValue("Qty", Me.txtQty.Text.Replace("'", ""))
                        ' CType on the CheckState enum gives its number as text, not its name. An
                        ' Indeterminate box would store "2", which Search also reads as checked.
                        myCommand.Parameters.AddWithValue("Taxable", CType(Me.chkTaxable.CheckState, String))
                        myCommand.Parameters.AddWithValue("VendorID", strVendorId)
                        myCommand.Parameters.AddWithValue("Notes", Me.txtProdNotes.Text.Replace("'", ""))

                        myCommand.Connection = dbconn

                        ' ExecuteScalar runs the INSERT. A statement with no result set returns
                        ' Nothing, so reader is left as Nothing.
                        reader = CType(myCommand.ExecuteScalar, OleDb.OleDbDataReader)

                        dbconn.Close()

                        MessageBox.Show("Item successfully added", "Item added")

                        ' Resets the form for the next entry: Taxable goes back to checked, and a
                        ' SelectedIndex of -1 leaves each combo with no selection.
                        txtProdId.Clear()
                        txtDescription.Clear()
                        txtDescription2.Clear()
                        txtCost.Clear()
                        txtPrice.Clear()
                        txtQty.Clear()
                        chkTaxable.CheckState = CheckState.Checked
                        cmbCategory.SelectedIndex = -1
                        cmbDepartment.SelectedIndex = -1
                        cmbVendor.SelectedIndex = -1
                        txtProdNotes.Clear()
                        txtSearch.Clear()
                        txtProdId.Select()

                    End If

                Catch ex As Exception
                    ' Any exception from the checks, the vendor lookup or the insert ends up here,
                    ' and the exception text is shown in the message.
                    MessageBox.Show("Error adding product to the database." & vbCrLf & vbCrLf & "Please contact technical support" & vbCrLf & vbCrLf & ex.Message, "Error")
                    dbconn.Close()
                End Try

            End If

            dbconn.Close()
            ' Reloads the three lists. FillCombo clears each one first, so repeated calls do not
            ' duplicate entries.
            FillCombo()

        End If

    End Sub

    ''' <summary>
    ''' An edit is a delete followed by an insert of the whole row. Both run after the checks
    ''' below, in one transaction, so a stopped edit or a failed insert keeps the product.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        Dim myCommand As New OleDb.OleDbCommand
        Dim reader As OleDb.OleDbDataReader

        Try

            ' The first tblSettings row decides which selections Edit requires. When SelVendor,
            ' SelCategory or SelDepartment is True, the matching combo must not be blank.
            myCommand.CommandText = "SELECT * FROM tblSettings"
            myCommand.Parameters.Clear()
            myCommand.Connection = dbconn
            myCommand.Connection.Open()
            reader = myCommand.ExecuteReader

            ' If tblSettings has no rows, none of the branches below run and nothing is written.
            If reader.Read Then
                If txtProdId.Text = "" Then
                    MessageBox.Show("Please enter a product ID", "Enter product ID")
                ElseIf cmbVendor.Text = "" And reader("SelVendor") = True Then
                    MessageBox.Show("Please select a vendor from the list", "Select vendor")
                    cmbVendor.Select()
                    reader.Close()
                    myCommand.Dispose()
                    dbconn.Close()
                ElseIf cmbCategory.Text = "" And reader("SelCategory") = True Then
                    MessageBox.Show("Please select a category from the list", "Select category")
                    cmbCategory.Select()
                    reader.Close()
                    myCommand.Dispose()
                    dbconn.Close()
                ElseIf cmbDepartment.Text = "" And reader("SelDepartment") = True Then
                    MessageBox.Show("Please select a department from the list", "Select department")
                    cmbDepartment.Select()
                    reader.Close()
                    myCommand.Dispose()
                    dbconn.Close()
                Else
                    reader.Close()
                    myCommand.Dispose()
                    dbconn.Close()

                    dbconn.Open()

                    'select the vendorID to insert it into tblProduct
                    myCommand.CommandText = "SELECT * FROM tblVendor WHERE VName = ?"
                    myCommand.Parameters.Clear()
                    myCommand.Parameters.AddWithValue("VName", cmbVendor.Text)
                    myCommand.Connection = dbconn
                    reader = myCommand.ExecuteReader

                    If reader.Read = True Then
                        strVendorId = Convert.ToString(reader("VendorId"))
                    Else
                        MessageBox.Show("Error updating database." & vbCrLf & vbCrLf & "Please contact technical support", "Error")
                        reader.Close()
                        myCommand.Dispose()
                        dbconn.Close()
                        ' A vendor that may be left blank on edit goes on; a named one that is gone stops it.
                        If cmbVendor.Text <> "" Then Exit Sub
                    End If

                    dbconn.Close()
                    ' Reopening gives the transaction below a connection with the vendor reader
                    ' released.
                    dbconn.Open()

                    'delete item first and then add back with updates
                    Dim trans As OleDb.OleDbTransaction = dbconn.BeginTransaction()
                    ' OleDb requires a command run on a connection with a pending transaction to
                    ' carry that transaction. It is set once here, and it covers both the DELETE
                    ' and the INSERT, since they reuse this command.
                    myCommand.Transaction = trans
                    ' Removes every row with this ProdId, so the insert below leaves exactly one
                    ' row for it.
                    myCommand.CommandText = "DELETE * FROM tblProduct WHERE ProdId = ?"
                    myCommand.Parameters.Clear()
                    myCommand.Parameters.AddWithValue("ProdId", Me.txtProdId.Text)
                    myCommand.Connection = dbconn
                    reader = CType(myCommand.ExecuteScalar, OleDb.OleDbDataReader)

                    ' Same column list and parameter order as in Add, so the ? markers line up
                    ' with the values in the same way.
                    myCommand.CommandText = "INSERT INTO tblProduct (ProdID, Category, Description, Description2, Cost, Price, Department, Qty, Taxable, VendorID, Notes) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
                    myCommand.Parameters.Clear()
                    myCommand.Parameters.AddWithValue("ProdID", Me.txtProdId.Text.Replace("'", ""))
                    myCommand.Parameters.AddWithValue("Category", Me.cmbCategory.Text)
                    myCommand.Parameters.AddWithValue("Description", Me.txtDescription.Text.Replace("'", ""))
                    myCommand.Parameters.AddWithValue("Description2", Me.txtDescription2.Text.Replace("'", ""))
                    myCommand.Parameters.AddWithValue("Cost", Me.txtCost.Text.Replace("'", ""))
                    myCommand.Parameters.AddWithValue("Price", Me.txtPrice.Text.Replace("'", ""))
                    myCommand.Parameters.AddWithValue("Department", Me.cmbDepartment.Text)
                    myCommand.Parameters.AddWithValue("Qty", Me.txtQty.Text.Replace("'", ""))
                    myCommand.Parameters.AddWithValue("Taxable", CType(Me.chkTaxable.CheckState, String))
                    myCommand.Parameters.AddWithValue("VendorID", strVendorId)
                    myCommand.Parameters.AddWithValue("Notes", Me.txtProdNotes.Text.Replace("'", ""))
                    myCommand.Connection = dbconn

                    reader = CType(myCommand.ExecuteScalar, OleDb.OleDbDataReader)
                    ' Commit makes the delete and the insert permanent together.
                    trans.Commit()

                    dbconn.Close()
                    MessageBox.Show("Item successfully updated", "Item updated")
                End If
            End If

            ' This reset also runs after the validation branches that only showed a message, not
            ' only after a commit. Only the vendor Exit Sub and an exception skip it.
            txtProdId.Clear()
            txtDescription.Clear()
            txtDescription2.Clear()
            txtCost.Clear()
            txtPrice.Clear()
            txtQty.Clear()
            chkTaxable.CheckState = CheckState.Checked
            cmbCategory.SelectedIndex = -1
            cmbDepartment.SelectedIndex = -1
            cmbVendor.SelectedIndex = -1
            txtProdNotes.Clear()
            txtSearch.Clear()
            txtProdId.Select()

        Catch ex As Exception
            MessageBox.Show("Error updating database." & vbCrLf & vbCrLf & "Please contact technical support" & vbCrLf & vbCrLf & ex.Message, "Error")
            myCommand.Dispose()
            ' Closing before Commit rolls the delete back.
            dbconn.Close()
        End Try

        ' Closes the connection on paths that leave it open, such as an empty tblSettings, where
        ' the reader was never closed.
        dbconn.Close()

    End Sub

    ''' <summary>
    ''' Closes the form without writing anything from the fields.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then deletes every tblProduct row whose ProdId equals the product ID
    ''' box. The success message does not depend on how many rows matched. The form is then reset
    ''' the same way as after Add.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Try

            If MessageBox.Show("Are you sure that you want to delete this item?", "Confirm Delete", MessageBoxButtons.YesNo) = DialogResult.Yes Then

                dbconn.Open()
                Dim myCommand As New OleDb.OleDbCommand
                myCommand.CommandText = "DELETE * FROM tblProduct WHERE ProdId = ?"
                myCommand.Parameters.AddWithValue("ProdId", Me.txtProdId.Text)
                myCommand.Connection = dbconn
                ' ExecuteScalar runs the DELETE, and with no result set it returns Nothing.
                Dim reader As OleDb.OleDbDataReader = CType(myCommand.ExecuteScalar, OleDb.OleDbDataReader)

                dbconn.Close()

                MessageBox.Show("Item successfully deleted", "Item deleted")

                txtProdId.Clear()
                txtDescription.Clear()
                txtDescription2.Clear()
                txtCost.Clear()
                txtPrice.Clear()
                txtQty.Clear()
                chkTaxable.CheckState = CheckState.Checked
                cmbCategory.SelectedIndex = -1
                cmbDepartment.SelectedIndex = -1
                cmbVendor.SelectedIndex = -1
                txtProdNotes.Clear()
                txtSearch.Clear()
                txtProdId.Select()

            Else
                'do nothing
            End If

        Catch ex As Exception
            ' After a failed delete the fields keep their values, so the same item can be tried
            ' again.
            MessageBox.Show("Error deleting product from the database.  Please contact technical support with the following message" & vbCrLf & vbCrLf & ex.Message)
        End Try

        ' Covers the exception path, where the connection may still be open.
        dbconn.Close()

    End Sub

    ''' <summary>
    ''' TextChanged fires on every edit, so the message appears only when the length becomes exactly
    ''' 14. Typing a 14th character shows it, a 15th does not, and the text itself is not shortened.
    ''' </summary>
    Private Sub txtProdId_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProdId.TextChanged
        If txtProdId.Text.Length = 14 Then
            MessageBox.Show("Product ID's are limited to 13 characters")
        End If
    End Sub

End Class
