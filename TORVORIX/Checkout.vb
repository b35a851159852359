''' <summary>
''' Takes payment for the current sale. The form shows the sale total, and each payment button
''' records a payment type in shared state, checks the amount tendered against that total, and on
''' success marks the sale complete, shows a TransChange dialog and closes. The card buttons also
''' set strPmtMethod to "Credit", which brings up a CreditAuthCode dialog before TransChange. The
''' Account button reads and lowers the customer's AvailableCredit in tblCustomer through the shared
''' dbconn and DbCommand. The split button first runs a SplitPmt dialog owned by this form. A
''' completed sale leaves blnTransComplete, strPmtType, decAmtTendered and decChange set for code
''' that runs after this form closes.
''' </summary>
Public Class Checkout

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Checkout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The total comes from the shared dblTransTotal and is shown in the local currency format,
        ' so 20.5 appears as $20.50 under a US culture. Later handlers parse this text back, so
        ' they read the total from the box rather than from dblTransTotal.
        txtTotal.Text = Format(Convert.ToDouble(dblTransTotal), "Currency").ToString
        ' Focus starts in the tendered box so the cashier can type the amount at once.
        txtAmtTendered.Select()
    End Sub


    Private Sub btnCash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCash.Click
        ' The payment type is recorded before validation, so it stays set even if the checks below
        ' reject the entry.
        strPmtType = "Cash"
        Dim TransChange As TransChange

        ' IsNumeric guards the CDec below, so an empty or non-numeric entry stops here with a
        ' prompt.
        If Not IsNumeric(txtAmtTendered.Text) Then
            MessageBox.Show("Please enter amount tendered")
        Else
            decAmtTendered = CDec(txtAmtTendered.Text)
            ' decChange is the total minus the amount tendered. It is positive when too little was
            ' given and zero or negative when the sale is covered: a $20.00 total with 25 tendered
            ' gives -5. The dollar sign is stripped before conversion.
            decChange = Convert.ToDecimal(txtTotal.Text.Replace("$", "")) - Convert.ToDecimal(decAmtTendered)
            If decChange > 0 Then
                MessageBox.Show("Not enough tendered to complete sale")
            Else

                ' The flag is set before the dialogs, so it is already true while TransChange is
                ' shown and after this form closes.
                blnTransComplete = True
                TransChange = New TransChange
                TransChange.ShowDialog()
                ' Each dialog is disposed once ShowDialog returns, because a form shown modally is
                ' not disposed when it closes.
                TransChange.Dispose()
                Me.Close()
            End If

        End If

        ' Focus returns to the tendered box so a rejected entry can be retyped; this line also
        ' runs after Me.Close on the success path.
        txtAmtTendered.Select()
    End Sub

    Private Sub btnCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheck.Click
        strPmtType = "Check"
        ' strPmtMethod is cleared, so the Credit test below is false for a check and no
        ' CreditAuthCode dialog appears.
        strPmtMethod = ""
        Dim TransChange As TransChange

        If Not IsNumeric(txtAmtTendered.Text) Then
            MessageBox.Show("Please enter amount tendered")
        Else
            decAmtTendered = CDec(txtAmtTendered.Text)
            ' The same sign rule applies as for cash: a positive difference means the amount
            ' tendered is short.
            decChange = CDbl(txtTotal.Text) - Convert.ToDouble(decAmtTendered)
            If decChange > 0 Then
                MessageBox.Show("Not enough tendered to complete sale")
            Else

                blnTransComplete = True
                If strPmtMethod = "Credit" Then
                    Dim CreditAuthCode As New CreditAuthCode
                    CreditAuthCode.ShowDialog()
                    CreditAuthCode.Dispose()
                End If

                TransChange = New TransChange
                TransChange.ShowDialog()
                TransChange.Dispose()
                Me.Close()
            End If
        End If
        txtAmtTendered.Select()
    End Sub

    Private Sub btnVisa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVisa.Click
        strPmtType = "Visa"
        ' Marking the method as Credit is what makes the authorization step below run.
        strPmtMethod = "Credit"

        Dim TransChange As TransChange

        If Not IsNumeric(txtAmtTendered.Text) Then
            MessageBox.Show("Please enter amount tendered")
        Else
            decAmtTendered = CDec(txtAmtTendered.Text)
            decChange = CDbl(txtTotal.Text) - Convert.ToDouble(decAmtTendered)
            If decChange > 0 Then
                MessageBox.Show("Not enough tendered to complete sale")
            Else

                blnTransComplete = True

                ' CreditAuthCode is shown modally before TransChange, so authorization comes
                ' before the change step.
                If strPmtMethod = "Credit" Then
                    Dim CreditAuthCode As New CreditAuthCode
                    CreditAuthCode.ShowDialog()
                    CreditAuthCode.Dispose()

                End If

                TransChange = New TransChange
                TransChange.ShowDialog()
                TransChange.Dispose()
                Me.Close()
            End If
        End If
        txtAmtTendered.Select()
    End Sub

    Private Sub btnMC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMC.Click
        ' This follows the same flow as the Visa handler; only the recorded payment type differs.
        strPmtType = "Mastercard"
        strPmtMethod = "Credit"
        Dim TransChange As TransChange

        If Not IsNumeric(txtAmtTendered.Text) Then
            MessageBox.Show("Please enter amount tendered")
        Else
            decAmtTendered = CDec(txtAmtTendered.Text)
            decChange = CDbl(txtTotal.Text) - Convert.ToDouble(decAmtTendered)
            If decChange > 0 Then
                MessageBox.Show("Not enough tendered to complete sale")
            Else

                blnTransComplete = True

                If strPmtMethod = "Credit" Then
                    Dim CreditAuthCode As New CreditAuthCode
                    CreditAuthCode.ShowDialog()
                    CreditAuthCode.Dispose()

                End If
                TransChange = New TransChange
                TransChange.ShowDialog()
                TransChange.Dispose()
                Me.Close()
            End If
        End If
        txtAmtTendered.Select()
    End Sub

    Private Sub btnAmex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAmex.Click
        ' This follows the same flow as the Visa handler; only the recorded payment type differs.
        strPmtType = "AMEX"
        strPmtMethod = "Credit"

        Dim TransChange As TransChange

        If Not IsNumeric(txtAmtTendered.Text) Then
            MessageBox.Show("Please enter amount tendered")
        Else
            decAmtTendered = CDec(txtAmtTendered.Text)
            decChange = CDbl(txtTotal.Text) - Convert.ToDouble(decAmtTendered)
            If decChange > 0 Then
                MessageBox.Show("Not enough tendered to complete sale")
            Else

                blnTransComplete = True
                If strPmtMethod = "Credit" Then
                    Dim CreditAuthCode As New CreditAuthCode
                    CreditAuthCode.ShowDialog()
                    CreditAuthCode.Dispose()

                End If

                TransChange = New TransChange
                TransChange.ShowDialog()
                TransChange.Dispose()
                Me.Close()
            End If

        End If
        txtAmtTendered.Select()
    End Sub

    Private Sub btnDiscover_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDiscover.Click
        ' This follows the same flow as the Visa handler; only the recorded payment type differs.
        strPmtType = "Discover"
        strPmtMethod = "Credit"
        Dim TransChange As TransChange

        If Not IsNumeric(txtAmtTendered.Text) Then
            MessageBox.Show("Please enter amount tendered")
        Else
            decAmtTendered = CDec(txtAmtTendered.Text)
            decChange = CDbl(txtTotal.Text) - Convert.ToDouble(decAmtTendered)
            If decChange > 0 Then
                MessageBox.Show("Not enough tendered to complete sale")
            Else

                blnTransComplete = True
                If strPmtMethod = "Credit" Then
                    Dim CreditAuthCode As New CreditAuthCode
                    CreditAuthCode.ShowDialog()
                    CreditAuthCode.Dispose()

                End If

                TransChange = New TransChange
                TransChange.ShowDialog()
                TransChange.Dispose()
                Me.Close()
            End If
        End If
        txtAmtTendered.Select()
    End Sub

    Private Sub btnAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccount.Click
        ' Unlike the other buttons, this one checks the customer's stored credit before it checks
        ' the amount tendered.
        strPmtType = "Account"


        Dim TransChange As TransChange
        Dim dblCredit As String

        Try
            ' The shared connection is opened for this query and closed again right after it, and
            ' strCustomer selects the account.
            dbconn.Open()
            DbCommand.Parameters.Clear()
            ' The ? placeholder is positional, so only the order in which values are added
            ' matters, not the name passed to AddWithValue.
            DbCommand.CommandText = "SELECT * FROM tblCustomer WHERE Accountnum = ?"
            DbCommand.Parameters.AddWithValue("@Accountnum", strCustomer)
            DbCommand.Connection = dbconn
            DbReader = DbCommand.ExecuteReader()
            DbCommand.Parameters.Clear()

            If DbReader.Read Then
                dblCredit = Convert.ToString(DbReader.Item("AvailableCredit"))
                ' A database null converts to an empty string, and that is read here as zero
                ' credit.
                If dblCredit = "" Then
                    dblCredit = "0.00"
                End If
            End If

            dbconn.Close()


            If txtAmtTendered.Text = "" Then
                MessageBox.Show("Please enter amount tendered")
            ElseIf Convert.ToDouble(dblCredit) < Convert.ToDouble(txtTotal.Text.Replace("$", "")) Then
                MessageBox.Show("Customer does not have enough available credit to complete this transaction" & vbCrLf & vbCrLf & "Total available credit is $" & dblCredit)
            Else
                decAmtTendered = CDec(txtAmtTendered.Text)
                decChange = CDbl(txtTotal.Text) - Convert.ToDouble(decAmtTendered)
                If decChange > 0 Then
                    MessageBox.Show("Not enough tendered to complete sale")
                Else

                    'reduce available credit by sale amount
                    Try
                        dbconn.Open()
                        DbCommand.Parameters.Clear()
                        ' Values are bound in the order they are added, so AvailableCredit must be
                        ' added before AccountNum to match the placeholders.
                        DbCommand.CommandText = "UPDATE tblCustomer SET AvailableCredit = ? WHERE AccountNum = ?"
                        ' The new balance is the old credit minus the total, written as text:
                        ' 100.00 less $45.50 stores 54.5.
                        DbCommand.Parameters.AddWithValue("@AvailableCredit", Convert.ToString(Convert.ToDouble(dblCredit) - Convert.ToDouble(txtTotal.Text.Replace("$", ""))))
                        DbCommand.Parameters.AddWithValue("@AccountNum", strCustomer)
                        DbCommand.Connection = dbconn
                        DbReader = DbCommand.ExecuteScalar()
                        DbCommand.Parameters.Clear()
                        dbconn.Close()

                    Catch ex As Exception
                        DbCommand.Parameters.Clear()
                        dbconn.Close()

                        ' A failed update stops the sale, so no account sale goes through unpaid.
                        MessageBox.Show("Error adjusting available credit.  Please contact customer support with the following message:" & vbCrLf & vbCrLf & ex.Message)
                        Exit Sub
                    End Try
                    ' The sale is marked complete only after the credit update has succeeded.
                    blnTransComplete = True
                    TransChange = New TransChange
                    TransChange.ShowDialog()
                    TransChange.Dispose()
                    Me.Close()

                End If
            End If
        Catch ex As Exception
            ' The outer handler catches failures in the lookup and in the conversions that follow
            ' it. It clears the parameters and closes the shared connection so the next command
            ' starts clean, and the sale stays incomplete.
            MessageBox.Show("Unable to retrieve available credit from the database.  Please contact support with the following error" & vbCrLf & vbCrLf & ex.Message, "Error")
            DbCommand.Parameters.Clear()
            dbconn.Close()

        End Try
        txtAmtTendered.Select()
    End Sub

    Private Sub btnGift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGift.Click
        ' Gift cards follow the cash flow, with no authorization step and no balance lookup.
        strPmtType = "Gift Card"
        Dim TransChange As TransChange

        If Not IsNumeric(txtAmtTendered.Text) Then
            MessageBox.Show("Please enter amount tendered")
        Else
            decAmtTendered = CDec(txtAmtTendered.Text)
            decChange = CDbl(txtTotal.Text) - Convert.ToDouble(decAmtTendered)
            If decChange > 0 Then
                MessageBox.Show("Not enough tendered to complete sale")
            Else

                blnTransComplete = True
                TransChange = New TransChange
                TransChange.ShowDialog()
                TransChange.Dispose()
                Me.Close()
            End If
        End If
        txtAmtTendered.Select()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The displayed total, dollar sign included, is handed to SplitPmt through the shared
        ' strTransTotal.
        strTransTotal = txtTotal.Text

        Dim SplitPmt As New SplitPmt
        ' The owned dialog stays above this form, and ShowDialog blocks until it closes; only then
        ' do the checks below run.
        Me.AddOwnedForm(SplitPmt)
        SplitPmt.ShowDialog()
        SplitPmt.Dispose()

        strPmtType = "Split"
        Dim TransChange As TransChange

        ' The amount tendered is read from this form's box after SplitPmt returns, and the same
        ' short-payment rule as the other buttons applies.
        If Not IsNumeric(txtAmtTendered.Text) Then
            MessageBox.Show("Please enter amount tendered")
        Else
            decAmtTendered = CDec(txtAmtTendered.Text)
            decChange = CDbl(txtTotal.Text) - Convert.ToDouble(decAmtTendered)
            If decChange > 0 Then
                MessageBox.Show("Not enough tendered to complete sale")
            Else

                blnTransComplete = True

                ' strPmtMethod is not assigned in this handler. Authorization therefore depends on
                ' whatever value it held when SplitPmt returned, including one left by an earlier
                ' card button on this form.
                If strPmtMethod = "Credit" Then
                    Dim CreditAuthCode As New CreditAuthCode
                    CreditAuthCode.ShowDialog()
                    CreditAuthCode.Dispose()

                End If

                TransChange = New TransChange
                TransChange.ShowDialog()
                TransChange.Dispose()
                Me.Close()
            End If
        End If
        txtAmtTendered.Select()

    End Sub

End Class
