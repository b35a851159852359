' Plain stand-in for the Crystal Reports engine. A .rpt file here is plain text with the lines
'   Title: <report title>
'   Table: <name of the DataSet table the report shows>
'   Columns: <column>, <column>, ...
' The report shows those columns of that table from the DataSet given to SetDataSource, and
' "printing" appends it as plain text to <PrinterName>.txt in the program folder.
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Friend Title, TableName As String
        Friend Columns As String()
        Private mDatabase As Database
        Private mData As DataSet

        Public ReadOnly Property PrintOptions As New PrintOptions

        Public Sub Load(ByVal filename As String)
            Dim path As String = filename.Replace("\", "/")
            If Not File.Exists(path) Then Throw New FileNotFoundException("The report file " & path & " could not be found.", path)
            Dim values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each line As String In File.ReadAllLines(path)
                Dim i As Integer = line.IndexOf(":"c)
                If i > 0 Then values(line.Substring(0, i).Trim()) = line.Substring(i + 1).Trim()
            Next
            If Not values.ContainsKey("Table") OrElse Not values.ContainsKey("Columns") Then
                Throw New InvalidDataException("The report file " & path & " does not name a table and its columns.")
            End If
            TableName = values("Table")
            Columns = Array.ConvertAll(values("Columns").Split(","c), Function(c) c.Trim())
            Title = If(values.ContainsKey("Title"), values("Title"), IO.Path.GetFileNameWithoutExtension(path))
            mDatabase = New Database(New Tables(New Table() {New Table()}))
            mData = Nothing
        End Sub

        ''' <summary>Throws unless a report file has been loaded; a typed report loads its own file here.</summary>
        Protected Overridable Sub EnsureLoaded()
            If mDatabase Is Nothing Then Throw New InvalidOperationException("No report has been loaded.")
        End Sub

        Public ReadOnly Property Database As Database
            Get
                EnsureLoaded()
                Return mDatabase
            End Get
        End Property

        Public Sub SetDataSource(ByVal dataSet As DataSet)
            EnsureLoaded()
            If dataSet Is Nothing Then Throw New ArgumentNullException("dataSet", "The report was given no data.")
            If Not dataSet.Tables.Contains(TableName) Then Throw New ArgumentException("The data given to the report has no table named " & TableName & ".")
            mData = dataSet
        End Sub

        ''' <summary>The report's rows as text, one array of the report's columns per row.</summary>
        Friend Function Rows() As List(Of String())
            EnsureLoaded()
            Dim result As New List(Of String())
            If mData Is Nothing Then Return result
            Dim t As DataTable = mData.Tables(TableName)
            For Each r As DataRow In t.Rows
                If r.RowState <> DataRowState.Deleted Then
                    result.Add(Array.ConvertAll(Columns, Function(c) If(t.Columns.Contains(c), Convert.ToString(r(c)), "")))
                End If
            Next
            Return result
        End Function

        ''' <summary>Appends the report as plain text, copies times, to &lt;PrinterName&gt;.txt in the program folder.</summary>
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            Dim rowTexts As List(Of String()) = Rows()
            Dim lines As New List(Of String) From {Title, String.Join(vbTab, Columns)}
            For Each r As String() In rowTexts
                lines.Add(String.Join(vbTab, r))
            Next
            lines.Add("")
            For i As Integer = 1 To nCopies
                File.AppendAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, PrintOptions.PrinterName & ".txt"), lines)
            Next
        End Sub
    End Class

    ''' <summary>Base of a typed report: names its report file, loaded from the program folder when first used.</summary>
    Public MustInherit Class ReportClass
        Inherits ReportDocument

        Public MustOverride ReadOnly Property ResourceName As String

        Protected Overrides Sub EnsureLoaded()
            If TableName Is Nothing Then Load(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ResourceName))
        End Sub
    End Class

    Public Class Database
        Public ReadOnly Property Tables As Tables

        Friend Sub New(ByVal tables As Tables)
            Me.Tables = tables
        End Sub
    End Class

    Public Class Tables
        Inherits System.Collections.ObjectModel.ReadOnlyCollection(Of Table)

        Friend Sub New(ByVal list As IList(Of Table))
            MyBase.New(list)
        End Sub
    End Class

    Public Class Table
        Public ReadOnly Property LogOnInfo As New TableLogOnInfo

        Public Sub ApplyLogOnInfo(ByVal logOnInfo As TableLogOnInfo)
            _LogOnInfo = logOnInfo
        End Sub
    End Class

    Public Class PrintOptions
        Public Property PrinterName As String
    End Class

End Namespace
