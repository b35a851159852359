Partial Class TransChange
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
    Friend WithEvents btnPrintReceipt As System.Windows.Forms.Button
    Friend WithEvents lblChangeAmt As System.Windows.Forms.Label
    Friend WithEvents objPrintDialog As System.Windows.Forms.PrintDialog
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(TransChange))
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblChangeAmt = New System.Windows.Forms.Label
        Me.btnPrintReceipt = New System.Windows.Forms.Button
        Me.objPrintDialog = New System.Windows.Forms.PrintDialog
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(71, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(170, 50)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Change"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblChangeAmt
        '
        Me.lblChangeAmt.BackColor = System.Drawing.Color.White
        Me.lblChangeAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 32.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChangeAmt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblChangeAmt.Location = New System.Drawing.Point(11, 74)
        Me.lblChangeAmt.Name = "lblChangeAmt"
        Me.lblChangeAmt.Size = New System.Drawing.Size(290, 79)
        Me.lblChangeAmt.TabIndex = 1
        Me.lblChangeAmt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPrintReceipt
        '
        Me.btnPrintReceipt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintReceipt.Location = New System.Drawing.Point(105, 172)
        Me.btnPrintReceipt.Name = "btnPrintReceipt"
        Me.btnPrintReceipt.Size = New System.Drawing.Size(103, 39)
        Me.btnPrintReceipt.TabIndex = 2
        Me.btnPrintReceipt.Text = "Print Receipt"
        '
        'objPrintDialog
        '
        Me.objPrintDialog.AllowPrintToFile = False
        '
        'TransChange
        '
        Me.AcceptButton = Me.btnPrintReceipt
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(312, 222)
        Me.Controls.Add(Me.btnPrintReceipt)
        Me.Controls.Add(Me.lblChangeAmt)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "TransChange"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TransChange"
        Me.ResumeLayout(False)

    End Sub

End Class
