''' <summary>Sign-in, the company settings and registration.</summary>
Public Class SignInSettingsTests

    <Fact>
    Public Sub LoginAcceptsOnlyTheRightPair()
        If Remote.Elsewhere(Me) Then Return
        ' Positional values: ID, password, name, and level 1.
        Db.Exec("INSERT INTO tblEmployee VALUES ('c1', 'pw', 'Clerk', 1)")
        ' Zeroed so that the final level can only come from this sign-in.
        intEmpLevel = 0
        Ui.Run(Sub()
                   Dim frm As New Login
                   frm.Show()
                   frm.txtEmpId.Text = "c1"
                   ' An ID without a password gives the first message.
                   frm.btnOk.PerformClick()
                   ' With the wrong password, the form stays open and the level stays 0.
                   frm.txtPassword.Text = "admin"
                   frm.btnOk.PerformClick()
                   Assert.True(frm.Visible)
                   Assert.Equal(0, intEmpLevel)
                   frm.txtPassword.Text = "pw"
                   ' The right pair hides the form and sets the level and the employee ID.
                   frm.btnOk.PerformClick()
                   Assert.False(frm.Visible)
               End Sub)
        Assert.Equal({"Please enter your employee ID and password", "Invalid employee ID or password"}, Ui.Messages)
        Assert.Equal(1, intEmpLevel)
        Assert.Equal("c1", strEmpID)
    End Sub

    <Fact>
    Public Sub SettingsAreSavedAndTheFirstSaveAsksForTheStartingInvoiceNumber()
        If Remote.Elsewhere(Me) Then Return
        Ui.Run(Sub()
                   ' Queued first, because the invoice-number dialog appears only on a save that
                   ' completes. Its first answer, "ten", is refused.
                   Ui.OnForm(Of InitialInvNum)(Sub(f)
                                                   f.txtInvNum.Text = "ten"
                                                   f.btnOk.PerformClick()
                                                   f.txtInvNum.Text = "1000"
                                                   f.btnOk.PerformClick()
                                               End Sub)
                   Dim frm As New Settings
                   frm.Show()
                   ' This is the default printer name, the same one whose receipt file the sale
                   ' tests read.
                   Assert.Equal("ReceiptPrinter", frm.txtReceiptPrinter.Text)
                   frm.txtCoName.Text = "Shop"
                   ' A percent sign is not a number, so this save is refused before anything is
                   ' stored.
                   frm.txtTaxRate.Text = "8%"
                   frm.btnSave.PerformClick()
                   frm.txtTaxRate.Text = "0.08"
                   frm.txtInvCopy.Text = "2"
                   frm.chkSelVendor.Checked = False
                   ' The first good save reports that it saved, then asks for the starting invoice
                   ' number, 1000.
                   frm.btnSave.PerformClick()
                   frm = New Settings
                   frm.Show()
                   Assert.Equal("Shop", frm.txtCoName.Text)
                   Assert.False(frm.chkSelVendor.Checked)
                   Assert.True(frm.chkSelCategory.Checked)
                   frm.txtReceiptPrinter.Text = "Front"
                   ' A later save reports that it saved without asking again; no second dialog
                   ' action is queued.
                   frm.btnSave.PerformClick()
                   ' Zeroed so that the 0.08 asserted after the run must be reloaded by the
                   ' program, not left over from the save.
                   decTaxRate = 0
                   Dim m As New Main
                   m.Show()
                   ' The starting number 1000 is stored as a voided placeholder order 999, so the
                   ' next transaction is 999 + 1.
                   Assert.Equal("1000", m.lblTransNum.Text)
               End Sub)
        Assert.Equal({"The tax rate and the number of receipt copies must be numbers", "Company settings saved", "You must enter a valid invoice number", "Company settings saved"}, Ui.Messages)
        Assert.Equal("Shop", strCoName)
        Assert.Equal("Front", strPrinterName)
        Assert.Equal(2, intPrintCopies)
        Assert.Equal(0.08D, decTaxRate)
        Assert.Equal(True, Db.Scalar("SELECT CoSet FROM tblSettings"))
        Assert.Equal("999 InitialInvoice 1", Db.Scalar("SELECT group_concat(Order_Id || ' ' || AccountNum || ' ' || Voided) FROM tblOrders"))
    End Sub

    <Fact>
    Public Sub RegisterSoftwareRefusesAWrongCode()
        If Remote.Elsewhere(Me) Then Return
        Db.Exec("INSERT INTO tblRegister (Id, ProdCode) VALUES (1, 'EZR-123-4567-890')")
        Ui.Run(Sub()
                   Dim frm As New RegisterSoftware
                   frm.Show()
                   Assert.Equal("EZR-123-4567-890", frm.txtProdCode.Text)
                   ' Digits only, but not the right code.
                   frm.txtRegCode.Text = "12345"
                   frm.btnRegister.PerformClick()
                   ' Punctuation is refused with a different message, and nothing is stored.
                   frm.txtRegCode.Text = "12-34"
                   frm.btnRegister.PerformClick()
               End Sub)
        Assert.Equal({"Invalid registration number.", "Registration code must be a numerical number with no punctuation or spaces."}, Ui.Messages)
        Assert.False(blnProgramRegistered)
        Assert.Equal(DBNull.Value, Db.Scalar("SELECT RegCode FROM tblRegister"))
    End Sub
End Class
