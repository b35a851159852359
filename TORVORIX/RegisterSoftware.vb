Imports System.Data.OleDb

''' <summary>
''' Runs the software registration dialog, using the shared flag Module1.blnProgramRegistered and
''' the shared dbconn, DbCommand and DbReader objects. On load it shows the product code stored in
''' tblRegister, or makes a new one when the table has no row. The Register button turns that
''' product code into a number and checks the typed registration number against it. On a match it
''' replaces the row with Id 1 and sets the shared flag. The other handlers open mail, web or close
''' actions.
''' </summary>
Public Class RegisterSoftware
    Inherits System.Windows.Forms.Form

    Private Sub RegisterSoftware_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Module1.blnProgramRegistered = False Then
            Dim strsecP1, strsecP2, strsecP3 As String
            Try
                Module1.blnProdCode = False
                'check for a product code
                dbconn.Open()
                DbCommand.CommandText = "SELECT * FROM tblRegister"
                DbCommand.Connection = dbconn
                DbReader = DbCommand.ExecuteReader
                ' Any row at all counts as an existing product code; only the first row is used.
                If DbReader.Read = True Then
                    Module1.blnProdCode = True
                End If

                'if no code is found generate one
                If Module1.blnProdCode = False Then
                    ' Ticks are reduced modulo Integer.MaxValue so the seed fits in an Int32.
                    Dim ranPart1 As New Random(CType(DateTime.Now.Ticks Mod Integer.MaxValue, Int32))
                    ' The upper bound of Random.Next is exclusive, so this part runs from 100 to
                    ' 998 and the middle part from 1000 to 9998.
                    strsecP1 = ranPart1.Next(100, 999)
                    strsecP2 = ranPart1.Next(1000, 9999)
                    strsecP3 = ranPart1.Next(100, 999)

                    txtProdCode.Text = "EZR-" & strsecP1 & "-" & strsecP2 & "-" & strsecP3
                Else
                    ' The reader is still on the row found by the Read call above, so this value
                    ' must be taken before the reader is closed.
                    txtProdCode.Text = DbReader.Item("ProdCode")
                End If
                DbReader.Close()
                dbconn.Close()
                txtRegCode.Select()
            Catch ex As Exception
                dbconn.Close()
                MessageBox.Show("Error opening registration page.  Please contact technical suppot with the following message" & vbCrLf & vbCrLf & ex.Message)
                Me.Close()
            End Try
        Else
            MessageBox.Show("You have already registered this software.  Thank you for your patronage.")
            Me.Close()
        End If

    End Sub

    Private Sub lnkTechSupport_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTechSupport.LinkClicked
        Try
            System.Diagnostics.Process.Start("mailto:support@retailsoft.example?Subject=EZ Retail POS support")
        Catch ex As Exception
            ' Uses the legacy Err object rather than ex to show the code and text of the failure
            ' that was caught.
            MessageBox.Show(Err.Number & " " & Err.Description)
        End Try
    End Sub

    Private Sub lnkSalesSupport_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSalesSupport.LinkClicked
        Try
            System.Diagnostics.Process.Start("mailto:sales@retailsoft.example?Subject=EZ Retail POS Sales")
        Catch ex As Exception
            MessageBox.Show(Err.Number & " " & Err.Description)
        End Try
    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        Try
            Dim comCode, secCode, regCheck As Double, tmpCode As String

            ' Removing the prefix and dashes leaves only digits, e.g. "EZR-123-4567-890" becomes
            ' "1234567890".
            tmpCode = txtProdCode.Text.Replace("EZR", "")
            tmpCode = tmpCode.Replace("-", "")

            comCode = Convert.ToDouble(tmpCode)
            ' Text that is not a number makes the conversion throw, and the outer Catch shows the
            ' numeric-format message.
            secCode = Convert.ToDouble(txtRegCode.Text)

            regCheck = comCode / 2
            regCheck = regCheck - 134679852456
            regCheck = regCheck * 10
            regCheck = regCheck * 2
            If regCheck < 0 Then
                ' Adding twice the magnitude flips the sign, so -5 becomes -5 + 10 = 5; this takes
                ' the absolute value.
                regCheck = regCheck + ((regCheck * -1) * 2)
            End If

            If regCheck = Convert.ToDouble(txtRegCode.Text) Then
                Try
                    dbconn.Open()
                    ' The old row is removed first so that only one registration row with Id 1
                    ' remains.
                    DbCommand.CommandText = "DELETE * FROM tblRegister WHERE Id = 1"
                    DbCommand.Connection = dbconn
                    DbReader = DbCommand.ExecuteScalar

                    ' Stores the digits-only product code, without the prefix or dashes.
                    DbCommand.CommandText = "INSERT INTO tblRegister(Id,ProdCode,RegCode) VALUES('1','" & comCode & "','" & regCheck & "')"
                    DbCommand.Connection = dbconn
                    DbReader = DbCommand.ExecuteScalar
                    dbconn.Close()
                    DbCommand.Dispose()

                    MessageBox.Show("Thank you for registering.  All program functions are now enabled")
                    ' Later loads of this form see this flag and show the already-registered
                    ' message instead.
                    Module1.blnProgramRegistered = True

                    Me.Close()
                Catch ex As Exception
                    dbconn.Close()
                    MessageBox.Show("Error updating registration information.  Pleas contact technical support with the following error message" & vbCrLf & vbCrLf & ex.Message)
                End Try
            Else
                MessageBox.Show("Invalid registration number.")
            End If
        Catch ex As Exception
            MessageBox.Show("Registration code must be a numerical number with no punctuation or spaces.")
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPurchase.Click
        Try
            ' Opens the purchase page with the default shell handler.
            System.Diagnostics.Process.Start("http://www.retailsoft.example/download.asp")
        Catch ex As Exception
            MessageBox.Show(Err.Number & " " & Err.Description)
        End Try
    End Sub
End Class
