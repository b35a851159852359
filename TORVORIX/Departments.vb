''' <summary>
''' Keeps the department list in tblDepartment in step with the form. On load, the list box is
''' filled with each row's Department value. Add inserts the text box value and Delete removes rows
''' matching it, and both then clear and refill the list from the table. Every handler reuses the
''' same command, connection and reader objects, opening the connection, running one command and
''' closing it before the next. Picking a list entry copies it into the text box, which is how
''' Delete gets its target.
''' </summary>
Public Class Departments

    Private Sub Departments_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Open DB Conncetion
        Try
            DbCommand.CommandText = "SELECT * FROM tblDepartment"
            DbCommand.Connection = dbconn
            DbCommand.Connection.Open()
            DbReader = DbCommand.ExecuteReader()
            'Processing
            If DbReader.HasRows Then
                While DbReader.Read
                    lstDepartments.Items.Add(DbReader.Item("Department"))
                End While
            End If
            dbconn.Close()
        Catch ERR As Exception
            MessageBox.Show("Error accessing database.  Please contact technical support" & vbCrLf & vbCrLf & ERR.Message)
            ' Closing in the catch stops the shared connection from staying open, so the next
            ' handler's Open does not fail on an already open connection.
            dbconn.Close()
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        'Open DB Conncetion
        Try
            DbCommand.CommandText = "INSERT INTO tblDepartment (Department) VALUES (?)"
            ' Clearing first drops parameters left by an earlier command. The ? placeholder binds
            ' by position, so the "@Department" name is not matched against the SQL.
            DbCommand.Parameters.Clear()
            ' Apostrophes are stripped before storing, so "O'Neil" is saved as "ONeil".
            DbCommand.Parameters.AddWithValue("@Department", txtDepartment.Text.Replace("'", ""))
            DbCommand.Connection = dbconn
            DbCommand.Connection.Open()
            DbReader = DbCommand.ExecuteScalar()
            DbCommand.Parameters.Clear()
            dbconn.Close()
            ' Clearing before the reload keeps each department from being listed twice.
            lstDepartments.Items.Clear()
            DbCommand.CommandText = "SELECT * FROM tblDepartment"
            DbCommand.Connection = dbconn
            DbCommand.Connection.Open()
            DbReader = DbCommand.ExecuteReader()
            'Processing
            If DbReader.HasRows Then
                While DbReader.Read
                    lstDepartments.Items.Add(DbReader.Item("Department"))
                End While
                ' After a successful insert the table holds at least that row, so this branch is
                ' the one taken.
                MessageBox.Show("Department added successfully")
                txtDepartment.Clear()
            Else
                MessageBox.Show("There are no Departments to display." & vbCrLf & vbCrLf & "Please ad a Department")
            End If

            dbconn.Close()
        Catch ERR As Exception
            DbCommand.Parameters.Clear()
            MessageBox.Show("Error adding Department.  Please contact technical support" & vbCrLf & vbCrLf & ERR.Message)
            dbconn.Close()
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            'Open DB Conncetion
            DbCommand.CommandText = "DELETE * FROM tblDepartment WHERE Department = ?"
            DbCommand.Parameters.Clear()
            ' The match is exact and keeps apostrophes, so a name typed with one never matches a
            ' row that Add stored without it.
            DbCommand.Parameters.AddWithValue("@Department", txtDepartment.Text)
            DbCommand.Connection = dbconn
            DbCommand.Connection.Open()
            Dim intDeleted As Integer
            Try
                ' The Finally clears parameters even if the delete throws, so the reused command
                ' carries no stale value.
                intDeleted = DbCommand.ExecuteNonQuery()
            Finally
                DbCommand.Parameters.Clear()
            End Try
            dbconn.Close()
            ' ExecuteNonQuery returns the number of rows removed. 0 means no row had that name; 2
            ' means two duplicate rows were both deleted.
            If intDeleted = 0 Then
                MessageBox.Show("Department not found")
            Else
                MessageBox.Show("Department deleted successfully")
            End If
            lstDepartments.Items.Clear()
            DbCommand.CommandText = "SELECT * FROM tblDepartment"
            DbCommand.Connection = dbconn
            DbCommand.Connection.Open()
            DbReader = DbCommand.ExecuteReader()
            'Processing
            If DbReader.HasRows Then
                While DbReader.Read
                    lstDepartments.Items.Add(DbReader.Item("Department"))
                End While
                txtDepartment.Clear()
            Else
                MessageBox.Show("There are no Departments to display." & vbCrLf & vbCrLf & "Please ad a Department")
            End If

            dbconn.Close()
        Catch ERR As Exception
            DbCommand.Parameters.Clear()
            MessageBox.Show("Error deleting Department.  Please contact technical support" & vbCrLf & vbCrLf & ERR.Message)
            dbconn.Close()
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub lstDepartments_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDepartments.SelectedIndexChanged
        ' This supplies the exact stored name that Delete matches against.
        txtDepartment.Text = CStr(lstDepartments.SelectedItem)
    End Sub
End Class
