' Plain stand-in for the Crystal Reports viewer: shows a report's title in a label and its rows
' in a read-only DataGridView docked in the control (Controls: lblTitle, grdReport).
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly lblTitle As New Label With {.Name = "lblTitle", .Dock = DockStyle.Top, .Height = 30,
            .Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0F, System.Drawing.FontStyle.Bold)}
        Private ReadOnly grdReport As New DataGridView With {.Name = "grdReport", .Dock = DockStyle.Fill, .ReadOnly = True,
            .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersVisible = False}
        Private mSource As Object

        Public Sub New()
            Controls.AddRange(New Control() {grdReport, lblTitle})
        End Sub

        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean

        ''' <summary>Setting a ReportDocument shows its title and rows; anything else clears the view.</summary>
        Public Property ReportSource As Object
            Get
                Return mSource
            End Get
            Set(ByVal value As Object)
                Dim report As ReportDocument = TryCast(value, ReportDocument)
                Dim rows As List(Of String()) = If(report Is Nothing, Nothing, report.Rows())
                mSource = value
                grdReport.Rows.Clear()
                grdReport.Columns.Clear()
                lblTitle.Text = ""
                If report Is Nothing Then Return
                lblTitle.Text = report.Title
                For Each c As String In report.Columns
                    grdReport.Columns.Add(c, c)
                Next
                For Each r As String() In rows
                    grdReport.Rows.Add(r)
                Next
            End Set
        End Property

        Public Sub Zoom(ByVal zoomLevel As Integer)
        End Sub
    End Class

End Namespace
