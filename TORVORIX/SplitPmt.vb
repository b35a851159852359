Option Explicit On

Imports System.Data.OleDb
Imports System.Data.OleDb.OleDbType

Public Class SplitPmt
    Inherits System.Windows.Forms.Form

    Private strAmtTendered As String = "0.00"
    Private dblTransTotal As Double
    Private dblAmtTendered As Double
    Private dblBalance As Double

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The exact text "0.00" counts as missing, as does text that is not an amount. The
        ' TextChanged handlers write "0.00" back when a box is emptied.
        If (txtPmt1.Text = "0.00") Or (txtPmt2.Text = "0.00") Or Not Double.TryParse(txtPmt1.Text.Replace("$", ""), Nothing) Or Not Double.TryParse(txtPmt2.Text.Replace("$", ""), Nothing) Then
            MessageBox.Show("Please enter both payment amounts")
        ElseIf (cmbType1.Text = "**Select Type**") Or (cmbType2.Text = "**Select Type**") Then
            MessageBox.Show("Please select both payment types")
        Else
            'tendered amt is complete
            blnSplitComplete = True
            Dim objForm As Checkout
            ' The dialog must be shown with a Checkout form as its Owner, because Owner is cast to
            ' Checkout here.
            objForm = Me.Owner
            strAmtTendered = Convert.ToString(Convert.ToDouble(txtPmt1.Text.Replace("$", "")) + Convert.ToDouble(txtPmt2.Text.Replace("$", "")))
            objForm.txtAmtTendered.Text = Microsoft.VisualBasic.Format(strAmtTendered, "Currency")
            Me.Close()
        End If
    End Sub

    Private Sub txtPmt1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPmt1.TextChanged
        ' Refilling an empty box raises TextChanged again, but both boxes then hold text, so the
        ' conversions below never get an empty string, nor text that is not a number.
        If txtPmt1.Text = "" Then txtPmt1.Text = "0.00"
        If txtPmt2.Text = "" Then txtPmt2.Text = "0.00"
        ' A partly typed amount such as "." or "-" leaves the balance as it was until it is a number.
        If Not Double.TryParse(txtPmt1.Text.Replace("$", ""), Nothing) Or Not Double.TryParse(txtPmt2.Text.Replace("$", ""), Nothing) Then Exit Sub

        strTransTotal = strTransTotal.Replace("$", "")
        strAmtTendered = Convert.ToString(Convert.ToDouble(txtPmt1.Text.Replace("$", "")) + Convert.ToDouble(txtPmt2.Text.Replace("$", "")))
        dblTransTotal = Convert.ToDouble(strTransTotal.Replace("$", ""))
        dblAmtTendered = Convert.ToDouble(strAmtTendered)
        ' Total $50.00 with payments 30.00 and 25.00 gives -5.00, shown in red.
        dblBalance = dblTransTotal - dblAmtTendered

        'set balance label color
        If dblBalance < 0 Then
            lblBalance.ForeColor = Color.Red
        Else
            lblBalance.ForeColor = Color.Green
        End If
        'set balance label text
        lblBalance.Text = Microsoft.VisualBasic.Format(Convert.ToString(dblBalance), "currency")
    End Sub

    ''' <summary>
    ''' This is the same recalculation as txtPmt1, so keep the two handlers in step.
    ''' </summary>
    Private Sub txtPmt2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPmt2.TextChanged
        If txtPmt1.Text = "" Then txtPmt1.Text = "0.00"
        If txtPmt2.Text = "" Then txtPmt2.Text = "0.00"
        ' A partly typed amount such as "." or "-" leaves the balance as it was until it is a number.
        If Not Double.TryParse(txtPmt1.Text.Replace("$", ""), Nothing) Or Not Double.TryParse(txtPmt2.Text.Replace("$", ""), Nothing) Then Exit Sub

        strTransTotal = strTransTotal.Replace("$", "")
        strAmtTendered = Convert.ToString(Convert.ToDouble(txtPmt1.Text.Replace("$", "")) + Convert.ToDouble(txtPmt2.Text.Replace("$", "")))
        dblTransTotal = Convert.ToDouble(strTransTotal.Replace("$", ""))
        dblAmtTendered = Convert.ToDouble(strAmtTendered)
        dblBalance = dblTransTotal - dblAmtTendered

        'set balance label color
        If dblBalance < 0 Then
            lblBalance.ForeColor = Color.Red
        Else
            lblBalance.ForeColor = Color.Green
        End If
        'set balance label text
        lblBalance.Text = Microsoft.VisualBasic.Format(Convert.ToString(dblBalance), "currency")
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'cancel button
        Me.Close()
    End Sub

End Class
