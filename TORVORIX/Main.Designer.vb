Partial Public Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNewSale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFindTrans As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCategories As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDepartments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuVendors As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInventory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEmployees As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCustomers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuItems As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFindItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPriceCheck As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDaySales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWeekSales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMonthSales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuYearSales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCustDaySales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCustWeekSales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCustMonthSales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCustYearSales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvByProd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvByCategory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvByDepartment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBackup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRestore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegister As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblItemNum As System.Windows.Forms.Label
    Friend WithEvents lblQty As System.Windows.Forms.Label
    Friend WithEvents txtItemNum As System.Windows.Forms.TextBox
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents btnAddItem As System.Windows.Forms.Button
    Friend WithEvents lstItems As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents grpCustomer As System.Windows.Forms.GroupBox
    Friend WithEvents lblAccountNum As System.Windows.Forms.Label
    Friend WithEvents txtAccountNum As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress2 As System.Windows.Forms.Label
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents lblZip As System.Windows.Forms.Label
    Friend WithEvents txtZip As System.Windows.Forms.TextBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblPhone2 As System.Windows.Forms.Label
    Friend WithEvents txtPhone2 As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblTaxID As System.Windows.Forms.Label
    Friend WithEvents txtTaxID As System.Windows.Forms.TextBox
    Friend WithEvents chkTaxable As System.Windows.Forms.CheckBox
    Friend WithEvents lblInvoice As System.Windows.Forms.Label
    Friend WithEvents lblTransNum As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents btnCheckout As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Main))
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNewSale = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFindTrans = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCategories = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDepartments = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVendors = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInventory = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEmployees = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCustomers = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuItems = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFindItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPriceCheck = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDaySales = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWeekSales = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMonthSales = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuYearSales = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCustDaySales = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCustWeekSales = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCustMonthSales = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCustYearSales = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvByProd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvByCategory = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvByDepartment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDatabase = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBackup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRestore = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegister = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblItemNum = New System.Windows.Forms.Label()
        Me.lblQty = New System.Windows.Forms.Label()
        Me.txtItemNum = New System.Windows.Forms.TextBox()
        Me.txtQty = New System.Windows.Forms.TextBox()
        Me.btnAddItem = New System.Windows.Forms.Button()
        Me.lstItems = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.grpCustomer = New System.Windows.Forms.GroupBox()
        Me.lblAccountNum = New System.Windows.Forms.Label()
        Me.txtAccountNum = New System.Windows.Forms.TextBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.lblAddress2 = New System.Windows.Forms.Label()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.lblState = New System.Windows.Forms.Label()
        Me.txtState = New System.Windows.Forms.TextBox()
        Me.lblZip = New System.Windows.Forms.Label()
        Me.txtZip = New System.Windows.Forms.TextBox()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.lblPhone2 = New System.Windows.Forms.Label()
        Me.txtPhone2 = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblTaxID = New System.Windows.Forms.Label()
        Me.txtTaxID = New System.Windows.Forms.TextBox()
        Me.chkTaxable = New System.Windows.Forms.CheckBox()
        Me.lblInvoice = New System.Windows.Forms.Label()
        Me.lblTransNum = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.btnCheckout = New System.Windows.Forms.Button()
        Me.mnuMain.SuspendLayout()
        Me.grpCustomer.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuData, Me.mnuItems, Me.mnuReports, Me.mnuDatabase, Me.mnuHelp})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(800, 24)
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewSale, Me.mnuFindTrans, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Text = "&File"
        '
        'mnuNewSale
        '
        Me.mnuNewSale.Name = "mnuNewSale"
        Me.mnuNewSale.Text = "&New Sale"
        '
        'mnuFindTrans
        '
        Me.mnuFindTrans.Name = "mnuFindTrans"
        Me.mnuFindTrans.Text = "&Find Transaction"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Text = "E&xit"
        '
        'mnuData
        '
        Me.mnuData.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCategories, Me.mnuDepartments, Me.mnuVendors, Me.mnuInventory, Me.mnuAddItem, Me.mnuEmployees, Me.mnuCustomers, Me.mnuSettings})
        Me.mnuData.Name = "mnuData"
        Me.mnuData.Text = "&Data"
        '
        'mnuCategories
        '
        Me.mnuCategories.Name = "mnuCategories"
        Me.mnuCategories.Text = "&Categories"
        '
        'mnuDepartments
        '
        Me.mnuDepartments.Name = "mnuDepartments"
        Me.mnuDepartments.Text = "&Departments"
        '
        'mnuVendors
        '
        Me.mnuVendors.Name = "mnuVendors"
        Me.mnuVendors.Text = "&Vendors"
        '
        'mnuInventory
        '
        Me.mnuInventory.Name = "mnuInventory"
        Me.mnuInventory.Text = "&Inventory"
        '
        'mnuAddItem
        '
        Me.mnuAddItem.Name = "mnuAddItem"
        Me.mnuAddItem.Text = "&Add Item"
        '
        'mnuEmployees
        '
        Me.mnuEmployees.Name = "mnuEmployees"
        Me.mnuEmployees.Text = "&Employees"
        '
        'mnuCustomers
        '
        Me.mnuCustomers.Name = "mnuCustomers"
        Me.mnuCustomers.Text = "C&ustomers"
        '
        'mnuSettings
        '
        Me.mnuSettings.Name = "mnuSettings"
        Me.mnuSettings.Text = "Company &Settings"
        '
        'mnuItems
        '
        Me.mnuItems.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFindItem, Me.mnuPriceCheck})
        Me.mnuItems.Name = "mnuItems"
        Me.mnuItems.Text = "&Items"
        '
        'mnuFindItem
        '
        Me.mnuFindItem.Name = "mnuFindItem"
        Me.mnuFindItem.Text = "&Find Item"
        '
        'mnuPriceCheck
        '
        Me.mnuPriceCheck.Name = "mnuPriceCheck"
        Me.mnuPriceCheck.Text = "&Price Check"
        '
        'mnuReports
        '
        Me.mnuReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDaySales, Me.mnuWeekSales, Me.mnuMonthSales, Me.mnuYearSales, Me.mnuCustDaySales, Me.mnuCustWeekSales, Me.mnuCustMonthSales, Me.mnuCustYearSales, Me.mnuInvByProd, Me.mnuInvByCategory, Me.mnuInvByDepartment})
        Me.mnuReports.Name = "mnuReports"
        Me.mnuReports.Text = "&Reports"
        '
        'mnuDaySales
        '
        Me.mnuDaySales.Name = "mnuDaySales"
        Me.mnuDaySales.Text = "Sales - &Today"
        '
        'mnuWeekSales
        '
        Me.mnuWeekSales.Name = "mnuWeekSales"
        Me.mnuWeekSales.Text = "Sales - This &Week"
        '
        'mnuMonthSales
        '
        Me.mnuMonthSales.Name = "mnuMonthSales"
        Me.mnuMonthSales.Text = "Sales - This &Month"
        '
        'mnuYearSales
        '
        Me.mnuYearSales.Name = "mnuYearSales"
        Me.mnuYearSales.Text = "Sales - This &Year"
        '
        'mnuCustDaySales
        '
        Me.mnuCustDaySales.Name = "mnuCustDaySales"
        Me.mnuCustDaySales.Text = "Customer Sales - Today"
        '
        'mnuCustWeekSales
        '
        Me.mnuCustWeekSales.Name = "mnuCustWeekSales"
        Me.mnuCustWeekSales.Text = "Customer Sales - This Week"
        '
        'mnuCustMonthSales
        '
        Me.mnuCustMonthSales.Name = "mnuCustMonthSales"
        Me.mnuCustMonthSales.Text = "Customer Sales - This Month"
        '
        'mnuCustYearSales
        '
        Me.mnuCustYearSales.Name = "mnuCustYearSales"
        Me.mnuCustYearSales.Text = "Customer Sales - This Year"
        '
        'mnuInvByProd
        '
        Me.mnuInvByProd.Name = "mnuInvByProd"
        Me.mnuInvByProd.Text = "Inventory by &Product"
        '
        'mnuInvByCategory
        '
        Me.mnuInvByCategory.Name = "mnuInvByCategory"
        Me.mnuInvByCategory.Text = "Inventory by &Category"
        '
        'mnuInvByDepartment
        '
        Me.mnuInvByDepartment.Name = "mnuInvByDepartment"
        Me.mnuInvByDepartment.Text = "Inventory by &Department"
        '
        'mnuDatabase
        '
        Me.mnuDatabase.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBackup, Me.mnuRestore})
        Me.mnuDatabase.Name = "mnuDatabase"
        Me.mnuDatabase.Text = "Data&base"
        '
        'mnuBackup
        '
        Me.mnuBackup.Name = "mnuBackup"
        Me.mnuBackup.Text = "&Backup"
        '
        'mnuRestore
        '
        Me.mnuRestore.Name = "mnuRestore"
        Me.mnuRestore.Text = "&Restore"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRegister})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Text = "&Help"
        '
        'mnuRegister
        '
        Me.mnuRegister.Name = "mnuRegister"
        Me.mnuRegister.Text = "&Register"
        '
        'lblItemNum
        '
        Me.lblItemNum.Location = New System.Drawing.Point(12, 36)
        Me.lblItemNum.Name = "lblItemNum"
        Me.lblItemNum.Size = New System.Drawing.Size(48, 20)
        Me.lblItemNum.Text = "Item #"
        '
        'txtItemNum
        '
        Me.txtItemNum.Location = New System.Drawing.Point(60, 34)
        Me.txtItemNum.MaxLength = 13
        Me.txtItemNum.Name = "txtItemNum"
        Me.txtItemNum.Size = New System.Drawing.Size(150, 20)
        Me.txtItemNum.TabIndex = 1
        '
        'lblQty
        '
        Me.lblQty.Location = New System.Drawing.Point(220, 36)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Size = New System.Drawing.Size(32, 20)
        Me.lblQty.Text = "Qty"
        '
        'txtQty
        '
        Me.txtQty.Location = New System.Drawing.Point(252, 34)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(50, 20)
        Me.txtQty.TabIndex = 2
        '
        'btnAddItem
        '
        Me.btnAddItem.Location = New System.Drawing.Point(312, 32)
        Me.btnAddItem.Name = "btnAddItem"
        Me.btnAddItem.Size = New System.Drawing.Size(90, 24)
        Me.btnAddItem.TabIndex = 3
        Me.btnAddItem.Text = "&Add Item"
        '
        'lstItems
        '
        Me.lstItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lstItems.FullRowSelect = True
        Me.lstItems.GridLines = True
        Me.lstItems.Location = New System.Drawing.Point(12, 64)
        Me.lstItems.Name = "lstItems"
        Me.lstItems.Size = New System.Drawing.Size(516, 400)
        Me.lstItems.TabIndex = 4
        Me.lstItems.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Item #"
        Me.ColumnHeader1.Width = 100
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Description"
        Me.ColumnHeader2.Width = 200
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Qty"
        Me.ColumnHeader3.Width = 50
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Price"
        Me.ColumnHeader4.Width = 70
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Ext. Price"
        Me.ColumnHeader5.Width = 80
        '
        'grpCustomer
        '
        Me.grpCustomer.Controls.Add(Me.chkTaxable)
        Me.grpCustomer.Controls.Add(Me.txtTaxID)
        Me.grpCustomer.Controls.Add(Me.lblTaxID)
        Me.grpCustomer.Controls.Add(Me.txtEmail)
        Me.grpCustomer.Controls.Add(Me.lblEmail)
        Me.grpCustomer.Controls.Add(Me.txtPhone2)
        Me.grpCustomer.Controls.Add(Me.lblPhone2)
        Me.grpCustomer.Controls.Add(Me.txtPhone)
        Me.grpCustomer.Controls.Add(Me.lblPhone)
        Me.grpCustomer.Controls.Add(Me.txtZip)
        Me.grpCustomer.Controls.Add(Me.lblZip)
        Me.grpCustomer.Controls.Add(Me.txtState)
        Me.grpCustomer.Controls.Add(Me.lblState)
        Me.grpCustomer.Controls.Add(Me.txtCity)
        Me.grpCustomer.Controls.Add(Me.lblCity)
        Me.grpCustomer.Controls.Add(Me.txtAddress2)
        Me.grpCustomer.Controls.Add(Me.lblAddress2)
        Me.grpCustomer.Controls.Add(Me.txtAddress)
        Me.grpCustomer.Controls.Add(Me.lblAddress)
        Me.grpCustomer.Controls.Add(Me.txtName)
        Me.grpCustomer.Controls.Add(Me.lblName)
        Me.grpCustomer.Controls.Add(Me.txtAccountNum)
        Me.grpCustomer.Controls.Add(Me.lblAccountNum)
        Me.grpCustomer.Location = New System.Drawing.Point(540, 28)
        Me.grpCustomer.Name = "grpCustomer"
        Me.grpCustomer.Size = New System.Drawing.Size(248, 372)
        Me.grpCustomer.TabIndex = 5
        Me.grpCustomer.TabStop = False
        Me.grpCustomer.Text = "Customer"
        '
        'lblAccountNum
        '
        Me.lblAccountNum.Location = New System.Drawing.Point(8, 24)
        Me.lblAccountNum.Name = "lblAccountNum"
        Me.lblAccountNum.Size = New System.Drawing.Size(64, 20)
        Me.lblAccountNum.Text = "Account #"
        '
        'txtAccountNum
        '
        Me.txtAccountNum.Location = New System.Drawing.Point(76, 22)
        Me.txtAccountNum.Name = "txtAccountNum"
        Me.txtAccountNum.Size = New System.Drawing.Size(160, 20)
        Me.txtAccountNum.TabIndex = 0
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(8, 52)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(64, 20)
        Me.lblName.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(76, 50)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(160, 20)
        Me.txtName.TabIndex = 1
        '
        'lblAddress
        '
        Me.lblAddress.Location = New System.Drawing.Point(8, 80)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(64, 20)
        Me.lblAddress.Text = "Address"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(76, 78)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(160, 20)
        Me.txtAddress.TabIndex = 2
        '
        'lblAddress2
        '
        Me.lblAddress2.Location = New System.Drawing.Point(8, 108)
        Me.lblAddress2.Name = "lblAddress2"
        Me.lblAddress2.Size = New System.Drawing.Size(64, 20)
        Me.lblAddress2.Text = "Address 2"
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(76, 106)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(160, 20)
        Me.txtAddress2.TabIndex = 3
        '
        'lblCity
        '
        Me.lblCity.Location = New System.Drawing.Point(8, 136)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(64, 20)
        Me.lblCity.Text = "City"
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(76, 134)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(160, 20)
        Me.txtCity.TabIndex = 4
        '
        'lblState
        '
        Me.lblState.Location = New System.Drawing.Point(8, 164)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(64, 20)
        Me.lblState.Text = "State"
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(76, 162)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(160, 20)
        Me.txtState.TabIndex = 5
        '
        'lblZip
        '
        Me.lblZip.Location = New System.Drawing.Point(8, 192)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Size = New System.Drawing.Size(64, 20)
        Me.lblZip.Text = "Zip"
        '
        'txtZip
        '
        Me.txtZip.Location = New System.Drawing.Point(76, 190)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(160, 20)
        Me.txtZip.TabIndex = 6
        '
        'lblPhone
        '
        Me.lblPhone.Location = New System.Drawing.Point(8, 220)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(64, 20)
        Me.lblPhone.Text = "Phone"
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(76, 218)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(160, 20)
        Me.txtPhone.TabIndex = 7
        '
        'lblPhone2
        '
        Me.lblPhone2.Location = New System.Drawing.Point(8, 248)
        Me.lblPhone2.Name = "lblPhone2"
        Me.lblPhone2.Size = New System.Drawing.Size(64, 20)
        Me.lblPhone2.Text = "Phone 2"
        '
        'txtPhone2
        '
        Me.txtPhone2.Location = New System.Drawing.Point(76, 246)
        Me.txtPhone2.Name = "txtPhone2"
        Me.txtPhone2.Size = New System.Drawing.Size(160, 20)
        Me.txtPhone2.TabIndex = 8
        '
        'lblEmail
        '
        Me.lblEmail.Location = New System.Drawing.Point(8, 276)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(64, 20)
        Me.lblEmail.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(76, 274)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(160, 20)
        Me.txtEmail.TabIndex = 9
        '
        'lblTaxID
        '
        Me.lblTaxID.Location = New System.Drawing.Point(8, 304)
        Me.lblTaxID.Name = "lblTaxID"
        Me.lblTaxID.Size = New System.Drawing.Size(64, 20)
        Me.lblTaxID.Text = "Tax ID"
        '
        'txtTaxID
        '
        Me.txtTaxID.Location = New System.Drawing.Point(76, 302)
        Me.txtTaxID.Name = "txtTaxID"
        Me.txtTaxID.Size = New System.Drawing.Size(160, 20)
        Me.txtTaxID.TabIndex = 10
        '
        'chkTaxable
        '
        Me.chkTaxable.Checked = True
        Me.chkTaxable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTaxable.Location = New System.Drawing.Point(76, 330)
        Me.chkTaxable.Name = "chkTaxable"
        Me.chkTaxable.Size = New System.Drawing.Size(100, 20)
        Me.chkTaxable.TabIndex = 11
        Me.chkTaxable.Text = "Taxable"
        '
        'lblInvoice
        '
        Me.lblInvoice.Location = New System.Drawing.Point(12, 480)
        Me.lblInvoice.Name = "lblInvoice"
        Me.lblInvoice.Size = New System.Drawing.Size(64, 24)
        Me.lblInvoice.Text = "Invoice #"
        '
        'lblTransNum
        '
        Me.lblTransNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTransNum.Location = New System.Drawing.Point(76, 476)
        Me.lblTransNum.Name = "lblTransNum"
        Me.lblTransNum.Size = New System.Drawing.Size(120, 24)
        '
        'lblTotal
        '
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(300, 476)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(60, 24)
        Me.lblTotal.Text = "Total"
        '
        'txtTotal
        '
        Me.txtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(364, 474)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(164, 26)
        Me.txtTotal.TabIndex = 6
        Me.txtTotal.Text = "$0.00"
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnCheckout
        '
        Me.btnCheckout.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckout.Location = New System.Drawing.Point(540, 420)
        Me.btnCheckout.Name = "btnCheckout"
        Me.btnCheckout.Size = New System.Drawing.Size(248, 44)
        Me.btnCheckout.TabIndex = 7
        Me.btnCheckout.Text = "&Checkout"
        '
        'Main
        '
        Me.AcceptButton = Me.btnAddItem
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(800, 516)
        Me.Controls.Add(Me.btnCheckout)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.lblTransNum)
        Me.Controls.Add(Me.lblInvoice)
        Me.Controls.Add(Me.grpCustomer)
        Me.Controls.Add(Me.lstItems)
        Me.Controls.Add(Me.btnAddItem)
        Me.Controls.Add(Me.txtQty)
        Me.Controls.Add(Me.lblQty)
        Me.Controls.Add(Me.txtItemNum)
        Me.Controls.Add(Me.lblItemNum)
        Me.Controls.Add(Me.mnuMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TORVORIX Point of Sale"
        Me.mnuMain.ResumeLayout(False)
        Me.grpCustomer.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
