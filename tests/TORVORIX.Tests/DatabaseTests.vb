Imports Microsoft.Win32

''' <summary>Main's Database menu and Module1's database and registry helpers.</summary>
Public Class DatabaseTests

    <Fact>
    Public Sub RestoreBringsBackTheBackupOnlyWhenConfirmed()
        ' Remote.Elsewhere returns True in the test host once this test has passed in a separate
        ' process in the program's folder; in that process it resets pos.mdb and the globals and
        ' returns False, so the body below only runs there.
        If Remote.Elsewhere(Me) Then Return
        Db.AddProduct("100", "Ball", 2.5D, 10, 1)
        ' A Guid in the name keeps the backup from colliding with a leftover file; the Finally
        ' deletes it even when an assertion fails.
        Dim backup As String = IO.Path.Combine(IO.Path.GetTempPath(), "pos_backup_" & Guid.NewGuid().ToString("N") & ".mdb")
        Try
            Ui.Run(Sub()
                       Dim frm = SaleTests.OpenMain()
                       SaleTests.AddItem(frm, "100", "1")
                       SaleTests.Pay(frm, "5", "Cash")
                       ' The dialog handler is registered before the click that opens the dialog,
                       ' so it is ready to pick the file.
                       Ui.OnDialog("Save As", Sub(f) Ui.ChooseFile(f, backup))
                       frm.mnuBackup.PerformClick()
                       SaleTests.AddItem(frm, "100", "1")
                       SaleTests.Pay(frm, "5", "Cash")
                       ' Answered No: the later sale stays
                       Ui.OnDialog("Open", Sub(f) Ui.ChooseFile(f, backup))
                       frm.mnuRestore.PerformClick()
                       Assert.Equal(2L, Db.Scalar("SELECT COUNT(*) FROM tblOrders"))
                       ' After the declined restore above, this answer makes the second restore go
                       ' ahead.
                       Ui.Answer("Yes")
                       Ui.OnDialog("Open", Sub(f) Ui.ChooseFile(f, backup))
                       frm.mnuRestore.PerformClick()
                       ' The backup held only order 1, so after the restore the next transaction
                       ' number shown is 2.
                       Assert.Equal("2", frm.lblTransNum.Text)
                   End Sub)
        Finally
            IO.File.Delete(backup)
        End Try
        Dim question = "Restoring replaces all current data with the backup.  Continue?"
        ' The confirmation appears once per restore attempt, so twice, between the backup and
        ' restore success messages.
        Assert.Equal({"Database backed up successfully", question, question, "Database restored successfully"}, Ui.Messages)
        Assert.Equal(1L, Db.Scalar("SELECT COUNT(*) FROM tblOrders"))
        ' Stock goes back to 10 - 1 = 9, undoing the second sale's decrement along with its order.
        Assert.Equal(9L, Db.Scalar("SELECT Qty FROM tblProduct WHERE ProdId = '100'"))
    End Sub

    <Fact>
    Public Sub AddFieldAddsAColumnOnlyOnce()
        If Remote.Elsewhere(Me) Then Return
        Dim added As New List(Of Boolean)
        Ui.Run(Sub()
                   added.Add(AddField("tblCustomer", "Notes", "Text"))
                   added.Add(AddField("tblCustomer", "Visits", "Numeric"))
                   ' The third call names a column that already exists, so AddField returns False
                   ' and shows the one message checked below.
                   added.Add(AddField("tblCustomer", "Notes", "Text"))
               End Sub)
        Assert.Equal({True, True, False}, added)
        ' In the SQLite file, "Text" became CHAR (100) and "Numeric" became INTEGER.
        Assert.Equal("CHAR (100)", Db.Scalar("SELECT type FROM pragma_table_info('tblCustomer') WHERE name = 'Notes'"))
        Assert.Equal("INTEGER", Db.Scalar("SELECT type FROM pragma_table_info('tblCustomer') WHERE name = 'Visits'"))
        Assert.StartsWith("This field cannot be added to the table.", Ui.Messages.Single())
    End Sub

    <Fact>
    Public Sub GetFromRegistryReadsAValueAndKeepsTheOldOneForAMissingKey()
        If Remote.Elsewhere(Me) Then Return
        Dim keyPath As String = "TORVORIX.Tests." & Guid.NewGuid().ToString("N")
        Using key = Registry.LocalMachine.CreateSubKey(keyPath)
            key.SetValue("Path", "C:\POS")
        End Using
        Try
            Ui.Run(Sub()
                       ' Presetting the global shows that a read of a missing key leaves the
                       ' previous value untouched.
                       strValueData = "before"
                       GetFromRegistry(keyPath & ".missing", "Path")
                       Assert.Equal("before", strValueData)
                       GetFromRegistry(keyPath, "Path")
                       Assert.Equal("C:\POS", strValueData)
                   End Sub)
        Finally
            Registry.LocalMachine.DeleteSubKeyTree(keyPath)
        End Try
        ' Neither the missing key nor the found one shows a message.
        Assert.Empty(Ui.Messages)
    End Sub
End Class
