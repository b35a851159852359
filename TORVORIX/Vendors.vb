' Keeps vendor records in the tblVendor table through a Windows form. A combo box lists the vendor
' names, choosing one fills the text boxes from that row, and the buttons add, replace or delete a
' row by VendorID. Each database step opens the shared dbconn connection and closes it before the
' next step reopens it, because opening a connection that is already open throws. After load, add,
' update and delete, the same block reloads all names into the combo box. The three button
' handlers then clear the text boxes and select index 0, which raises SelectedIndexChanged and
' loads the first vendor.
Option Explicit On

Imports System.Data.OleDb

Public Class Vendors
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form opens. A failure anywhere in the block leaves the combo box empty
    ''' and shows only the exception text.
    ''' </summary>
    Private Sub Vendors_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Populate the cmbVendors combo box with the vendor names
        Try
            Dim AppDirectory As String = Mid(Application.ExecutablePath, 1, Len(Application.ExecutablePath) - 14)

            'Create a Data Connection
            dbconn.Open()

            'Create a dataset
            Dim VendorDataSet As New DataSet
            Dim VendorDataAdapter As New OleDbDataAdapter
            Dim VendorQueryString As String
            Dim VendorCommand As OleDbCommand
            ' The adapter only reads here: it runs the select and fills a new DataSet, and no
            ' update commands are set.
            With VendorDataAdapter
                .TableMappings.Add("tblVendor", "VName")
                ' Only the name column is fetched. With no ORDER BY, the list order is the order
                ' in which the provider returns rows.
                VendorQueryString = "Select [VName] from tblVendor"
                VendorCommand = New OleDbCommand(VendorQueryString, dbconn)
                VendorCommand.CommandType = CommandType.Text
                .SelectCommand = VendorCommand
                .Fill(VendorDataSet)
                .Dispose()
            End With
            VendorDataSet.AcceptChanges()
            Dim dtVendor As DataTable
            ' The table is taken by position, so the name it was given in the dataset does not
            ' matter to the loop below.
            dtVendor = VendorDataSet.Tables(0)
            VendorDataSet.Dispose()
            dbconn.Close()

            'Bind the data
            cmbVendors.Items.Clear()
            ' BeginUpdate and EndUpdate hold back repainting until every name has been added.
            cmbVendors.BeginUpdate()
            For Each row As DataRow In dtVendor.Rows
                ' A null VName gives an empty item, because DBNull.ToString returns an empty
                ' string. Choosing that item later searches for VName = "" and finds no row.
                cmbVendors.Items.Add(row.Item("VName").ToString())
            Next
            cmbVendors.EndUpdate()

            VendorQueryString = ""

            VendorCommand.Dispose()
            VendorDataAdapter.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Runs after both success and failure, so a connection left open by an exception in Fill
        ' is closed. Closing an already closed connection does nothing.
        dbconn.Close()
        ' Puts the cursor in the ID box, ready for typing a new vendor.
        txtVendorID.Select()
    End Sub

    ''' <summary>
    ''' Loads the chosen vendor's row into the text boxes. It also runs when code sets
    ''' SelectedIndex, which is how the refresh blocks refill the form.
    ''' </summary>
    Private Sub cmbVendors_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVendors.SelectedIndexChanged
        Try
            dbconn.Open()
            ' OleDb binds ? markers by position, so the parameter name is only a label.
            Dim dc As New OleDbCommand("SELECT * FROM tblVendor WHERE VName = ?", dbconn)
            ' If SelectedIndex is -1, Items(-1) throws and the catch shows the message, leaving
            ' the boxes as they were.
            dc.Parameters.AddWithValue("@VName", Convert.ToString(cmbVendors.Items(cmbVendors.SelectedIndex)))
            Dim dr As OleDbDataReader = dc.ExecuteReader
            ' Only the first matching row is read. If two vendors share a name, the second can
            ' never be loaded from the list. Loading makes the ID box read-only, so Update and
            ' Delete use the ID that came from the row.
            If dr.Read() Then
                'The vendor exists in the database.  Load info
                txtVendorID.ReadOnly = True
                ' Each column follows the same rule: DBNull becomes an empty box, and any other
                ' value is converted to text.
                If dr("VendorID") Is System.DBNull.Value Then
                    txtVendorID.Text = String.Empty
                Else
                    ' Option Strict is not on, so the column value is converted to String
                    ' implicitly, whatever type the column holds.
                    txtVendorID.Text = dr("VendorID")
                End If
                If dr("VName") Is System.DBNull.Value Then
                    txtName.Text = String.Empty
                Else
                    txtName.Text = dr("VName")
                End If
                If dr("Address") Is System.DBNull.Value Then
                    txtAddress.Text = String.Empty
                Else
                    txtAddress.Text = dr("Address")
                End If
                If dr("Address2") Is System.DBNull.Value Then
                    txtAddress2.Text = String.Empty
                Else
                    txtAddress2.Text = dr("Address2")
                End If
                If dr("City") Is System.DBNull.Value Then
                    txtCity.Text = String.Empty
                Else
                    txtCity.Text = dr("City")
                End If
                If dr("State") Is System.DBNull.Value Then
                    txtState.Text = String.Empty
                Else
                    txtState.Text = dr("State")
                End If
                If dr("Zip") Is System.DBNull.Value Then
                    txtZip.Text = String.Empty
                Else
                    txtZip.Text = dr("Zip")
                End If
                If dr("Phone") Is System.DBNull.Value Then
                    txtPhone.Text = String.Empty
                Else
                    txtPhone.Text = dr("Phone")
                End If
                If dr("Fax") Is System.DBNull.Value Then
                    txtFax.Text = String.Empty
                Else
                    txtFax.Text = dr("Fax")
                End If
                If dr("Email") Is System.DBNull.Value Then
                    txtEmail.Text = String.Empty
                Else
                    txtEmail.Text = dr("Email")
                End If
                If dr("Contact") Is System.DBNull.Value Then
                    txtContact.Text = String.Empty
                Else
                    txtContact.Text = dr("Contact")
                End If
                If dr("CreditLine") Is System.DBNull.Value Then
                    txtCredit.Text = String.Empty
                Else
                    txtCredit.Text = dr("CreditLine")
                End If
                If dr("AccountNum") Is System.DBNull.Value Then
                    txtAcctNum.Text = String.Empty
                Else
                    txtAcctNum.Text = dr("AccountNum")
                End If
            Else
                'Vendor doesn't exist.  Probably a new vendor being added
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        dbconn.Close()
    End Sub

    ''' <summary>
    ''' Checks the typed ID for a clash, inserts the new row, then always runs the refresh block.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        'First, make sure the VendorID isn't already in the database
        Try
            'OPEN THE DATABASE CONNECTION
            dbconn.Open()

            ' The ID is checked as it will be stored, apostrophes removed.
            Dim SQLcommand As New OleDbCommand("SELECT * FROM tblVendor WHERE VendorId = ?", dbconn)
            ' With apostrophes removed, typing O'1 checks for O1, the same value the insert below
            ' stores.
            SQLcommand.Parameters.AddWithValue("@VendorID", txtVendorID.Text.Replace("'", ""))
            Dim dr As OleDbDataReader = SQLcommand.ExecuteReader
            'IF THE QUERY RETURNED (even 1 record) THEN ALERT THE USER
            If dr.Read Then
                'We found the vendor ID in the database, prompt the user to enter another
                MessageBox.Show("Vendor ID already exists.  Please enter a different Vendor ID")
                ' Closing here matters on both branches. The insert branch reopens the connection,
                ' and Open on an open connection throws.
                dbconn.Close()
            Else
                dbconn.Close()
                'The vendor ID is new.  
                'Let's add the vendor to the database.
                Try
                    'OPEN THE DATABASE CONNECTION
                    dbconn.Open()
                    'THE SQL STATEMENT
                    Dim sqlStr As String
                    ' No column list is given, so the thirteen values fill the table's columns in
                    ' their defined order. The parameters below must be added in exactly that
                    ' order.
                    sqlStr = "INSERT INTO tblVendor VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?)"
                    'Create the ADO command to execute the SQL statement
                    Dim cmd2 As New OleDbCommand(sqlStr, dbconn)
                    ' Every value has its apostrophes stripped before storing. For example, a name
                    ' typed as Joe's Supply is saved as Joes Supply.
                    cmd2.Parameters.AddWithValue("@VendorID", txtVendorID.Text.Replace("'", ""))
                    cmd2.Parameters.AddWithValue("@VName", txtName.Text.Replace("'", ""))
                    cmd2.Parameters.AddWithValue("@Address", txtAddress.Text.Replace("'", ""))
                    cmd2.Parameters.AddWithValue("@Address2", txtAddress2.Text.Replace("'", ""))
                    cmd2.Parameters.AddWithValue("@City", txtCity.Text.Replace("'", ""))
                    cmd2.Parameters.AddWithValue("@State", txtState.Text.Replace("'", ""))
                    cmd2.Parameters.AddWithValue("@Zip", txtZip.Text.Replace("'", ""))
                    cmd2.Parameters.AddWithValue("@Phone", txtPhone.Text.Replace("'", ""))
                    cmd2.Parameters.AddWithValue("@Fax", txtFax.Text.Replace("'", ""))
                    cmd2.Parameters.AddWithValue("@Email", txtEmail.Text.Replace("'", ""))
                    cmd2.Parameters.AddWithValue("@Contact", txtContact.Text.Replace("'", ""))
                    cmd2.Parameters.AddWithValue("@CreditLine", txtCredit.Text.Replace("'", ""))
                    cmd2.Parameters.AddWithValue("@AccountNum", txtAcctNum.Text.Replace("'", ""))
                    'Execute the SQL statement
                    Dim dr2 As OleDbDataReader = cmd2.ExecuteScalar
                    'CLOSE THE DATABASE CONNECTION
                    dbconn.Close()
                    'DISPOSE OF THE COMMAND
                    cmd2.Dispose()
                    'SHOW THAT THE TABLE WAS UPDATED SUCCESSFULLY
                    MessageBox.Show("Vendor successfully added")
                Catch ex As Exception
                    'THERE WAS AN ERROR ADDING THE RECORD TO THE TABLE
                    MessageBox.Show("Error adding information to the database.  Please contact support with the following error" & vbCrLf & vbCrLf & ex.Message)
                    ' The connection is closed on failure so the refresh block below can open it
                    ' again.
                    dbconn.Close()
                End Try
            End If
        Catch ex As Exception
            ' Reached when the duplicate check itself fails. The insert is not attempted.
            MessageBox.Show("Error searching database.  Please contact support with the following message" & vbCrLf & vbCrLf & ex.Message)
            dbconn.Close()
        End Try

        ' Runs in every case: after a successful add, a refused duplicate or an error. When it
        ' reaches the end, it clears whatever was typed.
        Try
            Dim AppDirectory As String = Mid(Application.ExecutablePath, 1, Len(Application.ExecutablePath) - 14)

            'Create a Data Connection
            dbconn.Open()

            'Create a dataset
            Dim VendorDataSet As New DataSet
            Dim VendorDataAdapter As New OleDbDataAdapter
            Dim VendorQueryString As String
            Dim VendorCommand As OleDbCommand
            With VendorDataAdapter
                .TableMappings.Add("tblVendor", "VName")
                VendorQueryString = "Select [VName] from tblVendor"
                VendorCommand = New OleDbCommand(VendorQueryString, dbconn)
                VendorCommand.CommandType = CommandType.Text
                .SelectCommand = VendorCommand
                .Fill(VendorDataSet)
                .Dispose()
            End With
            VendorDataSet.AcceptChanges()
            Dim dtVendor As DataTable
            dtVendor = VendorDataSet.Tables(0)
            VendorDataSet.Dispose()
            dbconn.Close()

            'Bind the data
            cmbVendors.Items.Clear()
            cmbVendors.BeginUpdate()
            For Each row As DataRow In dtVendor.Rows
                cmbVendors.Items.Add(row.Item("VName").ToString())
            Next
            cmbVendors.EndUpdate()

            VendorQueryString = ""

            VendorCommand.Dispose()
            VendorDataAdapter.Dispose()

            'Clear information
            txtVendorID.Text = ""
            txtName.Text = ""
            txtAddress.Text = ""
            txtAddress2.Text = ""
            txtCity.Text = ""
            txtState.Text = ""
            txtZip.Text = ""
            txtPhone.Text = ""
            txtFax.Text = ""
            txtEmail.Text = ""
            txtContact.Text = ""
            txtCredit.Text = ""
            txtAcctNum.Text = ""
            ' Selecting index 0 raises SelectedIndexChanged, which refills the just-cleared boxes
            ' with the first listed vendor.
            cmbVendors.SelectedIndex = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Update deletes the row with this VendorID and then inserts a fresh row with the same ID, on
    ''' one connection and in one transaction, so an error in the insert keeps the old row.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        ' The text boxes are read as they are, so whatever the user edited after loading is what
        ' gets written.
        Try
            'OPEN THE DATABASE CONNECTION
            dbconn.Open()

            ' The delete and the insert both join this transaction. Nothing is permanent until
            ' Commit.
            Dim trans As OleDbTransaction = dbconn.BeginTransaction()
            'UPDATE THE RECORD
            Dim sqlCommand1 As New OleDbCommand("DELETE * FROM tblVendor WHERE VendorID = ?", dbconn)
            ' A command on a connection with a pending transaction must be given that transaction,
            ' or OleDb refuses to execute it.
            sqlCommand1.Transaction = trans
            sqlCommand1.Parameters.AddWithValue("@VendorID", txtVendorID.Text)
            ' If no row has this ID, the delete removes nothing and the insert then adds a new
            ' vendor with this ID.
            Dim dr As OleDbDataReader = sqlCommand1.ExecuteScalar
            'THE SQL STATEMENT
            Dim sqlStr As String
            ' This is the same positional insert as in Add, so parameter order must again follow
            ' the table's column order.
            sqlStr = "INSERT INTO tblVendor VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?)"
            'Create the ADO command to execute the SQL statement
            Dim cmd As New OleDbCommand(sqlStr, dbconn)
            cmd.Transaction = trans
            ' The ID is kept as it is stored, so the row is replaced under the same ID.
            cmd.Parameters.AddWithValue("@VendorID", txtVendorID.Text)
            cmd.Parameters.AddWithValue("@VName", txtName.Text.Replace("'", ""))
            cmd.Parameters.AddWithValue("@Address", txtAddress.Text.Replace("'", ""))
            cmd.Parameters.AddWithValue("@Address2", txtAddress2.Text.Replace("'", ""))
            cmd.Parameters.AddWithValue("@City", txtCity.Text.Replace("'", ""))
            cmd.Parameters.AddWithValue("@State", txtState.Text.Replace("'", ""))
            cmd.Parameters.AddWithValue("@Zip", txtZip.Text.Replace("'", ""))
            cmd.Parameters.AddWithValue("@Phone", txtPhone.Text.Replace("'", ""))
            cmd.Parameters.AddWithValue("@Fax", txtFax.Text.Replace("'", ""))
            cmd.Parameters.AddWithValue("@Email", txtEmail.Text.Replace("'", ""))
            cmd.Parameters.AddWithValue("@Contact", txtContact.Text.Replace("'", ""))
            cmd.Parameters.AddWithValue("@CreditLine", txtCredit.Text.Replace("'", ""))
            cmd.Parameters.AddWithValue("@AccountNum", txtAcctNum.Text.Replace("'", ""))
            'Execute the SQL statement
            Dim dr2 As OleDbDataReader = cmd.ExecuteScalar
            ' After Commit, the removal of the old row and the new row stand together.
            trans.Commit()
            'CLOSE THE DATABASE CONNECTION
            dbconn.Close()
            'DISPOSE OF THE COMMAND
            cmd.Dispose()
            'SHOW THAT THE TABLE WAS UPDATED SUCCESSFULLY
            MessageBox.Show("Vendor successfully updated")

        Catch ex As Exception
            'THERE WAS AN ERROR UPDATING THE TABLE
            MessageBox.Show("Error updating database.  Please contact support with the following error" & vbCrLf & vbCrLf & ex.Message)
            ' Closes the connection after a failure in either statement so the refresh below can
            ' open it. Closing before Commit rolls the delete back.
            dbconn.Close()
        End Try

        ' Runs after both success and failure. It reloads the names, which may have changed, and
        ' then clears the form.
        Try
            Dim AppDirectory As String = Mid(Application.ExecutablePath, 1, Len(Application.ExecutablePath) - 14)

            'Create a Data Connection
            dbconn.Open()

            'Create a dataset
            Dim VendorDataSet As New DataSet
            Dim VendorDataAdapter As New OleDbDataAdapter
            Dim VendorQueryString As String
            Dim VendorCommand As OleDbCommand
            With VendorDataAdapter
                .TableMappings.Add("tblVendor", "VName")
                VendorQueryString = "Select [VName] from tblVendor"
                VendorCommand = New OleDbCommand(VendorQueryString, dbconn)
                VendorCommand.CommandType = CommandType.Text
                .SelectCommand = VendorCommand
                .Fill(VendorDataSet)
                .Dispose()
            End With
            VendorDataSet.AcceptChanges()
            Dim dtVendor As DataTable
            dtVendor = VendorDataSet.Tables(0)
            VendorDataSet.Dispose()
            dbconn.Close()

            'Bind the data
            cmbVendors.Items.Clear()
            cmbVendors.BeginUpdate()
            For Each row As DataRow In dtVendor.Rows
                cmbVendors.Items.Add(row.Item("VName").ToString())
            Next
            cmbVendors.EndUpdate()

            VendorQueryString = ""

            VendorCommand.Dispose()
            VendorDataAdapter.Dispose()

            'Clear information
            txtVendorID.Text = ""
            txtName.Text = ""
            txtAddress.Text = ""
            txtAddress2.Text = ""
            txtCity.Text = ""
            txtState.Text = ""
            txtZip.Text = ""
            txtPhone.Text = ""
            txtFax.Text = ""
            txtEmail.Text = ""
            txtContact.Text = ""
            txtCredit.Text = ""
            txtAcctNum.Text = ""
            ' Raises SelectedIndexChanged, so the first vendor is shown after an update. On an
            ' empty list this throws, and the catch shows the message.
            cmbVendors.SelectedIndex = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes by the ID in the box after confirmation, then refreshes the list.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Answering No skips the delete, but the refresh below still runs and clears the form.
        Dim response As DialogResult = MessageBox.Show("Are you sure you want to delete this vendor?", "Confirm Delete", MessageBoxButtons.YesNo)
        If response = DialogResult.Yes Then
            Try
                'OPEN THE DATABASE CONNECTION
                dbconn.Open()

                'DELETE THE RECORD
                Dim sqlCommand1 As New OleDbCommand("DELETE * FROM tblVendor WHERE VendorID = ?", dbconn)
                sqlCommand1.Parameters.AddWithValue("@VendorID", txtVendorID.Text)
                ' The number of rows removed is never checked, so an ID that matches no row gives
                ' no message.
                Dim dr As OleDbDataReader = sqlCommand1.ExecuteScalar
                'CLOSE THE DATABASE CONNECTION
                dbconn.Close()
                'DISPOSE OF THE COMMAND
                sqlCommand1.Dispose()
                txtVendorID.Text = ""
                txtName.Text = ""
                txtAddress.Text = ""
                txtAddress2.Text = ""
                txtCity.Text = ""
                txtState.Text = ""
                txtZip.Text = ""
                txtPhone.Text = ""
                txtFax.Text = ""
                txtEmail.Text = ""
                txtContact.Text = ""
                txtCredit.Text = ""
                txtAcctNum.Text = ""
                ' This loads the first vendor again, and the refresh below then selects index 0 a
                ' second time. On an empty list this throws, and the catch shows the message.
                cmbVendors.SelectedIndex = 0
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                ' Closing a connection that is already closed, as after a failure in the selection
                ' above, does nothing.
                dbconn.Close()
            End Try
        End If

        ' Runs whether or not the user confirmed, rebuilding the list so a deleted name
        ' disappears.
        Try
            Dim AppDirectory As String = Mid(Application.ExecutablePath, 1, Len(Application.ExecutablePath) - 14)

            'Create a Data Connection
            dbconn.Open()

            'Create a dataset
            Dim VendorDataSet As New DataSet
            Dim VendorDataAdapter As New OleDbDataAdapter
            Dim VendorQueryString As String
            Dim VendorCommand As OleDbCommand
            With VendorDataAdapter
                .TableMappings.Add("tblVendor", "VName")
                VendorQueryString = "Select [VName] from tblVendor"
                VendorCommand = New OleDbCommand(VendorQueryString, dbconn)
                VendorCommand.CommandType = CommandType.Text
                .SelectCommand = VendorCommand
                .Fill(VendorDataSet)
                .Dispose()
            End With
            VendorDataSet.AcceptChanges()
            Dim dtVendor As DataTable
            dtVendor = VendorDataSet.Tables(0)
            VendorDataSet.Dispose()
            dbconn.Close()

            'Bind the data
            cmbVendors.Items.Clear()
            cmbVendors.BeginUpdate()
            For Each row As DataRow In dtVendor.Rows
                cmbVendors.Items.Add(row.Item("VName").ToString())
            Next
            cmbVendors.EndUpdate()

            VendorQueryString = ""

            VendorCommand.Dispose()
            VendorDataAdapter.Dispose()

            'Clear information
            txtVendorID.Text = ""
            txtName.Text = ""
            txtAddress.Text = ""
            txtAddress2.Text = ""
            txtCity.Text = ""
            txtState.Text = ""
            txtZip.Text = ""
            txtPhone.Text = ""
            txtFax.Text = ""
            txtEmail.Text = ""
            txtContact.Text = ""
            txtCredit.Text = ""
            txtAcctNum.Text = ""
            ' Selecting index 0 again loads the first remaining vendor into the boxes cleared just
            ' above.
            cmbVendors.SelectedIndex = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Closing the form is all this does; no database work is involved.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


End Class
