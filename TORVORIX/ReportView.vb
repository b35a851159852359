' Shows a Crystal Reports sales or inventory report when the form loads, with shared flags
' choosing which one. The load handler sends control to one of two generators. Each generator
' loads a .rpt file from the application folder, points every report table's logon at pos.mdb, and
' fills a DataSet through OleDb from tblOrders or tblProduct. It then binds that DataSet to the
' crView viewer and maximizes the form. The sales path reads the period flags and strReportType,
' and clears them after use.
Option Strict Off
Option Explicit On 

Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions

Public Class ReportView

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Today's date with the time cut to midnight, made by turning the short date string back into
    ''' a Date. Field initializers run when the form is constructed, so every query uses the day the
    ''' form was created.
    ''' </summary>
    Dim strToday As Date = CDate(Date.Now.ToShortDateString())
    Dim strDay, strWeekDay, strStart, strEnd As String
    Dim strMonth As String = Date.Now.Month
    Dim strYear As String = Date.Now.Year
    ''' <summary>
    ''' blnProductReport decides between the inventory and sales paths; the sales path then uses the
    ''' period flags to pick the layout.
    ''' </summary>
    Private Sub ReportView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If blnProductReport Then
            GenerateProductReport()
        Else
            GenerateSalesReport()
        End If
    End Sub
    ''' <summary>
    ''' Builds one SELECT on tblOrders from the first period flag that is set (day, week, month,
    ''' year), combined with strReportType "Standard" (all accounts) or "Customer"
    ''' (strSelectedCustomer only). Voided rows are excluded, and the flag that was used is cleared.
    ''' If no combination matches, every row of tblOrders is returned. The '?' placeholders are
    ''' positional in OleDb, so the parameters must be added in the same order as they appear in the
    ''' SQL.
    ''' </summary>
    Private Sub FillDataset_Access_Orders(ByVal myDataSet As DataSet)
        'create new OleDbDataAdapter
        Dim OleDbDataAdapter1 As New System.Data.OleDb.OleDbDataAdapter()
        Dim cmdOrders As New OleDb.OleDbCommand()
        'build query string
        Dim strSQL As String = "SELECT * FROM tblOrders"
        If blnDay = True And strReportType = "Standard" Then
            ' Concatenating False puts the text False into the SQL, which Access reads as its
            ' boolean literal. The date is written between # marks in the current culture's short
            ' form.
            strSQL += " WHERE tblOrders.Voided=" & False & " AND tblOrders.Timestamp = #" & Date.Now.ToShortDateString & "#"
            blnDay = False
        ElseIf blnWeek = True And strReportType = "Standard" Then
            'This section gets the start of the week depending upon
            'today's day of week
            strDay = strToday.ToString("mm/dd/yyyy")
            strDay = strDay.Substring(3, 2)
            ' DayOfWeek counts from Sunday = 0 to Saturday = 6. Subtracting that number of days
            ' from today gives the Sunday that starts the week.
            strWeekDay = CStr(Date.Now.DayOfWeek)
            ' On a Sunday the week is only today, so the start equals today and the user is told
            ' only today's sales are included.
            If strWeekDay = "0" Then
                MessageBox.Show("Today is the first day of the week.  Only today's sales will be reported")
                strStart = CStr(CDate(strToday))
                strEnd = CStr(CDate(strToday))
            ElseIf strWeekDay = "1" Then
                strStart = strToday.AddDays(-1).ToString("M/d/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                strEnd = CStr(CDate(strToday))
            ElseIf strWeekDay = "2" Then
                strStart = strToday.AddDays(-2).ToString("M/d/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                strEnd = CStr(CDate(strToday))
            ElseIf strWeekDay = "3" Then
                ' Example: on a Wednesday (3), with today at 6/12/2024, the start is 6/9/2024, the
                ' Sunday before.
                strStart = strToday.AddDays(-3).ToString("M/d/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                strEnd = CStr(CDate(strToday))
            ElseIf strWeekDay = "4" Then
                strStart = strToday.AddDays(-4).ToString("M/d/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                strEnd = CStr(CDate(strToday))
            ElseIf strWeekDay = "5" Then
                strStart = strToday.AddDays(-5).ToString("M/d/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                strEnd = CStr(CDate(strToday))
            ElseIf strWeekDay = "6" Then
                strStart = strToday.AddDays(-6).ToString("M/d/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                strEnd = CStr(CDate(strToday))
            End If
            ' The range runs from the Sunday start up to today, inclusive at both ends because
            ' BETWEEN includes its limits.
            strSQL += " WHERE tblOrders.Voided=" & False & " AND Timestamp BETWEEN #" & strStart & "# AND #" & CStr(CDate(strToday)) & "#"
            blnWeek = False
        ElseIf blnMonth = True And strReportType = "Standard" Then
            ' The month is matched by name against the MonthName column; a null strMonthName
            ' becomes an empty string so the parameter always has a value.
            strSQL += " WHERE tblOrders.Voided=" & False & " AND MonthName = ?"
            cmdOrders.Parameters.AddWithValue("MonthName", If(strMonthName, ""))
            blnMonth = False
        ElseIf blnYear = True And strReportType = "Standard" Then
            ' Yr is compared as quoted text against the current year, and the rows are sorted by
            ' Mo so months come out in order.
            strSQL += " WHERE tblOrders.Voided=" & False & " AND Yr = '" & Date.Now.Year & "' ORDER BY Mo"
            blnYear = False
        ElseIf blnDay = True And strReportType = "Customer" Then
            ' The AccountNum parameter is added right after this line to fill the single
            ' placeholder.
            strSQL += " WHERE tblOrders.AccountNum = ? AND tblOrders.Voided=" & False & " AND tblOrders.Timestamp = #" & Date.Now.ToShortDateString & "#"
            cmdOrders.Parameters.AddWithValue("AccountNum", If(strSelectedCustomer, ""))
            blnDay = False
        ElseIf blnWeek = True And strReportType = "Customer" Then
            'This section gets the start of the week depending upon
            'today's day of week
            strDay = strToday.ToString("mm/dd/yyyy")
            strDay = strDay.Substring(3, 2)
            strWeekDay = CStr(Date.Now.DayOfWeek)
            If strWeekDay = "0" Then
                MessageBox.Show("Today is the first day of the week.  Only today's sales will be reported")
                strStart = CStr(CDate(strToday))
                strEnd = CStr(CDate(strToday))
            ElseIf strWeekDay = "1" Then
                strStart = strToday.AddDays(-1).ToString("M/d/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                strEnd = CStr(CDate(strToday))
            ElseIf strWeekDay = "2" Then
                strStart = strToday.AddDays(-2).ToString("M/d/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                strEnd = CStr(CDate(strToday))
            ElseIf strWeekDay = "3" Then
                strStart = strToday.AddDays(-3).ToString("M/d/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                strEnd = CStr(CDate(strToday))
            ElseIf strWeekDay = "4" Then
                strStart = strToday.AddDays(-4).ToString("M/d/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                strEnd = CStr(CDate(strToday))
            ElseIf strWeekDay = "5" Then
                strStart = strToday.AddDays(-5).ToString("M/d/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                strEnd = CStr(CDate(strToday))
            ElseIf strWeekDay = "6" Then
                strStart = strToday.AddDays(-6).ToString("M/d/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                strEnd = CStr(CDate(strToday))
            End If
            strSQL += " WHERE tblOrders.AccountNum = ? AND tblOrders.Voided=" & False & " AND Timestamp BETWEEN #" & strStart & "# AND #" & CStr(CDate(strToday)) & "#"
            cmdOrders.Parameters.AddWithValue("AccountNum", If(strSelectedCustomer, ""))
            blnWeek = False
        ElseIf blnMonth = True And strReportType = "Customer" Then
            ' AccountNum is added before MonthName because that is the order of the two
            ' placeholders in this WHERE clause.
            strSQL += " WHERE tblOrders.AccountNum = ? AND tblOrders.Voided=" & False & " AND MonthName = ?"
            cmdOrders.Parameters.AddWithValue("AccountNum", If(strSelectedCustomer, ""))
            cmdOrders.Parameters.AddWithValue("MonthName", If(strMonthName, ""))
            blnMonth = False
        ElseIf blnYear = True And strReportType = "Customer" Then
            strSQL += " WHERE tblOrders.AccountNum = ? AND tblOrders.Voided=" & False & " AND Yr = '" & Date.Now.Year & "' ORDER BY Mo"
            cmdOrders.Parameters.AddWithValue("AccountNum", If(strSelectedCustomer, ""))
            blnYear = False
        End If

        ' The command runs on the shared dbconn connection. Fill opens it if it is closed and
        ' closes it again afterwards.
        cmdOrders.CommandText = strSQL
        cmdOrders.Connection = dbconn
        OleDbDataAdapter1.SelectCommand = cmdOrders
        'fill data set with data
        OleDbDataAdapter1.Fill(myDataSet, "tblOrders")
    End Sub
    ''' <summary>
    ''' Loads all of tblProduct into a table of the same name. Rows are sorted by ProdId only for
    ''' "InvByProd"; the category and department layouts get the rows in the order the database
    ''' returns them.
    ''' </summary>
    Private Sub FillDataset_Access_Inventory(ByVal myDataSet As DataSet)
        'create new OleDbDataAdapter
        Dim OleDbDataAdapter11 As New System.Data.OleDb.OleDbDataAdapter()
        'build query string
        Dim strSQL1 As String = "SELECT * FROM tblProduct"
        If strReportType = "InvByProd" Then
            strSQL1 += " ORDER BY ProdId"
        End If
        OleDbDataAdapter11.SelectCommand = New OleDb.OleDbCommand(strSQL1, dbconn)
        'fill data set with data
        OleDbDataAdapter11.Fill(myDataSet, "tblProduct")
    End Sub
    ''' <summary>
    ''' Loads the sales layout that matches the period flag, using the same day, week, month, year
    ''' priority as the query builder. Flags are read here before FillDataset_Access_Orders clears
    ''' the one it uses. Any error is shown in a message box, and all period flags and strReportType
    ''' are reset afterwards whether it succeeded or not.
    ''' </summary>
    Private Sub GenerateSalesReport()
        Try
            Dim crReportDocument As New ReportDocument

            If blnDay Then
                crReportDocument.Load(Application.StartupPath & "\rptTSales.rpt")
            ElseIf blnWeek Then
                crReportDocument.Load(Application.StartupPath & "\rptWSales.rpt")
            ElseIf blnMonth Then
                crReportDocument.Load(Application.StartupPath & "\rptMSales.rpt")
            ElseIf blnYear Then
                crReportDocument.Load(Application.StartupPath & "\rptYSales.rpt")
            End If

            ' Every table in the layout is pointed at pos.mdb in the startup folder. The rows
            ' actually shown come from the DataSet passed to SetDataSource below.
            Dim myConnectionInfo As New ConnectionInfo
            myConnectionInfo.ServerName = Application.StartupPath & "\pos.mdb"

            Dim crTables As Tables
            crTables = crReportDocument.Database.Tables
            Dim crTable As CrystalDecisions.CrystalReports.Engine.Table
            For Each crTable In crTables
                Dim crtableLogoninfo As TableLogOnInfo
                crtableLogoninfo = crTable.LogOnInfo
                crtableLogoninfo.ConnectionInfo = myConnectionInfo
                crTable.ApplyLogOnInfo(crtableLogoninfo)
            Next

            'create new dataset object
            Dim myDataSet As New DataSet()
            'fill dataset
            FillDataset_Access_Orders(myDataSet)
            'set datasource of report to filled dataset
            crReportDocument.SetDataSource(myDataSet)
            'expand report viewer to fill screen
            crView.ReportSource = crReportDocument
            crView.Zoom(1)
            WindowState = FormWindowState.Maximized
        Catch err As Exception
            'display error message
            MessageBox.Show(err.Message)
        End Try
        ' Resetting here means the next report opened from this form starts with no period or
        ' report type selected. This runs even when an error was caught above.
        blnDay = False
        blnWeek = False
        blnMonth = False
        blnYear = False
        strReportType = ""
    End Sub

    ''' <summary>
    ''' Chooses the inventory layout from strReportType: by product, by category or by department.
    ''' It then fills tblProduct and shows the result the same way as the sales path. Errors are
    ''' shown in a message box. This path leaves strReportType and the flags as they are.
    ''' </summary>
    Private Sub GenerateProductReport()
        Try
            Dim crReportDocument As New ReportDocument

            If strReportType = "InvByProd" Then
                crReportDocument.Load(Application.StartupPath & "\rptProdReport.rpt")
            ElseIf strReportType = "InvByCategory" Then
                crReportDocument.Load(Application.StartupPath & "\rptCategoryReport.rpt")
            ElseIf strReportType = "InvByDepartment" Then
                crReportDocument.Load(Application.StartupPath & "\rptDeptReport.rpt")
            End If

            Dim myConnectionInfo As New ConnectionInfo
            myConnectionInfo.ServerName = Application.StartupPath & "\pos.mdb"

            Dim crTables As Tables
            crTables = crReportDocument.Database.Tables
            Dim crTable As CrystalDecisions.CrystalReports.Engine.Table
            For Each crTable In crTables
                Dim crtableLogoninfo As TableLogOnInfo
                crtableLogoninfo = crTable.LogOnInfo
                crtableLogoninfo.ConnectionInfo = myConnectionInfo
                crTable.ApplyLogOnInfo(crtableLogoninfo)
            Next

            'create new dataset object
            Dim myDataSet As New DataSet()
            'fill dataset
            FillDataset_Access_Inventory(myDataSet)
            'set datasource of report to filled dataset
            crReportDocument.SetDataSource(myDataSet)
            'expand report viewer to fill screen
            crView.ReportSource = crReportDocument
            crView.Zoom(1)
            WindowState = FormWindowState.Maximized
        Catch err As Exception
            'display error message
            MessageBox.Show(err.Message)
        End Try
    End Sub
End Class
