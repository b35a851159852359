''' <summary>
''' Form for keeping the list of category names in tblCategory, with add and delete by name. Loading
''' fills the list box from the table. Add and delete each run a parameterised command, then clear
''' and reload the list so it matches the table. Load, add and delete all open the shared connection
''' themselves and close it on success and on error, so each expects it closed on entry. Selecting a
''' list item copies its text into the text box, and delete matches on that text.
''' </summary>
Public Class Categories
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    Private Sub Categories_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            DbCommand.CommandText = "SELECT * FROM tblCategory"
            DbCommand.Connection = dbconn
            ' Opening a connection that is already open throws, which is why every path below
            ' closes it again.
            DbCommand.Connection.Open()
            DbReader = DbCommand.ExecuteReader

            If DbReader.HasRows Then
                Do While DbReader.Read()
                    lstCategories.Items.Add(DbReader("Category"))
                Loop
            End If
            dbconn.Close()
        Catch ex As Exception
            MessageBox.Show("Error accessing database.  Please contact technical support" + vbNewLine + vbNewLine + ex.Message)
            dbconn.Close()
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            DbCommand.CommandText = "INSERT INTO tblCategory (Category) VALUES (?)"
            ' The command object is shared, so parameters left from an earlier call must go before
            ' the new one is added.
            DbCommand.Parameters.Clear()
            ' Apostrophes are stripped before storing, so typing O'Brien stores OBrien.
            DbCommand.Parameters.AddWithValue("@Category", txtCategory.Text.Replace("'", ""))
            DbCommand.Connection = dbconn
            DbCommand.Connection.Open()
            DbReader = DbCommand.ExecuteScalar
            DbCommand.Parameters.Clear()
            dbconn.Close()

            ' The list is cleared first so the reload below does not add every name a second time.
            lstCategories.Items.Clear()

            DbCommand.CommandText = "SELECT * FROM tblCategory"
            DbCommand.Connection = dbconn
            DbCommand.Connection.Open()
            DbReader = DbCommand.ExecuteReader

            If DbReader.HasRows Then
                Do While DbReader.Read()
                    lstCategories.Items.Add(DbReader("Category"))
                Loop
                MessageBox.Show("Category added successfully")
                txtCategory.Clear()
            Else
                ' Reached only if the table is still empty after the insert.
                MessageBox.Show("There are no categories to display." + vbNewLine + vbNewLine + "Please ad a category")
            End If
            dbconn.Close()

        Catch ex As Exception
            ' Clearing here keeps a failed call from leaving its parameter on the shared command
            ' for the next query.
            DbCommand.Parameters.Clear()
            MessageBox.Show("Error adding category.  Please contact technical support" + vbNewLine + vbNewLine + ex.Message)
            dbconn.Close()
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            DbCommand.CommandText = "DELETE * FROM tblCategory WHERE Category = ?"
            DbCommand.Parameters.Clear()
            ' Apostrophes are not stripped here, so the text must equal the stored value exactly.
            DbCommand.Parameters.AddWithValue("@Category", txtCategory.Text)
            DbCommand.Connection = dbconn
            DbCommand.Connection.Open()
            ' The count of removed rows tells a missing name apart from a deletion.
            Dim intDeleted As Integer = DbCommand.ExecuteNonQuery()
            DbCommand.Parameters.Clear()
            dbconn.Close()

            If intDeleted = 0 Then
                MessageBox.Show("Category not found")
            Else
                MessageBox.Show("Category deleted successfully")
            End If

            lstCategories.Items.Clear()

            DbCommand.CommandText = "SELECT * FROM tblCategory"
            DbCommand.Connection = dbconn
            DbCommand.Connection.Open()
            DbReader = DbCommand.ExecuteReader

            If DbReader.HasRows Then
                Do While DbReader.Read()
                    lstCategories.Items.Add(DbReader("Category"))
                Loop
                txtCategory.Clear()
            Else
                MessageBox.Show("There are no categories to display." + vbNewLine + vbNewLine + "Please ad a category")
            End If
            dbconn.Close()
        Catch ex As Exception
            DbCommand.Parameters.Clear()
            MessageBox.Show("Error deleting category.  Please contact technical support" + vbNewLine + vbNewLine + ex.Message)
            dbconn.Close()
        End Try
    End Sub

    Private Sub lstCategories_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstCategories.SelectedIndexChanged
        ' CStr turns a cleared selection into an empty string instead of failing.
        txtCategory.Text = CStr(lstCategories.SelectedItem)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
