Imports System.Data.OleDb

''' <summary>
''' Employee sign-in, checked against tblEmployee; sets intEmpLevel and strEmpID.
''' </summary>
Partial Public Class Login

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If txtEmpId.Text = "" Or txtPassword.Text = "" Then
            MessageBox.Show("Please enter your employee ID and password")
            Exit Sub
        End If
        Try
            dbconn.Open()
            Dim cmd As New OleDbCommand("SELECT * FROM tblEmployee WHERE EmpId = ? AND Password = ?", dbconn)
            cmd.Parameters.AddWithValue("@EmpId", txtEmpId.Text)
            cmd.Parameters.AddWithValue("@Password", txtPassword.Text)
            Dim reader As OleDbDataReader = cmd.ExecuteReader()
            If reader.Read() Then
                intEmpLevel = Convert.ToInt32(reader("Level"))
                strEmpID = Convert.ToString(reader("EmpId"))
                dbconn.Close()
                Me.Close()
            Else
                dbconn.Close()
                MessageBox.Show("Invalid employee ID or password")
                txtPassword.Clear()
                txtEmpId.Select()
            End If
        Catch ex As Exception
            dbconn.Close()
            MessageBox.Show("Problem accessing the database.  Please contact customer support with the following message" & vbCrLf & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        End
    End Sub
End Class
