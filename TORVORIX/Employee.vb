Imports ADODB
''' <summary>
''' Form for viewing, adding, editing and deleting rows of tblEmployee. Each database handler opens
''' dbconn itself and closes it before returning. Add, Edit and Delete each reload the name list
''' afterwards, except when Add finds the ID taken or the delete step of Edit fails.
''' </summary>
Public Class Employee
    Dim intindex As Integer
    ' The ID of the employee picked in the combo, which Edit replaces even when the ID box is changed.
    Dim strPickedEmpId As String = ""

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Employee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only level 3, the value the Admin box stores, gets past this check. A level 1 employee
        ' gets the message and the form closes without touching the database.
        If intEmpLevel < 3 Then
            MessageBox.Show("You do not have authorization to view employee information", "Error")
            Me.Close()
        Else
            Try
                ' The list holds names only; the ID, password and level are fetched for a name
                ' when it is picked.
                dbconn.Open()
                'Load employees into combo box
                Dim oDs As New DataSet()
                Dim oAdp As New OleDb.OleDbDataAdapter
                Dim strSelectQuery As String
                Dim oCmd As OleDb.OleDbCommand
                With oAdp
                    .TableMappings.Add("tblEmployee", "Name")
                    strSelectQuery = "Select [Name] from tblEmployee ORDER BY Name"
                    oCmd = New OleDb.OleDbCommand(strSelectQuery, dbconn)
                    oCmd.CommandType = CommandType.Text
                    .SelectCommand = oCmd
                    .Fill(oDs)
                    .Dispose()
                End With
                oDs.AcceptChanges()
                Dim dtb As DataTable
                ' Tables(0) takes the single table Fill created, whatever name the mapping gave
                ' it.
                dtb = oDs.Tables(0)
                oDs.Dispose()

                ' The connection closes as soon as Fill returns; the rows are already in dtb, so
                ' the combo is filled from memory.
                dbconn.Close()

                cmbEmployee.Items.Clear()
                ' BeginUpdate and EndUpdate hold back redrawing, so the control repaints once
                ' after all names are added.
                cmbEmployee.BeginUpdate()

                Dim pRow As DataRow
                For Each pRow In dtb.Rows
                    ' Names are added in the ORDER BY order, so the combo shows them
                    ' alphabetically.
                    cmbEmployee.Items.Add(pRow("Name").ToString)
                Next
                cmbEmployee.EndUpdate()
                strSelectQuery = ""
                oCmd.Dispose()
                oAdp.Dispose()
            Catch oEx As Exception
                MessageBox.Show(oEx.Message)

            End Try

        End If

        ' Runs on both branches and after an exception. Close on an already closed OleDbConnection
        ' does nothing, so closing again after the success path is allowed.
        dbconn.Close()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            dbconn.Open()
            'Check that the employeeID is unique
            DbCommand.CommandText = "SELECT * FROM tblEmployee WHERE EmpId = ?"
            ' DbCommand is used outside this method, so its parameters are cleared before use and
            ' again after execution, keeping a stale value from binding to the next query.
            DbCommand.Parameters.Clear()
            DbCommand.Parameters.AddWithValue("@EmpId", txtEmpId.Text)
            DbCommand.Connection = dbconn
            DbReader = DbCommand.ExecuteReader()
            DbCommand.Parameters.Clear()
            ' Any returned row means the ID already exists. The reader is closed before the
            ' connection because the insert reopens it.
            If DbReader.Read Then
                DbReader.Close()
                dbconn.Close()
                MessageBox.Show("Employee ID is already taken.")
            Else
                DbReader.Close()
                dbconn.Close()
                'Add new employee
                'Check if employee is an admin
                If chkAdmin.CheckState = CheckState.Checked Then
                    ' Level 3 marks an admin, matching the check in Employee_Load; anything else
                    ' is stored as 1.
                    intNewEmpLevel = 3
                Else
                    intNewEmpLevel = 1
                End If
                Try
                    dbconn.Open()

                    ' With no column list, the four values fill tblEmployee's columns in table
                    ' order, so the parameters must be added in that same order.
                    Dim cmd As New OleDb.OleDbCommand("INSERT INTO tblEmployee VALUES (?, ?, ?, ?)", dbconn)
                    cmd.Parameters.AddWithValue("@EmpId", txtEmpId.Text)
                    cmd.Parameters.AddWithValue("@Password", txtPassword.Text)
                    cmd.Parameters.AddWithValue("@Name", txtName.Text)
                    cmd.Parameters.AddWithValue("@Level", intNewEmpLevel)
                    ' ExecuteScalar is what runs the insert; an INSERT returns no rows.
                    Dim objReader As OleDb.OleDbDataReader = CType(cmd.ExecuteScalar(), OleDb.OleDbDataReader)
                    MessageBox.Show("Employee added successfuly", "Employee added")
                    cmd.Dispose()
                    dbconn.Close()
                    txtName.Text = ""
                    txtEmpId.Text = ""
                    txtPassword.Text = ""
                    chkAdmin.CheckState = CheckState.Unchecked
                    cmbEmployee.Text = "**Select Employee**"
                    ' Clearing the picked ID makes the next Edit fall back to whatever is typed in
                    ' the ID box.
                    strPickedEmpId = ""
                Catch oEx As Exception
                    MessageBox.Show("Error adding employee to database" + vbCrLf + "Please contact technical support" + vbCrLf + vbCrLf + oEx.Message, "Error")
                    DbCommand.Dispose()
                    DbReader.Close()
                    dbconn.Close()
                End Try

                ' Runs whether the insert succeeded or failed, so the list shows the table as it
                ' stands after an attempted add.
                Try
                    dbconn.Open()
                    'Load employees into combo box
                    Dim oDs As New DataSet()
                    Dim oAdp As New OleDb.OleDbDataAdapter
                    Dim strSelectQuery As String
                    Dim oCmd As OleDb.OleDbCommand
                    With oAdp
                        .TableMappings.Add("tblEmployee", "Name")
                        strSelectQuery = "Select [Name] from tblEmployee ORDER BY Name"
                        oCmd = New OleDb.OleDbCommand(strSelectQuery, dbconn)
                        oCmd.CommandType = CommandType.Text
                        .SelectCommand = oCmd
                        .Fill(oDs)
                        .Dispose()
                    End With
                    oDs.AcceptChanges()
                    Dim dtb As DataTable
                    dtb = oDs.Tables(0)
                    oDs.Dispose()

                    dbconn.Close()

                    cmbEmployee.Items.Clear()
                    cmbEmployee.BeginUpdate()

                    Dim pRow As DataRow
                    For Each pRow In dtb.Rows
                        cmbEmployee.Items.Add(pRow("Name").ToString)
                    Next
                    cmbEmployee.EndUpdate()
                    strSelectQuery = ""
                    oCmd.Dispose()
                    oAdp.Dispose()
                Catch oEx As Exception
                    MessageBox.Show(oEx.Message)

                End Try

            End If

        Catch oEx As Exception
            ' Only failures of the uniqueness check land here; the insert and the reload have
            ' their own handlers.
            dbconn.Close()
            MessageBox.Show("Error verifying Employee ID.  Please contact technical support with the following message." + vbCrLf + vbCrLf + oEx.Message)

        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        'Save the employee changes out
        ' The delete and the insert below are one transaction, so a failed insert keeps the old row.
        Dim trans As OleDb.OleDbTransaction
        Try
            dbconn.Open()
            ' Both commands must carry this transaction, since OLE DB refuses to execute a command
            ' without it on a connection with a pending local transaction.
            trans = dbconn.BeginTransaction()
            ' DELETE * is the Access/Jet form of a row delete.
            Dim cmd As New OleDb.OleDbCommand("DELETE * FROM tblEmployee WHERE EmpID = ?", dbconn)
            cmd.Transaction = trans
            ' Example: picking an employee with ID E7 and retyping the box as E9 deletes E7 and
            ' inserts E9, moving the record to the new ID. With nothing picked, the typed ID is
            ' deleted and then reinserted.
            cmd.Parameters.AddWithValue("@EmpID", If(strPickedEmpId = "", txtEmpId.Text, strPickedEmpId))
            Dim objReader As OleDb.OleDbDataReader = CType(cmd.ExecuteScalar(), OleDb.OleDbDataReader)
            cmd.Dispose()
        Catch oEx As Exception
            MessageBox.Show("Error editing employee information" + vbCrLf + "Please contact technical support" + vbCrLf + oEx.Message, "Error")
            DbCommand.Dispose()
            dbconn.Close()
            ' Leaving here skips the insert, so trans is always set whenever the second block
            ' runs.
            Exit Sub
        End Try
        'Check if employee is an admin
        If chkAdmin.CheckState = CheckState.Checked Then
            intNewEmpLevel = 3
        Else
            intNewEmpLevel = 1
        End If
        Try
            Dim cmd As New OleDb.OleDbCommand("INSERT INTO tblEmployee VALUES (?, ?, ?, ?)", dbconn)
            cmd.Transaction = trans
            cmd.Parameters.AddWithValue("@EmpId", txtEmpId.Text)
            cmd.Parameters.AddWithValue("@Password", txtPassword.Text)
            cmd.Parameters.AddWithValue("@Name", txtName.Text)
            cmd.Parameters.AddWithValue("@Level", intNewEmpLevel)
            Dim objReader As OleDb.OleDbDataReader = CType(cmd.ExecuteScalar(), OleDb.OleDbDataReader)
            ' Commit comes only after the insert, so the delete and the insert become permanent
            ' together.
            trans.Commit()
            MessageBox.Show("Employee information successfully edited", "Employee edited")
            cmd.Dispose()
            dbconn.Close()
            txtName.Text = ""
            txtEmpId.Text = ""
            txtPassword.Text = ""
            chkAdmin.CheckState = CheckState.Unchecked
            cmbEmployee.Text = "**Select Employee**"
            strPickedEmpId = ""
        Catch oEx As Exception
            MessageBox.Show("Error editing employee information" + vbCrLf + "Please contact technical support" + vbCrLf + oEx.Message, "Error")
            DbCommand.Dispose()
            ' Closing before Commit rolls the delete back.
            dbconn.Close()
        End Try

        ' The reload runs after both a committed and a rolled-back edit.
        Try
            dbconn.Open()
            'Load employees into combo box
            Dim oDs As New DataSet()
            Dim oAdp As New OleDb.OleDbDataAdapter
            Dim strSelectQuery As String
            Dim oCmd As OleDb.OleDbCommand
            With oAdp
                .TableMappings.Add("tblEmployee", "Name")
                strSelectQuery = "Select [Name] from tblEmployee ORDER BY Name"
                oCmd = New OleDb.OleDbCommand(strSelectQuery, dbconn)
                oCmd.CommandType = CommandType.Text
                .SelectCommand = oCmd
                .Fill(oDs)
                .Dispose()
            End With
            oDs.AcceptChanges()
            Dim dtb As DataTable
            dtb = oDs.Tables(0)
            oDs.Dispose()

            dbconn.Close()

            cmbEmployee.Items.Clear()
            cmbEmployee.BeginUpdate()

            Dim pRow As DataRow
            For Each pRow In dtb.Rows
                cmbEmployee.Items.Add(pRow("Name").ToString)
            Next
            cmbEmployee.EndUpdate()
            strSelectQuery = ""
            oCmd.Dispose()
            oAdp.Dispose()
        Catch oEx As Exception
            MessageBox.Show(oEx.Message)

        End Try
    End Sub

    Private Sub cmbEmployee_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEmployee.SelectedIndexChanged
        dbconn.Open()
        ' The lookup is by name, so if two employees share a name, the first row read fills the
        ' form.
        Dim SearchCmd As New OleDb.OleDbCommand("SELECT * FROM tblEmployee WHERE Name = ? ORDER BY Name", dbconn)
        SearchCmd.Parameters.AddWithValue("@Name", cmbEmployee.Text)
        Dim SearchReader As OleDb.OleDbDataReader
        SearchReader = SearchCmd.ExecuteReader
        If SearchReader.Read Then
            txtName.Text = SearchReader.Item("Name")
            txtEmpId.Text = SearchReader.Item("EmpID")
            ' Remembered so that Edit replaces this row even if the ID box is changed afterwards.
            strPickedEmpId = txtEmpId.Text
            txtPassword.Text = SearchReader.Item("Password")
            ' Only level 3 ticks Admin. Any other stored level shows as unchecked and would be
            ' saved back as 1 by Add or Edit.
            If SearchReader.Item("Level") = 3 Then
                chkAdmin.CheckState = CheckState.Checked
            Else
                'chk as not an admin
                chkAdmin.CheckState = CheckState.Unchecked

            End If
            dbconn.Close()
            SearchCmd.Dispose()
        Else
            MessageBox.Show("Error retrieving employee information. Please contact technical support", "Error")
            dbconn.Close()
            SearchCmd.Dispose()

        End If

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Button2 makes No the default answer, so pressing Enter does not delete.
        If MessageBox.Show("Are you sure you want to delete this employee?", "Delete Employee?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            Try
                dbconn.Open()
                Dim cmd As New OleDb.OleDbCommand("DELETE * FROM tblEmployee WHERE EmpID = ?", dbconn)
                ' Deletes by the ID box, not the picked ID, so an edited box deletes the typed ID.
                cmd.Parameters.AddWithValue("@EmpID", txtEmpId.Text)
                Dim objReader As OleDb.OleDbDataReader = CType(cmd.ExecuteScalar(), OleDb.OleDbDataReader)
                cmd.Dispose()
                dbconn.Close()
                MessageBox.Show("Employee successfully deleted")
                strPickedEmpId = ""
                txtName.Text = ""
                txtEmpId.Text = ""
                txtPassword.Text = ""
                chkAdmin.CheckState = CheckState.Unchecked
                cmbEmployee.Text = "**Select Employee**"


            Catch oEx As Exception
                MessageBox.Show("Error deleting employee information" + vbCrLf + "Please contact technical support" + vbCrLf + oEx.Message, "Error")
                DbCommand.Dispose()
                dbconn.Close()
            End Try
        End If


        'Update the combobox with employees that aren't deleted
        Try
            ' This refresh runs even when the user answers No to the delete prompt.
            dbconn.Open()
            'Load employees into combo box
            Dim oDs As New DataSet()
            Dim oAdp As New OleDb.OleDbDataAdapter
            Dim strSelectQuery As String
            Dim oCmd As OleDb.OleDbCommand
            With oAdp
                .TableMappings.Add("tblEmployee", "Name")
                strSelectQuery = "Select [Name] from tblEmployee ORDER BY Name"
                oCmd = New OleDb.OleDbCommand(strSelectQuery, dbconn)
                oCmd.CommandType = CommandType.Text
                .SelectCommand = oCmd
                .Fill(oDs)
                .Dispose()
            End With
            oDs.AcceptChanges()
            Dim dtb As DataTable
            dtb = oDs.Tables(0)
            oDs.Dispose()

            dbconn.Close()

            cmbEmployee.Items.Clear()
            cmbEmployee.BeginUpdate()

            Dim pRow As DataRow
            For Each pRow In dtb.Rows
                cmbEmployee.Items.Add(pRow("Name").ToString)
            Next
            cmbEmployee.EndUpdate()
            strSelectQuery = ""
            oCmd.Dispose()
            oAdp.Dispose()
        Catch oEx As Exception
            MessageBox.Show(oEx.Message)

        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes the form without saving, so unsaved changes in the fields are dropped.
        Close()

    End Sub

End Class
