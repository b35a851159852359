''' <summary>
''' Typed report for the sale receipt. It reads Receipt.rpt from the program folder the first time
''' it is used, so creating it never fails even when the file is missing.
''' </summary>
Public Class Receipt
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides ReadOnly Property ResourceName() As String
        Get
            Return "Receipt.rpt"
        End Get
    End Property
End Class
