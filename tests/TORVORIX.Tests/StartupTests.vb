''' <summary>Module1.main, the program's start, on a new database.</summary>
Public Class StartupTests

    <Fact>
    Public Sub NewDatabaseStartsUpToTheMainScreenAndAsksTheUpgradeQuestionOnce()
        If Remote.Elsewhere(Me) Then Return
        Dim data As String = IO.Path.Combine(Db.Folder, "Software-test.txt")
        ' One tab-separated line: product name, edition, version 1.3 and the package file. Version
        ' 1.3 is newer than the 1.2 the splash shows.
        IO.File.WriteAllLines(data, {Application.ProductName & vbTab & "standard" & vbTab & "1.3" & vbTab & "TORVORIX-1.3.zip"})
        Dim version As String = Nothing, transNum As String = Nothing, updateShown As Boolean
        ' The update server exists only for this first start; it is disposed before the second.
        Using server = UpdateServer.TdsServer.Start(14330, data)
            Ui.OnForm(Of Splash)(Sub(f) version = f.lblVersion.Text)
            ' No to the manual, Yes to the update
            Ui.Answer("No", "Yes")
            Ui.OnForm(Of UpdateAvailable)(Sub(f)
                                              updateShown = True
                                              f.btnProceed.PerformClick()
                                          End Sub)
            ' The sign-in and the Main action are queued before main runs; closing Main lets main
            ' return.
            SignIn()
            Ui.OnForm(Of Main)(Sub(f)
                                   transNum = f.lblTransNum.Text
                                   f.Close()
                               End Sub)
            Ui.Run(AddressOf Module1.main)
        End Using
        Assert.Equal("Version 1.2", version)
        Assert.True(updateShown)
        Assert.StartsWith("Since this is the first time", Ui.Messages(0))
        Assert.StartsWith("There is an updated version available", Ui.Messages(1))
        ' The upgrade question is the last message of the first start.
        Assert.Equal("Have you recently upgraded from a previous version of EZ Retail POS?", Ui.Messages.Last())
        Assert.Equal("1", transNum)
        Assert.Equal(3, intEmpLevel)
        Assert.StartsWith("EZR-", CStr(Db.Scalar("SELECT ProdCode FROM tblRegister WHERE Id = 1")))
        Assert.Equal(0L, Db.Scalar("SELECT Restored FROM tblDBUpdate"))
        ' "x IS NULL" is never NULL, so each COUNT counts rows. With both columns present and one
        ' settings row, 1 + 1 - 1 = 1.
        Assert.Equal(1L, Db.Scalar("SELECT COUNT(EmailUsername IS NULL) + COUNT(EmailPassword IS NULL) - 1 FROM tblSettings"))
        ' Both Discount columns exist and hold no values.
        Assert.Equal(0L, Db.Scalar("SELECT COUNT(Discount) FROM tblOrders") + Db.Scalar("SELECT COUNT(Discount) FROM tblOrderDetails"))

        ' The next start, with no update server: no update, no upgrade question
        Ui.Messages.Clear()
        ' The same sign-in again, now with no server to answer.
        SignIn()
        Ui.OnForm(Of Main)(Sub(f) f.Close())
        Ui.Run(AddressOf Module1.main)
        ' Only the first-time message appears: no update offer and no upgrade question.
        Assert.Equal(1, Ui.Messages.Count)
        Assert.StartsWith("Since this is the first time", Ui.Messages(0))
    End Sub

    ''' <summary>
    ''' Closes the registration warning and signs in as admin.
    ''' </summary>
    Private Shared Sub SignIn()
        Ui.OnForm(Of RegisterWarning)(Sub(f) f.btnClose.PerformClick())
        Ui.OnForm(Of Login)(Sub(f)
                                f.txtEmpId.Text = "admin"
                                f.txtPassword.Text = "admin"
                                f.btnOk.PerformClick()
                            End Sub)
    End Sub

    <Fact>
    Public Sub PastTheTrialLimitMainEndsTheProgram()
        ' In the test host, the test reruns itself in another process and judges that process's
        ' output, since this run ends the program.
        If Remote.InTestHost() Then
            Dim output As String = Remote.Start(GetType(StartupTests).FullName & " " & NameOf(PastTheTrialLimitMainEndsTheProgram))
            ' The limit message is printed by Ui's timer. Login must never open, and the child run
            ' must not report a pass.
            Assert.Contains("Message: You have exceed the 25 transaction limit", output)
            Assert.DoesNotContain("Login shown", output)
            Assert.DoesNotContain("PASSED", output)
            Return
        End If
        Ui.Run(AddressOf Db.Reset)
        ' 27 orders, which is over the 25-transaction limit the message names.
        For n As Integer = 1 To 27
            Db.Exec("INSERT INTO tblOrders (Order_Id, Voided) VALUES (@p0, 0)", n)
        Next
        Db.Exec("UPDATE tblSettings SET CoSet = 1")
        ' If Login does open, it prints a marker and is closed.
        Ui.OnForm(Of RegisterWarning)(Sub(f) f.btnClose.PerformClick())
        Ui.OnForm(Of Login)(Sub(f)
                                Console.WriteLine("Login shown")
                                f.Close()
                            End Sub)
        Ui.Run(AddressOf Module1.main)
    End Sub
End Class
