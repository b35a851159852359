Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports CheckUpdates


Module Module1
    Public dbconn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\pos.mdb")
    Public SqlConn As New SqlConnection(System.Configuration.ConfigurationManager.ConnectionStrings("UpdateServer").ConnectionString)
    Public DbCommand As New OleDbCommand
    Public SqlCommand As New SqlCommand
    Public DbReader As OleDbDataReader
    Public SqlReader As SqlDataReader
    Private CheckUpdates As New CheckUpddates()
    Public rptReceipt As New Receipt
    Public strMonthName As String
    Public strReceipt, strSelectedCustomer, strCoName, strEmpID, strPmtType, strPmtMethod, strReportType As String
    Public blnProductReport, blnLogout, blnTransComplete As Boolean
    Public strPrinterName, strCustomer As String
    Public dblDiscount As String = "$0.00"
    Public blnProdCode As Boolean
    Public blnPrintSecond As Boolean = True
    Public blnDiscountApplied As Boolean = False
    Public intEmpLevel, intTransId, intPrintCopies, intFont, intInvCopies As Integer
    Public intNewEmpLevel As Integer = 1
    Public i As Integer = 0
    Public decTaxRate, decTax, decAmtTendered, decChange, decPluPrice, decQty, decSubtotal, decApplicableTax As Decimal
    Public dblTransTotal, dblProdCode, dblRegCode As Double
    Public strItemNum, strItemDesc, strVendorId, strInvNum, strValueData As String
    Public strAuthNumber As String = ""
    Public gshrProdId(100) As String
    Public gshrItemPrice(100), gshrTax(100), gshrRemItemPrice(100), gshrRemTax(100) As Decimal
    Public intTempQty, gshrItemLookupIndex, shrindex As Integer
    Public gshrIndex As Integer = 0
    Public gshrPriceIndex As Integer = 0
    Public blnTaxable As Boolean
    Public blnTransfound As Boolean = False
    Public blnSplitComplete As Boolean = False
    Public strTransTotal As String
    Public strVersion As String = "standard"
    Public strCurrentVersion As String = "1.2"
    Public blnProgramRegistered As Boolean = False
    Public blnKillApp As Boolean = False
    Public blnDay, blnWeek, blnMonth, blnYear As Boolean
    Public strEmailMailTo As String
    Public strEmailSubject As String
    Public strEmailMessage As String
    Public strEmailUsername As String
    Public blnEmailReceipt As Boolean = False
    Public strEmailPassword As String

    <STAThread()> _
    Sub main()

        Dim frmSplash As New Splash()
        frmSplash.Show()
        frmSplash.Update()

        'Assign month name to variable--------------
        If Date.Now.Month = 1 Then
            strMonthName = "January"
        ElseIf Date.Now.Month = 2 Then
            strMonthName = "February"
        ElseIf Date.Now.Month = 3 Then
            strMonthName = "March"
        ElseIf Date.Now.Month = 4 Then
            strMonthName = "April"
        ElseIf Date.Now.Month = 5 Then
            strMonthName = "May"
        ElseIf Date.Now.Month = 6 Then
            strMonthName = "June"
        ElseIf Date.Now.Month = 7 Then
            strMonthName = "July"
        ElseIf Date.Now.Month = 8 Then
            strMonthName = "August"
        ElseIf Date.Now.Month = 9 Then
            strMonthName = "September"
        ElseIf Date.Now.Month = 10 Then
            strMonthName = "October"
        ElseIf Date.Now.Month = 11 Then
            strMonthName = "November"
        ElseIf Date.Now.Month = 12 Then
            strMonthName = "December"
        End If
        '-------------------------------------------

        Try
            dbconn.Open()
            DbCommand.CommandText = "SELECT * FROM tblSettings"
            DbCommand.Connection = dbconn
            DbReader = DbCommand.ExecuteReader()

            If DbReader.Read = True Then
                strCoName = Convert.ToString(DbReader("CoName"))
                strPrinterName = Convert.ToString(DbReader("ReceiptPrinter"))
                intPrintCopies = Convert.ToInt32(DbReader("InvCopy"))
            End If

            dbconn.Close()
            DbReader.Close()

            'Check for First Time Setup
            dbconn.Open()
            DbCommand.CommandText = "SELECT * FROM tblSettings WHERE CoSet = Yes"
            DbCommand.Connection = dbconn
            DbReader = DbCommand.ExecuteReader()

            If DbReader.Read = False Then
                If MessageBox.Show("Since this is the first time you've used this software, would you like to view the USER'S MANUAL to assist in setting up your company?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                    MessageBox.Show("Please be sure to print the manual for future reference.", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Try
                        System.Diagnostics.Process.Start(Application.StartupPath & "\Manual.pdf")
                    Catch ex As Exception
                        MessageBox.Show("You must have Adobe Acrobat installed to view the manual.  Please download Adobe Acrobat from http://www.adobe.com")
                    End Try
                End If
            End If

            dbconn.Close()
            DbReader.Close()
            frmSplash.Update()

            Try
                dbconn.Open()
                DbCommand.Connection = dbconn
                DbCommand.CommandText = "ALTER TABLE tblSettings ALTER COLUMN TaxRate VarChar"
                DbReader = DbCommand.ExecuteReader
                DbReader.Close()
                Try
                    DbCommand.CommandText = "SELECT EmailUsername FROM tblSettings"
                    DbReader = DbCommand.ExecuteReader
                    DbReader.Close()
                Catch ex As Exception
                    DbCommand.CommandText = "ALTER TABLE tblSettings ADD EmailUsername VarChar"
                    DbReader = DbCommand.ExecuteReader
                    DbReader.Close()
                End Try
                Try
                    DbCommand.CommandText = "SELECT EmailPassword FROM tblSettings"
                    DbReader = DbCommand.ExecuteReader
                    DbReader.Close()
                Catch ex As Exception
                    DbCommand.CommandText = "ALTER TABLE tblSettings ADD EmailPassword VarChar"
                    DbReader = DbCommand.ExecuteReader
                    DbReader.Close()
                End Try
                Try
                    DbCommand.CommandText = "SELECT Discount FROM tblOrders"
                    DbReader = DbCommand.ExecuteReader
                    DbReader.Close()
                Catch ex As Exception
                    DbCommand.CommandText = "ALTER TABLE tblOrders ADD Discount money"
                    DbReader = DbCommand.ExecuteReader
                    DbReader.Close()
                End Try
                Try
                    DbCommand.CommandText = "SELECT Discount FROM tblOrderDetails"
                    DbReader = DbCommand.ExecuteReader
                    DbReader.Close()
                Catch ex As Exception
                    DbCommand.CommandText = "ALTER TABLE tblOrderDetails ADD Discount money"
                    DbReader = DbCommand.ExecuteReader
                    DbReader.Close()
                End Try
                Try
                    DbCommand.CommandText = "SELECT * FROM tblDBUpdate"
                    DbReader = DbCommand.ExecuteReader
                    DbReader.Close()
                Catch ex As Exception
                    DbCommand.CommandText = "Create TABLE tblDBUpdate (Restored int)"
                    DbReader = DbCommand.ExecuteReader
                    DbReader.Close()
                    DbCommand.CommandText = "INSERT INTO tblDBUpdate VALUES ('1')"
                    DbReader = DbCommand.ExecuteReader
                    DbReader.Close()
                End Try
                dbconn.Close()
            Catch ex As Exception
                dbconn.Close()
                MessageBox.Show("Error updating database field type.  Please contact technical support with the following message:" & vbCrLf & vbCrLf & ex.Message)
            End Try

            If CheckUpdates.Check(Application.ProductName, strVersion, strCurrentVersion) Then
                If MessageBox.Show("There is an updated version available.  Would you like to download and install the update?" & vbCrLf & vbCrLf & "(You may continue to use the current version while the download completes)", "Update Available", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    Dim getupdateform As New UpdateAvailable()
                    getupdateform.ShowDialog()
                    getupdateform.Dispose()
                    Try
                        SqlCommand.CommandText = "SELECT * FROM DB_127627.dbo.Software WHERE Product = @Product AND Version = @Version"
                        SqlCommand.Parameters.Clear()
                        SqlCommand.Parameters.AddWithValue("@Product", Application.ProductName)
                        SqlCommand.Parameters.AddWithValue("@Version", strVersion)
                        SqlConn.Open()
                        SqlCommand.Connection = SqlConn
                        SqlReader = SqlCommand.ExecuteReader()
                        If SqlReader.Read = True Then
                            Try
                                System.Diagnostics.Process.Start("http://www.software.example/programs/" & SqlReader("NewVersion"))
                            Catch ex As Exception
                                MessageBox.Show("Unable to retrieve update.  Please contact technical support")

                            End Try
                        Else
                            MessageBox.Show("There has been an error in retrieving the update.  Please contact technical support", "Problem retrieving update", MessageBoxButtons.OK)
                        End If
                        SqlConn.Close()
                    Catch ex As Exception
                        SqlConn.Close()
                        MessageBox.Show("You must be connected to the internet to receive version update notifications")

                    End Try

                End If
            End If

            CountTrans()
            CheckRegistration()
            frmSplash.Close()

            Dim frmLogin As New Login
            frmLogin.ShowDialog()
            frmLogin.Dispose()

            dbconn.Open()
            DbCommand.Connection = dbconn
            DbCommand.CommandText = "SELECT * FROM tblDbUpdate WHERE Restored = 1"
            DbReader = DbCommand.ExecuteReader
            If DbReader.Read = True Then
                DbReader.Close()
                DbCommand.Dispose()
                dbconn.Close()
                If MessageBox.Show("Have you recently upgraded from a previous version of EZ Retail POS?", "Upgrade?", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    If MessageBox.Show("Would you like to view the manual to learn about some of the new features?", "View Manual?", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                        Try
                            System.Diagnostics.Process.Start(Application.StartupPath & "\Manual.pdf")
                        Catch ex As Exception
                            MessageBox.Show("You must have Adobe Acrobat installed to view the manual.  Please download Adobe Acrobat from http://www.adobe.com")
                        End Try
                    End If
                    MessageBox.Show("Please verify your company settings")

                End If
                dbconn.Open()
                DbCommand.Connection = dbconn
                DbCommand.CommandText = "UPDATE tblDbUpdate SET Restored = '0'"
                DbReader = DbCommand.ExecuteReader
                DbReader.Close()
                DbCommand.Dispose()
                dbconn.Close()
            Else
                DbReader.Close()
                DbCommand.Dispose()
                dbconn.Close()
            End If

            Dim newMain As New Main
            newMain.ShowDialog()
            newMain.Dispose()
        Catch ex As Exception
            MessageBox.Show("Problem accessing the database.  Please contact customer support with the folowing message" & vbCrLf & vbCrLf & ex.Message)
            dbconn.Close()
        End Try

    End Sub

    Private Sub CheckRegistration() 'CHECK IF PROGRAM BEING USED IS REGISTERED
        Try
            dbconn.Open()
            DbCommand.CommandText = "SELECT * FROM tblRegister WHERE Id = 1"
            DbCommand.Connection = dbconn
            DbReader = DbCommand.ExecuteReader()

            If DbReader.Read = True Then
                Dim strProdCode, strRegCode As String
                strProdCode = Convert.ToString(DbReader("ProdCode"))
                strRegCode = Convert.ToString(DbReader("RegCode"))
                dbconn.Close()
                If strRegCode = "" Then strRegCode = "1"
                strProdCode = strProdCode.Replace("EZR", "")
                strProdCode = strProdCode.Replace("-", "")
                dblProdCode = Convert.ToDouble(strProdCode)
                dblRegCode = Convert.ToDouble(strRegCode)

                dblRegCode = dblProdCode / 2
                dblRegCode = dblRegCode - 134679852456
                dblRegCode = dblRegCode * 10
                dblRegCode = dblRegCode * 2

                If dblRegCode = (Convert.ToDouble(strRegCode) + (-Convert.ToDouble(strRegCode) * 2)) Then
                    blnProgramRegistered = True
                Else
                    Dim frmRegister As New RegisterWarning
                    frmRegister.ShowDialog()
                    frmRegister.Dispose()
                End If

            Else
                DbCommand.Dispose()
                DbReader.Close()
                Dim rndnum As New Random(CInt(Date.Now.Ticks Mod Integer.MaxValue))
                Dim strNum1, strNum2, strNum3, strKey As String
                strNum1 = Convert.ToString(rndnum.Next(100, 999))
                strNum2 = Convert.ToString(rndnum.Next(1000, 9999))
                strNum3 = Convert.ToString(rndnum.Next(100, 999))
                strKey = "EZR-" & strNum1 & "-" & strNum2 & "-" & strNum3

                DbCommand.CommandText = "INSERT INTO tblRegister(Id, ProdCode) VALUES('1', ?)"
                DbCommand.Parameters.Clear()
                DbCommand.Parameters.AddWithValue("@ProdCode", strKey)
                DbCommand.Connection = dbconn
                DbReader = DbCommand.ExecuteScalar()
                DbCommand.Parameters.Clear()
                dbconn.Close()
                CheckRegistration()
            End If
            DbCommand.Dispose()
            dbconn.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        dbconn.Close()
    End Sub

    Public Function CountTrans()
        Try
            dbconn.Open()

            Dim intCount As Integer
            DbCommand.CommandText = "SELECT * FROM tblOrders"
            DbCommand.Connection = dbconn
            DbReader = DbCommand.ExecuteReader()

            If DbReader.HasRows = True Then
                While DbReader.Read = True
                    intCount += 1
                End While
            End If
            dbconn.Close()
            DbReader.Close()

            If intCount > 26 Then
                strValueData = "True"
                Return strValueData
            Else
                strValueData = "False"
                Return strValueData
            End If

        Catch ex As Exception
            dbconn.Close()
            DbReader.Close()
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Public Function AddField(ByVal Table As String, ByVal Field As String, ByVal Type As String) As Boolean
        Dim strPath As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\pos.mdb;Mode=Read|Write"
        Dim conAdd As New ADODB.Connection
        On Error GoTo 1

        With conAdd
            .ConnectionString = strPath
            .Open()
            Select Case Type
                Case "Text"
                    .Execute("Alter Table " & Table & " ADD COLUMN " & Field & " CHAR (100)")
                Case "Numeric"
                    .Execute("Alter Table " & Table & " ADD COLUMN " & Field & " INTEGER")
            End Select
            .Close()
        End With

        conAdd = Nothing

        AddField = True
        On Error GoTo 0
        Exit Function

1:
        MsgBox("This field cannot be added to the table." & Chr(13) & "It may already exist or it may contain " & Chr(13) & "unuseable characters or keywords, such " & Chr(13) & "as 'Text', 'Percent', or Decimal'", MsgBoxStyle.Critical, "Access Error!")
        ' The connection may never have opened, and closing it then raises an error of its own.
        On Error GoTo -1
        On Error Resume Next
        conAdd.Close()
        conAdd = Nothing
        Exit Function
    End Function

    Public Sub GetFromRegistry(ByVal KeyPath As String, ByVal ValueName As String)
        Try
            Dim Key As RegistryKey = Registry.LocalMachine.OpenSubKey(KeyPath, False)
            If Key Is Nothing Then
                Exit Sub
            End If
            strValueData = CStr(Key.GetValue(ValueName, ""))
            Key.Close()
        Catch ex As Exception
            MessageBox.Show("Error acessing registry")
        End Try
    End Sub
End Module
