Imports System.Data.OleDb

''' <summary>
''' Adds a customer to tblCustomer; CustomerList's Add opens it.
''' </summary>
Partial Public Class Customer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If txtAccountNum.Text = "" Then
            MessageBox.Show("Please enter an account number")
            txtAccountNum.Select()
            Exit Sub
        End If
        Try
            dbconn.Open()
            Dim cmd As New OleDbCommand("SELECT * FROM tblCustomer WHERE AccountNum = ?", dbconn)
            cmd.Parameters.AddWithValue("@AccountNum", txtAccountNum.Text)
            Dim reader As OleDbDataReader = cmd.ExecuteReader()
            If reader.Read() Then
                dbconn.Close()
                MessageBox.Show("Account number already exists.  Please enter a different account number")
                txtAccountNum.Select()
                Exit Sub
            End If
            reader.Close()

            cmd.CommandText = "INSERT INTO tblCustomer (AccountNum, Name, Address, Address2, City, State, Zip, Phone, Phone2, Email, TaxId, Taxable, AvailableCredit) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@AccountNum", txtAccountNum.Text)
            cmd.Parameters.AddWithValue("@Name", txtName.Text)
            cmd.Parameters.AddWithValue("@Address", txtAddress.Text)
            cmd.Parameters.AddWithValue("@Address2", txtAddress2.Text)
            cmd.Parameters.AddWithValue("@City", txtCity.Text)
            cmd.Parameters.AddWithValue("@State", txtState.Text)
            cmd.Parameters.AddWithValue("@Zip", txtZip.Text)
            cmd.Parameters.AddWithValue("@Phone", txtPhone.Text)
            cmd.Parameters.AddWithValue("@Phone2", txtPhone2.Text)
            cmd.Parameters.AddWithValue("@Email", txtEmail.Text)
            cmd.Parameters.AddWithValue("@TaxId", If(txtTaxID.Text = "", DBNull.Value, txtTaxID.Text))
            cmd.Parameters.AddWithValue("@Taxable", CInt(chkTaxable.CheckState))
            cmd.Parameters.AddWithValue("@AvailableCredit", Val(txtCredit.Text))
            cmd.ExecuteNonQuery()
            dbconn.Close()
            MessageBox.Show("Customer added successfully")
            Me.Close()
        Catch ex As Exception
            dbconn.Close()
            MessageBox.Show("Problem adding the customer.  Please contact customer support with the following message" & vbCrLf & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
