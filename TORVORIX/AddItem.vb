''' <summary>
''' Form for entering a new product. On load it requires that the category, department and vendor
''' tables each hold at least one row, closing itself otherwise, and fills three drop-down lists
''' from them. The Add button validates the inputs, rejects a product ID already in tblProduct,
''' looks up the chosen vendor's ID by name, then inserts the product row and resets the form for
''' the next entry. Each database step opens and closes the shared dbconn connection, so each step
''' expects to find it closed. Cancel closes the form without writing anything.
''' </summary>
Public Class AddItem

    ''' <summary>
    ''' The designer setup must run before anything touches the controls; the combo boxes it creates
    ''' are filled later, in the Load handler.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Runs once when the form opens and gates the form on the three lookup tables before filling
    ''' the lists, so a new item can always pick an existing category, department and vendor.
    ''' </summary>
    Private Sub AddItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'open query and fill LIST
        dbconn.Open()
        Dim cmd As New System.Data.OleDb.OleDbCommand("SELECT * FROM tblCategory", dbconn)
        Dim rdr As OleDb.OleDbDataReader
        rdr = cmd.ExecuteReader

        ' One row is enough, so a single Read decides each check. The checks nest in the order
        ' category, department, vendor, and the message shown names the first table found empty.
        ' Closing and reopening dbconn between checks lets the next command run on a freshly
        ' opened connection.
        If rdr.Read = True Then
            dbconn.Close()
            dbconn.Open()
            Dim cmd3 As New System.Data.OleDb.OleDbCommand("SELECT * FROM tblDepartment", dbconn)
            Dim rdr3 As OleDb.OleDbDataReader
            rdr3 = cmd3.ExecuteReader

            If rdr3.Read = True Then
                dbconn.Close()
                dbconn.Open()
                Dim cmd2 As New System.Data.OleDb.OleDbCommand("SELECT * FROM tblVendor", dbconn)
                Dim rdr2 As OleDb.OleDbDataReader
                rdr2 = cmd2.ExecuteReader
                If rdr2.Read = True Then
                    dbconn.Close()
                    Dim strPath As String
                    strPath = Mid(Application.ExecutablePath, 1, Len(Application.ExecutablePath) - 14)
                    Dim strDestination As String = "Provider=Microsoft.JET.OLEDB.4.0;Data Source = pos.mdb"
                    dbconn.Open()
                    Dim ds As DataSet
                    Dim dt As DataTable
                    Dim dr As DataRow
                    ds = New DataSet

                    Dim da As OleDb.OleDbDataAdapter
                    da = New OleDb.OleDbDataAdapter
                    Dim Query As String
                    Dim cmd5 As OleDb.OleDbCommand
                    ' The adapter runs a single-column select, and Fill creates a table in ds.
                    ' Tables(0) is read back below as the result.
                    With da
                        .TableMappings.Add("tblCategory", "Category")

                        ''Get the category
                        Query = "Select [Category] from tblCategory"
                        cmd5 = New OleDb.OleDbCommand(Query, dbconn)
                        cmd5.CommandType = CommandType.Text
                        .SelectCommand = cmd5
                        .Fill(ds)
                        .Dispose()
                    End With

                    ds.AcceptChanges()
                    dt = ds.Tables(0)
                    ds.Dispose()
                    dbconn.Close()
                    cmbCategory.Items.Clear()
                    ' BeginUpdate and EndUpdate keep the combo box from repainting once per added
                    ' name.
                    cmbCategory.BeginUpdate()

                    For Each dr In dt.Rows
                        cmbCategory.Items.Add(dr.Item("Category").ToString)
                    Next

                    cmbCategory.EndUpdate()
                    Query = ""
                    cmd5.Dispose()
                    da.Dispose()
                    dr.Delete()
                    ' The table is emptied so the department fill that follows, into the same
                    ' DataSet, leaves only department rows to read from Tables(0).
                    dt.Clear()

                    dbconn.Open()
                    Dim cmd9 As OleDb.OleDbCommand
                    With da
                        .TableMappings.Add("tblDepartment", "Department")

                        'get the department
                        Query = "Select [Department] from tblDepartment"
                        cmd9 = New OleDb.OleDbCommand(Query, dbconn)
                        cmd9.CommandType = CommandType.Text
                        .SelectCommand = cmd9
                        .Fill(ds)
                        .Dispose()
                    End With

                    ds.AcceptChanges()
                    dt = ds.Tables(0)
                    ds.Dispose()
                    dbconn.Close()

                    ' Same pattern as the category list: Department values become the list items
                    ' as plain text.
                    cmbDepartment.Items.Clear()
                    cmbDepartment.BeginUpdate()

                    For Each dr In dt.Rows
                        cmbDepartment.Items.Add(dr.Item("Department").ToString)
                    Next

                    cmbDepartment.EndUpdate()
                    Query = ""
                    cmd9.Dispose()
                    da.Dispose()
                    dr.Delete()
                    dt.Clear()

                    dbconn.Open()
                    Dim cmd12 As OleDb.OleDbCommand
                    With da
                        .TableMappings.Add("tblVendor", "VName")

                        ''get the vendor
                        Query = "Select [VName] from tblVendor"
                        cmd12 = New OleDb.OleDbCommand(Query, dbconn)
                        cmd12.CommandType = CommandType.Text
                        .SelectCommand = cmd12
                        .Fill(ds)
                        .Dispose()
                    End With

                    ds.AcceptChanges()
                    dt = ds.Tables(0)
                    ds.Dispose()
                    dbconn.Close()

                    ' The vendor list holds names only; the matching VendorId is looked up by name
                    ' when an item is added.
                    cmbVendor.Items.Clear()
                    cmbVendor.BeginUpdate()

                    For Each dr In dt.Rows
                        cmbVendor.Items.Add(dr.Item("VName").ToString)
                    Next

                    cmbVendor.EndUpdate()
                    Query = ""
                    cmd12.Dispose()
                    da.Dispose()
                    dr.Delete()
                    dt.Clear()
                    dbconn.Close()
                Else
                    ' Without a vendor the form cannot save an item, so it closes right after the
                    ' message; the same holds for the department and category branches below.
                    MessageBox.Show("You must first add a VENDOR to the database." & vbCrLf & vbCrLf & "Please use the DATA menu to add a vendor")
                    dbconn.Close()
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
    ''' Quantity and price are checked first, and only for being empty, so text such as "0" or a
    ''' space passes. After that come the duplicate-ID check, the required selections, the vendor
    ''' lookup and the insert, in that order.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        If txtQty.Text = "" Then
            MessageBox.Show("you must enter a quantity on hand for this item")
        ElseIf txtPrice.Text = "" Then
            MessageBox.Show("You must enter a price")
        Else
            Dim mycommand As OleDb.OleDbCommand
            Dim myreader As OleDb.OleDbDataReader
            Dim strProdId As String
            Dim strDesc As String
            Dim strDesc2 As String
            Dim strCost As String
            Dim strPrice As String
            Dim strQty As String
            Dim strNotes As String

            ' Apostrophes are stripped from every text field, so "O'Brien" is stored as "OBrien".
            ' The duplicate check uses the same stripped ID as the insert, so both compare the
            ' same value.
            strProdId = txtProdId.Text.Replace("'", "")
            strDesc = txtDescription.Text.Replace("'", "")
            strDesc2 = txtDescription2.Text.Replace("'", "")
            strCost = txtCost.Text.Replace("'", "")
            strPrice = txtPrice.Text.Replace("'", "")
            strQty = txtQty.Text.Replace("'", "")
            strNotes = txtProdNotes.Text.Replace("'", "")

            'check to see if item id already exists
            dbconn.Open()
            ' The ? placeholder binds strProdId positionally. Any existing row with that ID blocks
            ' the insert.
            mycommand = New OleDb.OleDbCommand
            mycommand.CommandText = "SELECT * FROM tblProduct WHERE ProdId = ?"
            mycommand.Parameters.AddWithValue("@ProdId", strProdId)
            mycommand.Connection = dbconn
            myreader = mycommand.ExecuteReader
            ' On a match the user is sent back to the ID box. The connection is closed at the end
            ' of the method on this path as well.
            If myreader.Read = True Then
                MessageBox.Show("Product ID already exists.  Please use a different Product ID", "Error")
                txtProdId.Select()
            Else
                myreader.Close()
                mycommand.Dispose()
                dbconn.Close()
                ' Product ID, vendor, category and department are required in that order; only the
                ' first missing one is reported, and its control gets focus.
                Try
                    'enter data
                    If txtProdId.Text = "" Then
                        MessageBox.Show("Please enter a product ID", "Enter product ID")
                    ElseIf cmbVendor.Text = "" Then
                        MessageBox.Show("Please select a vendor from the list", "Select vendor")
                        cmbVendor.Select()

                        myreader.Close()
                        mycommand.Dispose()
                        dbconn.Close()
                    ElseIf cmbCategory.Text = "" Then
                        MessageBox.Show("Please select a category from the list", "Select category")
                        cmbCategory.Select()

                        myreader.Close()
                        mycommand.Dispose()
                        dbconn.Close()
                    ElseIf cmbDepartment.Text = "" Then
                        MessageBox.Show("Please select a department from the list", "Select department")
                        cmbDepartment.Select()
                        myreader.Close()
                        mycommand.Dispose()
                        dbconn.Close()
                    Else
                        myreader.Close()
                        mycommand.Dispose()
                        dbconn.Close()
                        ' The vendor combo holds names, so the name is turned back into its
                        ' VendorId before inserting. Parameters are cleared because the same
                        ' command object is reused from the duplicate check.
                        dbconn.Open()
                        'get vendor id
                        mycommand.CommandText = "SELECT * FROM tblVendor WHERE VName = ?"
                        mycommand.Parameters.Clear()
                        mycommand.Parameters.AddWithValue("@VName", cmbVendor.Text)
                        mycommand.Connection = dbconn
                        myreader = mycommand.ExecuteReader
                        If myreader.Read = True Then
                            ' The ID is kept as text in strVendorId and passed as the VendorID
                            ' parameter of the insert.
                            strVendorId = Convert.ToString(myreader("VendorId"))
                        Else
                            ' Reached when the vendor text matches no row, for example a name
                            ' typed in rather than picked from the list; nothing is inserted.
                            MessageBox.Show("Error updating database." & vbCrLf & vbCrLf & "Please contact technical support", "Error")
                            dbconn.Close()
                            Exit Sub
                        End If
                        myreader.Close()
                        mycommand.Dispose()
                        dbconn.Close()

                        dbconn.Open()
                        ' Taxable is written into the SQL text rather than bound: the CheckState
                        ' value concatenates as its number, 1 for checked and 0 for unchecked.
                        ' That leaves ten placeholders for the other ten columns.
                        mycommand.CommandText = "INSERT INTO tblProduct (ProdID, Category, Description, Description2, Cost, Price, Department, Qty, Taxable, VendorID, Notes) VALUES (?, ?, ?, ?, ?, ?, ?, ?, '" & chkTaxable.CheckState & "', ?, ?)"
                        mycommand.Parameters.Clear()
                        ' OleDb binds ? placeholders by position, not by these names, so the order
                        ' of the calls below must match the column list, skipping Taxable.
                        mycommand.Parameters.AddWithValue("@ProdID", txtProdId.Text.Replace("'", ""))
                        mycommand.Parameters.AddWithValue("@Category", cmbCategory.Text)
                        mycommand.Parameters.AddWithValue("@Description", txtDescription.Text.Replace("'", ""))
                        mycommand.Parameters.AddWithValue("@Description2", txtDescription2.Text.Replace("'", ""))
                        mycommand.Parameters.AddWithValue("@Cost", txtCost.Text.Replace("'", ""))
                        mycommand.Parameters.AddWithValue("@Price", txtPrice.Text.Replace("'", ""))
                        mycommand.Parameters.AddWithValue("@Department", cmbDepartment.Text)
                        mycommand.Parameters.AddWithValue("@Qty", txtQty.Text.Replace("'", ""))
                        mycommand.Parameters.AddWithValue("@VendorID", If(strVendorId, ""))
                        mycommand.Parameters.AddWithValue("@Notes", txtProdNotes.Text.Replace("'", ""))
                        mycommand.Connection = dbconn
                        ' Runs the INSERT; the statement returns no rows, and the insert is the
                        ' step that matters.
                        myreader = mycommand.ExecuteScalar
                        dbconn.Close()
                        MessageBox.Show("Item successfully added", "Item added")
                        txtProdId.Clear()
                        txtDescription.Clear()
                        txtDescription2.Clear()
                        txtCost.Clear()
                        txtPrice.Clear()
                        txtQty.Clear()
                        ' The reset makes Taxable checked again and clears all three selections,
                        ' so the next item starts from the same defaults.
                        chkTaxable.CheckState = CheckState.Checked
                        cmbCategory.SelectedIndex = -1
                        cmbDepartment.SelectedIndex = -1
                        cmbVendor.SelectedIndex = -1
                        txtProdNotes.Clear()
                        txtProdId.Select()
                    End If
                Catch ex As Exception
                    ' Any exception from the validation, lookup or insert steps lands here. The
                    ' message from the exception is shown to the user, and the connection is
                    ' closed.
                    MessageBox.Show("Error updating database." & vbCrLf & vbCrLf & "Please contact technical support" & vbCrLf & vbCrLf & ex.Message, "Error")
                    dbconn.Close()
                End Try
            End If
            ' Closes the connection on every path that reaches the end, including the duplicate-ID
            ' path.
            dbconn.Close()
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes the form; no changes are saved unless Add has already inserted them.
        Me.Close()
    End Sub
End Class
