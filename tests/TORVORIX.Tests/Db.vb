Imports Mono.Data.Sqlite

''' <summary>
''' Test helper: a new pos.mdb beside the program for each test, made by the program's own
''' connection, the program's globals as Module1.main leaves them, and direct reads and writes of
''' the database file through SQLite.
''' </summary>
Public Module Db
    Public ReadOnly Folder As String = Application.StartupPath

    Public Sub Reset()
        dbconn.Close()
        IO.File.Delete(IO.Path.Combine(Folder, "pos.mdb"))
        IO.File.Delete(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ReceiptPrinter.txt"))
        dbconn.Open()
        dbconn.Close()
        Ui.Messages.Clear()
        strMonthName = MonthName(Date.Now.Month)
        strEmpID = "admin"
        intEmpLevel = 3
        strPrinterName = "ReceiptPrinter"
        intPrintCopies = 1
        blnKillApp = False
        blnTransComplete = False
        strPmtMethod = ""
        strAuthNumber = ""
        gshrIndex = 0
    End Sub

    Private Function Command(ByVal sql As String, ByVal values() As Object) As SqliteCommand
        Dim conn As New SqliteConnection("Data Source=" & IO.Path.Combine(Folder, "pos.mdb"))
        conn.Open()
        Dim cmd As New SqliteCommand(sql, conn)
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        Return cmd
    End Function

    Public Sub Exec(ByVal sql As String, ByVal ParamArray values() As Object)
        Using cmd = Command(sql, values)
            cmd.ExecuteNonQuery()
            cmd.Connection.Close()
        End Using
    End Sub

    Public Function Scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using cmd = Command(sql, values)
            Scalar = cmd.ExecuteScalar()
            cmd.Connection.Close()
        End Using
    End Function

    ''' <summary>A product on file: price, stock and taxable flag as Inventory stores them.</summary>
    Public Sub AddProduct(ByVal prodId As String, ByVal description As String, ByVal price As Decimal, ByVal qty As Integer, ByVal taxable As Integer)
        Exec("INSERT INTO tblProduct (ProdId, Category, Description, Price, Department, Qty, Taxable, VendorID) VALUES (@p0, 'Toys', @p1, @p2, 'Main', @p3, @p4, 'V1')", prodId, description, price, qty, taxable)
    End Sub
End Module
