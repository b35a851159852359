Partial Class Checkout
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAmtTendered As System.Windows.Forms.TextBox
    Friend WithEvents btnCheck As System.Windows.Forms.Button
    Friend WithEvents btnVisa As System.Windows.Forms.Button
    Friend WithEvents btnMC As System.Windows.Forms.Button
    Friend WithEvents btnAmex As System.Windows.Forms.Button
    Friend WithEvents btnDiscover As System.Windows.Forms.Button
    Friend WithEvents btnCash As System.Windows.Forms.Button
    Friend WithEvents btnAccount As System.Windows.Forms.Button
    Friend WithEvents btnGift As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Checkout))
        Me.txtTotal = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtAmtTendered = New System.Windows.Forms.TextBox
        Me.btnCheck = New System.Windows.Forms.Button
        Me.btnVisa = New System.Windows.Forms.Button
        Me.btnMC = New System.Windows.Forms.Button
        Me.btnAmex = New System.Windows.Forms.Button
        Me.btnDiscover = New System.Windows.Forms.Button
        Me.btnCash = New System.Windows.Forms.Button
        Me.btnAccount = New System.Windows.Forms.Button
        Me.btnGift = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'txtTotal
        '
        Me.txtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(88, 8)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(152, 38)
        Me.txtTotal.TabIndex = 0
        Me.txtTotal.Text = ""
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 24)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Total"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 56)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Amount Tendered"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAmtTendered
        '
        Me.txtAmtTendered.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmtTendered.Location = New System.Drawing.Point(88, 56)
        Me.txtAmtTendered.Name = "txtAmtTendered"
        Me.txtAmtTendered.Size = New System.Drawing.Size(152, 38)
        Me.txtAmtTendered.TabIndex = 3
        Me.txtAmtTendered.Text = ""
        Me.txtAmtTendered.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnCheck
        '
        Me.btnCheck.BackColor = System.Drawing.Color.Cyan
        Me.btnCheck.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheck.Image = CType(resources.GetObject("btnCheck.Image"), System.Drawing.Image)
        Me.btnCheck.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCheck.Location = New System.Drawing.Point(138, 104)
        Me.btnCheck.Name = "btnCheck"
        Me.btnCheck.Size = New System.Drawing.Size(104, 56)
        Me.btnCheck.TabIndex = 5
        Me.btnCheck.Text = "Check"
        Me.btnCheck.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnVisa
        '
        Me.btnVisa.BackColor = System.Drawing.Color.Cyan
        Me.btnVisa.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVisa.Image = CType(resources.GetObject("btnVisa.Image"), System.Drawing.Image)
        Me.btnVisa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnVisa.Location = New System.Drawing.Point(14, 168)
        Me.btnVisa.Name = "btnVisa"
        Me.btnVisa.Size = New System.Drawing.Size(104, 56)
        Me.btnVisa.TabIndex = 6
        Me.btnVisa.Text = "Visa"
        Me.btnVisa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnMC
        '
        Me.btnMC.BackColor = System.Drawing.Color.Cyan
        Me.btnMC.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMC.Image = CType(resources.GetObject("btnMC.Image"), System.Drawing.Image)
        Me.btnMC.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMC.Location = New System.Drawing.Point(138, 168)
        Me.btnMC.Name = "btnMC"
        Me.btnMC.Size = New System.Drawing.Size(104, 56)
        Me.btnMC.TabIndex = 7
        Me.btnMC.Text = "MC"
        Me.btnMC.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnAmex
        '
        Me.btnAmex.BackColor = System.Drawing.Color.Cyan
        Me.btnAmex.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAmex.Image = CType(resources.GetObject("btnAmex.Image"), System.Drawing.Image)
        Me.btnAmex.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAmex.Location = New System.Drawing.Point(14, 232)
        Me.btnAmex.Name = "btnAmex"
        Me.btnAmex.Size = New System.Drawing.Size(104, 56)
        Me.btnAmex.TabIndex = 8
        Me.btnAmex.Text = "AMEX"
        Me.btnAmex.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnDiscover
        '
        Me.btnDiscover.BackColor = System.Drawing.Color.Cyan
        Me.btnDiscover.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDiscover.Image = CType(resources.GetObject("btnDiscover.Image"), System.Drawing.Image)
        Me.btnDiscover.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDiscover.Location = New System.Drawing.Point(138, 232)
        Me.btnDiscover.Name = "btnDiscover"
        Me.btnDiscover.Size = New System.Drawing.Size(104, 56)
        Me.btnDiscover.TabIndex = 9
        Me.btnDiscover.Text = "Discover"
        Me.btnDiscover.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnCash
        '
        Me.btnCash.BackColor = System.Drawing.Color.Cyan
        Me.btnCash.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCash.Image = CType(resources.GetObject("btnCash.Image"), System.Drawing.Image)
        Me.btnCash.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCash.Location = New System.Drawing.Point(14, 104)
        Me.btnCash.Name = "btnCash"
        Me.btnCash.Size = New System.Drawing.Size(104, 56)
        Me.btnCash.TabIndex = 11
        Me.btnCash.Text = "Cash"
        Me.btnCash.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnAccount
        '
        Me.btnAccount.BackColor = System.Drawing.Color.Cyan
        Me.btnAccount.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAccount.Location = New System.Drawing.Point(14, 296)
        Me.btnAccount.Name = "btnAccount"
        Me.btnAccount.Size = New System.Drawing.Size(104, 56)
        Me.btnAccount.TabIndex = 12
        Me.btnAccount.Text = "Credit Account"
        '
        'btnGift
        '
        Me.btnGift.BackColor = System.Drawing.Color.Cyan
        Me.btnGift.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGift.Location = New System.Drawing.Point(138, 296)
        Me.btnGift.Name = "btnGift"
        Me.btnGift.Size = New System.Drawing.Size(104, 56)
        Me.btnGift.TabIndex = 13
        Me.btnGift.Text = "Gift Card"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Cyan
        Me.Button1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(12, 360)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(104, 56)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "Split Payment"
        '
        'Checkout
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(256, 430)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnGift)
        Me.Controls.Add(Me.btnAccount)
        Me.Controls.Add(Me.btnCash)
        Me.Controls.Add(Me.btnDiscover)
        Me.Controls.Add(Me.btnAmex)
        Me.Controls.Add(Me.btnMC)
        Me.Controls.Add(Me.btnVisa)
        Me.Controls.Add(Me.btnCheck)
        Me.Controls.Add(Me.txtAmtTendered)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Checkout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Checkout"
        Me.ResumeLayout(False)

    End Sub

End Class
