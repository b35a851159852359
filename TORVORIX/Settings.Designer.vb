Partial Public Class Settings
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

    Friend WithEvents lblCoName As System.Windows.Forms.Label
    Friend WithEvents txtCoName As System.Windows.Forms.TextBox
    Friend WithEvents lblTaxRate As System.Windows.Forms.Label
    Friend WithEvents txtTaxRate As System.Windows.Forms.TextBox
    Friend WithEvents lblReceiptPrinter As System.Windows.Forms.Label
    Friend WithEvents txtReceiptPrinter As System.Windows.Forms.TextBox
    Friend WithEvents lblInvCopy As System.Windows.Forms.Label
    Friend WithEvents txtInvCopy As System.Windows.Forms.TextBox
    Friend WithEvents chkSelVendor As System.Windows.Forms.CheckBox
    Friend WithEvents chkSelCategory As System.Windows.Forms.CheckBox
    Friend WithEvents chkSelDepartment As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblCoName = New System.Windows.Forms.Label()
        Me.txtCoName = New System.Windows.Forms.TextBox()
        Me.lblTaxRate = New System.Windows.Forms.Label()
        Me.txtTaxRate = New System.Windows.Forms.TextBox()
        Me.lblReceiptPrinter = New System.Windows.Forms.Label()
        Me.txtReceiptPrinter = New System.Windows.Forms.TextBox()
        Me.lblInvCopy = New System.Windows.Forms.Label()
        Me.txtInvCopy = New System.Windows.Forms.TextBox()
        Me.chkSelVendor = New System.Windows.Forms.CheckBox()
        Me.chkSelCategory = New System.Windows.Forms.CheckBox()
        Me.chkSelDepartment = New System.Windows.Forms.CheckBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblCoName
        '
        Me.lblCoName.Location = New System.Drawing.Point(12, 16)
        Me.lblCoName.Name = "lblCoName"
        Me.lblCoName.Size = New System.Drawing.Size(130, 20)
        Me.lblCoName.Text = "Company Name"
        '
        'txtCoName
        '
        Me.txtCoName.Location = New System.Drawing.Point(146, 14)
        Me.txtCoName.Name = "txtCoName"
        Me.txtCoName.Size = New System.Drawing.Size(180, 20)
        Me.txtCoName.TabIndex = 0
        Me.txtCoName.Text = ""
        '
        'lblTaxRate
        '
        Me.lblTaxRate.Location = New System.Drawing.Point(12, 44)
        Me.lblTaxRate.Name = "lblTaxRate"
        Me.lblTaxRate.Size = New System.Drawing.Size(130, 20)
        Me.lblTaxRate.Text = "Tax Rate (e.g. 0.0825)"
        '
        'txtTaxRate
        '
        Me.txtTaxRate.Location = New System.Drawing.Point(146, 42)
        Me.txtTaxRate.Name = "txtTaxRate"
        Me.txtTaxRate.Size = New System.Drawing.Size(180, 20)
        Me.txtTaxRate.TabIndex = 1
        Me.txtTaxRate.Text = ""
        '
        'lblReceiptPrinter
        '
        Me.lblReceiptPrinter.Location = New System.Drawing.Point(12, 72)
        Me.lblReceiptPrinter.Name = "lblReceiptPrinter"
        Me.lblReceiptPrinter.Size = New System.Drawing.Size(130, 20)
        Me.lblReceiptPrinter.Text = "Receipt Printer"
        '
        'txtReceiptPrinter
        '
        Me.txtReceiptPrinter.Location = New System.Drawing.Point(146, 70)
        Me.txtReceiptPrinter.Name = "txtReceiptPrinter"
        Me.txtReceiptPrinter.Size = New System.Drawing.Size(180, 20)
        Me.txtReceiptPrinter.TabIndex = 2
        Me.txtReceiptPrinter.Text = ""
        '
        'lblInvCopy
        '
        Me.lblInvCopy.Location = New System.Drawing.Point(12, 100)
        Me.lblInvCopy.Name = "lblInvCopy"
        Me.lblInvCopy.Size = New System.Drawing.Size(130, 20)
        Me.lblInvCopy.Text = "Receipt Copies"
        '
        'txtInvCopy
        '
        Me.txtInvCopy.Location = New System.Drawing.Point(146, 98)
        Me.txtInvCopy.Name = "txtInvCopy"
        Me.txtInvCopy.Size = New System.Drawing.Size(180, 20)
        Me.txtInvCopy.TabIndex = 3
        Me.txtInvCopy.Text = ""
        '
        'chkSelVendor
        '
        Me.chkSelVendor.Location = New System.Drawing.Point(12, 130)
        Me.chkSelVendor.Name = "chkSelVendor"
        Me.chkSelVendor.Size = New System.Drawing.Size(314, 20)
        Me.chkSelVendor.TabIndex = 4
        Me.chkSelVendor.Text = "Require a vendor when editing items"
        '
        'chkSelCategory
        '
        Me.chkSelCategory.Location = New System.Drawing.Point(12, 154)
        Me.chkSelCategory.Name = "chkSelCategory"
        Me.chkSelCategory.Size = New System.Drawing.Size(314, 20)
        Me.chkSelCategory.TabIndex = 5
        Me.chkSelCategory.Text = "Require a category when editing items"
        '
        'chkSelDepartment
        '
        Me.chkSelDepartment.Location = New System.Drawing.Point(12, 178)
        Me.chkSelDepartment.Name = "chkSelDepartment"
        Me.chkSelDepartment.Size = New System.Drawing.Size(314, 20)
        Me.chkSelDepartment.TabIndex = 6
        Me.chkSelDepartment.Text = "Require a department when editing items"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(170, 210)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 24)
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "Save"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(251, 210)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'Settings
        '
        Me.AcceptButton = Me.btnSave
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(340, 246)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.chkSelDepartment)
        Me.Controls.Add(Me.chkSelCategory)
        Me.Controls.Add(Me.chkSelVendor)
        Me.Controls.Add(Me.txtInvCopy)
        Me.Controls.Add(Me.lblInvCopy)
        Me.Controls.Add(Me.txtReceiptPrinter)
        Me.Controls.Add(Me.lblReceiptPrinter)
        Me.Controls.Add(Me.txtTaxRate)
        Me.Controls.Add(Me.lblTaxRate)
        Me.Controls.Add(Me.txtCoName)
        Me.Controls.Add(Me.lblCoName)
        Me.Name = "Settings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Company Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
