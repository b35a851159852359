''' <summary>
''' Shows customers from tblCustomer in a two-column list (account number, then name) and narrows it
''' as the user types a prefix into either search box. Choosing a row copies that customer's full
''' record into the owning Main form. Every handler uses the same shared connection, command and
''' reader objects: it opens the connection, replaces the command text, reads, then closes. Each
''' query must therefore close before the next one opens. The form must be shown with a Main form as
''' its owner for Select to fill anything.
''' </summary>
Public Class CustomerList

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Loads every customer, sorted by name, then moves focus to the account number box; the
    ''' connection is closed after the Try block so a failed query still releases it.
    ''' </summary>
    Private Sub CustomerList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'Open db connection and execute query
            dbconn.Open()
            DbCommand.CommandText = "SELECT * FROM tblCustomer ORDER BY Name"
            DbCommand.Connection = dbconn
            DbReader = DbCommand.ExecuteReader

            'Put query output into list box
            If DbReader.HasRows Then
                ' i is the index of the row just added, so the name lands as that row's second
                ' column; this relies on the list starting empty.
                Dim i As Integer = 0
                While DbReader.Read
                    lstCustomer.Items.Add(DbReader.Item("AccountNum"))
                    lstCustomer.Items(i).SubItems.Add(DbReader.Item("Name"))
                    i = i + 1
                End While
            Else
                MessageBox.Show("There are no customers found in the database")
            End If
        Catch ex As Exception
            MessageBox.Show("Problem retrieving customer list from the database.  Please contact customer support with the folowing message" & vbCrLf & vbCrLf & ex.Message)
        End Try

        'Close DB connection and give focus to account number text box
        dbconn.Close()
        txtAccountNum.Select()
    End Sub

    ''' <summary>
    ''' Runs on each keystroke: it clears and requeries for account numbers starting with the typed
    ''' text, e.g. typing 12 gives AccountNum LIKE '12%'. An empty box gives LIKE '%', which matches
    ''' every row.
    ''' </summary>
    Private Sub txtAccountNum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAccountNum.TextChanged
        Try
            'Clear listbox and do query based on which number was entered
            lstCustomer.Items.Clear()
            dbconn.Open()
            ' Doubling single quotes keeps input such as O'B inside the SQL literal ('O''B%').
            DbCommand.CommandText = "SELECT * FROM tblCustomer WHERE AccountNum LIKE '" & Replace(txtAccountNum.Text, "'", "''") & "%' ORDER BY Name "
            DbCommand.Connection = dbconn
            DbReader = DbCommand.ExecuteReader
            If DbReader.HasRows Then
                Dim i As Integer = 0
                While DbReader.Read
                    lstCustomer.Items.Add(DbReader.Item("AccountNum"))
                    lstCustomer.Items(i).SubItems.Add(DbReader.Item("Name"))
                    i = i + 1
                End While
            Else
                ' This shows on every keystroke that matches no customer.
                MessageBox.Show("There are no customers found in the database")
            End If
        Catch ex As Exception
            MessageBox.Show("Problem retrieving customer list from the database.  Please contact customer support with the folowing message" & vbCrLf & vbCrLf & ex.Message)
        End Try
        dbconn.Close()
    End Sub

    ''' <summary>
    ''' Same flow as the account number search, but filters on the start of the customer name.
    ''' </summary>
    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        Try
            'Clear listbox and do query based on which name was entered
            lstCustomer.Items.Clear()
            dbconn.Open()
            DbCommand.CommandText = "SELECT * FROM tblCustomer WHERE Name LIKE '" & Replace(txtName.Text, "'", "''") & "%' ORDER BY Name"
            DbCommand.Connection = dbconn
            DbReader = DbCommand.ExecuteReader
            If DbReader.HasRows Then
                Dim i As Integer = 0
                While DbReader.Read
                    lstCustomer.Items.Add(DbReader.Item("AccountNum"))
                    lstCustomer.Items(i).SubItems.Add(DbReader.Item("Name"))
                    i = i + 1
                End While
            Else
                MessageBox.Show("There are no customers found in the database")
            End If
        Catch ex As Exception
            MessageBox.Show("Problem retrieving customer list from the database.  Please contact customer support with the folowing message" & vbCrLf & vbCrLf & ex.Message)
        End Try
        dbconn.Close()
    End Sub

    ''' <summary>
    ''' Each box whose text actually changes raises its TextChanged handler, so the list is
    ''' requeried with an empty prefix and ends up showing all customers.
    ''' </summary>
    Private Sub btnClearSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearSearch.Click
        txtAccountNum.Text = ""
        txtName.Text = ""
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Looks up the selected customer and copies the record to Main, then closes this form whether
    ''' or not the lookup succeeded.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Try
            'Verify that customer is selected and get account number
            dbconn.Open()
            ' Items(0).Index is always 0, so this takes the first selected row. With no selection
            ' or an empty list, it throws and the catch shows the message.
            DbCommand.CommandText = "SELECT * FROM tblCustomer WHERE AccountNum = '" & Replace(lstCustomer.SelectedItems(lstCustomer.Items(0).Index).Text, "'", "''") & "'"

            DbCommand.Connection = dbconn
            DbReader = DbCommand.ExecuteReader

            'Fill Form information
            If DbReader.Read Then
                ' Owner must be a Main form, or the cast throws and the catch reports it.
                With CType(Me.Owner, Main)
                    .txtName.Text = Convert.ToString(DbReader.Item("Name"))
                    .txtAddress.Text = Convert.ToString(DbReader.Item("Address"))
                    .txtAddress2.Text = Convert.ToString(DbReader.Item("Address2"))
                    .txtCity.Text = Convert.ToString(DbReader.Item("City"))
                    .txtState.Text = Convert.ToString(DbReader.Item("State"))
                    .txtZip.Text = Convert.ToString(DbReader.Item("Zip"))
                    .txtPhone.Text = Convert.ToString(DbReader.Item("Phone"))
                    .txtPhone2.Text = Convert.ToString(DbReader.Item("Phone2"))
                    .txtEmail.Text = Convert.ToString(DbReader.Item("Email"))
                    .txtAccountNum.Text = Convert.ToString(DbReader.Item("AccountNum"))
                    ' Convert.ToString turns a null TaxId into an empty string, so the box is
                    ' cleared rather than left with a stale value.
                    .txtTaxID.Text = Convert.ToString(DbReader.Item("TaxId"))

                    'Verify that tax id number exists for taxable customers
                    If DbReader.Item("Taxable") = "0" Then
                        .chkTaxable.Checked = False
                    Else
                        .chkTaxable.Checked = True
                        If DbReader.Item("TaxID") Is DBNull.Value Then
                            MessageBox.Show("Tax ID number not on file", "No Tax ID")
                        Else
                            .txtTaxID.Text = Convert.ToString(DbReader.Item("TaxID"))
                        End If
                    End If
                End With
            End If
        Catch ex As Exception
            MessageBox.Show("Problem retrieving customer information from the database.  Please contact customer support with the folowing message" & vbCrLf & vbCrLf & ex.Message)
        End Try

        'Close DB connection adn close form
        dbconn.Close()
        Me.Close()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim AddCustomer As New Customer
        ' ShowDialog blocks until the Customer dialog closes, and a form shown modally is not
        ' disposed on close, hence the explicit Dispose.
        AddCustomer.ShowDialog()
        AddCustomer.Dispose()
    End Sub

End Class
