' A plain stand-in for the maker's SQL Server update database: it speaks just enough TDS for
' System.Data.SqlClient to log in and ask the table Software, whose rows it reads from a text file.

''' <summary>Run as: mono UpdateServer.exe port datafile (listens on 127.0.0.1 until killed).</summary>
Module Program
    Function Main(args As String()) As Integer
        If args.Length <> 2 OrElse Not File.Exists(args(1)) Then Console.Error.WriteLine("usage: UpdateServer.exe <port> <datafile>") : Return 2
        Dim s = TdsServer.Start(Integer.Parse(args(0)), args(1))
        Console.WriteLine("UpdateServer listening on 127.0.0.1:" & s.Port)
        Thread.Sleep(Timeout.Infinite)
        Return 0
    End Function
End Module

''' <summary>The stand-in server: Start(port, dataFile) listens (port 0 picks a free one); Dispose stops it.</summary>
''' <remarks>Data file: tab-separated Product, Version, Nmbr, NewVersion; a header line is skipped.
''' It answers SELECT * FROM [DB_127627.dbo.]Software [WHERE column = value AND ...] with literal or @parameter
''' values, sent as a SQL batch or through sp_executesql, filtering the file's rows; anything else gets an ERROR.</remarks>
Public Class TdsServer
    Implements IDisposable
    Private Shared ReadOnly Columns As String() = {"Product", "Version", "Nmbr", "NewVersion"}
    Private Shared ReadOnly Collation As Byte() = {9, 4, &HD0, 0, &H34} ' SQL_Latin1_General_CP1_CI_AS
    Private Const Query As String = "^\s*SELECT\s+\*\s+FROM\s+(?:\[?\w+\]?\.){0,3}\[?Software\]?(?:\s+WHERE(?:\s*\[?(\w+)\]?\s*=\s*(N?'(?:[^']|'')*'|@\w+|-?[\d.]+)\s*(?:\bAND\b|(?=;?\s*$)))+)?\s*;?\s*$"
    Private ReadOnly listener As TcpListener, dataFile As String, clients As New List(Of TcpClient)
    Private stopped As Boolean

    Private Sub New(port As Integer, dataFile As String)
        Me.dataFile = Path.GetFullPath(dataFile)
        listener = New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Call New Thread(AddressOf AcceptLoop) With {.IsBackground = True}.Start()
    End Sub

    Public Shared Function Start(port As Integer, dataFile As String) As TdsServer
        Return New TdsServer(port, dataFile)
    End Function

    Public ReadOnly Property Port As Integer
        Get
            Return CType(listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    ''' <summary>Stops listening and drops the open connections.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        SyncLock clients
            stopped = True
            listener.Stop()
            For Each c In clients : c.Close() : Next
        End SyncLock
    End Sub

    Private Sub AcceptLoop()
        Try
            Do
                Dim c = listener.AcceptTcpClient()
                SyncLock clients
                    If stopped Then c.Close() : Exit Do
                    clients.Add(c)
                End SyncLock
                Call New Thread(Sub() Serve(c)) With {.IsBackground = True}.Start()
            Loop
        Catch ex As Exception ' the listener was stopped
        End Try
    End Sub

    ' One connection: a message in (one or more packets), the reply out, until the client hangs up.
    Private Sub Serve(c As TcpClient)
        Try
            Dim s = c.GetStream(), type As Byte, reset As Boolean, msg As Byte()
            Do
                msg = ReadMessage(s, type, reset)
                If msg Is Nothing Then Exit Do
                Dim ms As New MemoryStream, w As New BinaryWriter(ms)
                ' A pooled connection handed out again arrives with the RESETCONNECTION bit; there is no
                ' session state to drop, so it is only acknowledged.
                If reset Then w.Write(New Byte() {&HE3, 3, 0, 18, 0, 0})
                Select Case type
                    Case &H12 ' PRELOGIN: version 11.0, encryption not supported, instance ok, no MARS
                        w.Write(New Byte() {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF, 11, 0, 0, 0, 0, 0, 2, 0, 0})
                    Case &H10 : Login(w, msg)
                    Case 1 : Run(w, Encoding.Unicode.GetString(msg, Headers(msg), msg.Length - Headers(msg)), Nothing, False)
                    Case 3 : Rpc(w, msg)
                    Case 6 : Done(w, &HFD, &H20, 0) ' attention: acknowledge the cancel
                    Case Else : Fail(w, False, "TDS message type " & type & " is not supported")
                End Select
                Send(s, ms.ToArray())
            Loop
        Catch ex As Exception ' connection dropped or a malformed message: close this one
        Finally
            c.Close()
            SyncLock clients : clients.Remove(c) : End SyncLock
        End Try
    End Sub

    Private Shared Function ReadMessage(s As Stream, ByRef type As Byte, ByRef reset As Boolean) As Byte()
        Dim body As New MemoryStream, h(7) As Byte, first = True
        Do
            If Not ReadFull(s, h) Then Return Nothing
            If first Then type = h(0) : reset = (h(1) And &H18) <> 0 : first = False
            Dim b(h(2) * 256 + h(3) - 9) As Byte
            If Not ReadFull(s, b) Then Return Nothing
            body.Write(b, 0, b.Length)
        Loop Until (h(1) And 1) <> 0 ' end of message
        Return body.ToArray()
    End Function

    Private Shared Function ReadFull(s As Stream, b As Byte()) As Boolean
        Dim n = 0, r As Integer
        While n < b.Length
            r = s.Read(b, n, b.Length - n)
            If r <= 0 Then Return False
            n += r
        End While
        Return True
    End Function

    ' Replies go out as tabular-result packets of at most 4096 bytes (the packet size announced at login).
    Private Shared Sub Send(s As Stream, data As Byte())
        Dim pos = 0, id = 1
        Do
            Dim n = Math.Min(4088, data.Length - pos), last = pos + n >= data.Length
            s.Write(New Byte() {4, CByte(If(last, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And 255), 0, 1, CByte(id And 255), 0}, 0, 8)
            s.Write(data, pos, n)
            pos += n : id += 1
        Loop Until pos >= data.Length
    End Sub

    ' Any user and password are accepted; the database asked for (or master) becomes the current one.
    Private Shared Sub Login(w As BinaryWriter, msg As Byte())
        Dim db = Encoding.Unicode.GetString(msg, BitConverter.ToUInt16(msg, 68), 2 * BitConverter.ToUInt16(msg, 70))
        EnvChange(w, 1, If(db = "", "master", db), "master")
        w.Write(New Byte() {&HE3, 8, 0, 7, 5}) : w.Write(Collation) : w.Write(CByte(0))
        EnvChange(w, 4, "4096", "4096")
        Const name = "Microsoft SQL Server"
        w.Write(CByte(&HAD)) : w.Write(CUShort(10 + 2 * name.Length)) : w.Write(New Byte() {1, &H74, 0, 0, 4}) ' LOGINACK, TDS 7.4
        BVarChar(w, name) : w.Write(New Byte() {11, 0, 0, 0})
        Done(w, &HFD, 0, 0)
    End Sub

    ' RPC: sp_executesql (statement, declarations, then the parameters) or sp_reset_connection.
    Private Sub Rpc(w As BinaryWriter, msg As Byte())
        Dim p = Headers(msg), n As Integer = BitConverter.ToUInt16(msg, p), proc As String
        If n = &HFFFF Then
            n = BitConverter.ToUInt16(msg, p + 2) : proc = If(n = 10, "sp_executesql", "procedure id " & n) : p += 4
        Else
            proc = Encoding.Unicode.GetString(msg, p + 2, 2 * n) : p += 2 + 2 * n
        End If
        p += 2 ' option flags
        Dim stmt As String = Nothing, args As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        While p < msg.Length AndAlso msg(p) < &H80 ' 0x80 / 0xFF would start another call in the batch
            Dim name = Encoding.Unicode.GetString(msg, p + 1, 2 * msg(p))
            p += 2 + 2 * msg(p) ' name and status flags
            Dim value As String = Nothing
            If Not ReadString(msg, p, value) Then Fail(w, True, "Parameter " & name & ": only character types are supported") : Return
            If stmt Is Nothing Then stmt = If(value, "") Else If name.StartsWith("@") Then args(name) = value
        End While
        Select Case proc.ToLowerInvariant()
            Case "sp_reset_connection", "sys.sp_reset_connection" : Done(w, &HFE, 0, 0)
            Case "sp_executesql", "sys.sp_executesql" : Run(w, stmt, args, True)
            Case Else : Fail(w, True, "Could not find stored procedure '" & proc & "'.")
        End Select
    End Sub

    ' A character parameter (NVARCHAR, NCHAR, VARCHAR, CHAR; PLP for MAX); False for other types.
    Private Shared Function ReadString(msg As Byte(), ByRef p As Integer, ByRef value As String) As Boolean
        Dim t = msg(p), data As New MemoryStream, n As Integer
        If t <> &HE7 AndAlso t <> &HEF AndAlso t <> &HA7 AndAlso t <> &HAF Then Return False
        Dim max As Integer = BitConverter.ToUInt16(msg, p + 1) : p += 8 ' type, max length, collation
        If max = &HFFFF Then
            Dim total = BitConverter.ToInt64(msg, p) : p += 8
            Do While total <> -1
                n = BitConverter.ToInt32(msg, p) : data.Write(msg, p + 4, n) : p += 4 + n
                If n = 0 Then Exit Do
            Loop
            If total = -1 Then Return True
        Else
            n = BitConverter.ToUInt16(msg, p) : p += 2
            If n = &HFFFF Then Return True
            data.Write(msg, p, n) : p += n
        End If
        value = If(t > &HE0, Encoding.Unicode, Encoding.GetEncoding(1252)).GetString(data.ToArray())
        Return True
    End Function

    ' Answers the one query this database knows, filtering the data file's rows on every condition.
    Private Sub Run(w As BinaryWriter, sql As String, args As Dictionary(Of String, String), rpc As Boolean)
        Dim m = Regex.Match(sql, Query, RegexOptions.IgnoreCase Or RegexOptions.Singleline), rows As New List(Of String())
        If Not m.Success Then Fail(w, rpc, "Only SELECT * FROM Software [WHERE column = value AND ...] is supported here.") : Return
        Try
            For Each line In File.ReadAllLines(dataFile)
                Dim f = line.Split(ControlChars.Tab)
                If f.Length >= 4 AndAlso Not (f(0) = "Product" AndAlso f(1) = "Version") Then rows.Add(f)
            Next
        Catch ex As IOException
            Fail(w, rpc, "Cannot read " & dataFile & ": " & ex.Message) : Return
        End Try
        For i = 0 To m.Groups(1).Captures.Count - 1
            Dim name = m.Groups(1).Captures(i).Value, v = m.Groups(2).Captures(i).Value
            Dim col = Array.FindIndex(Columns, Function(x) String.Equals(x, name, StringComparison.OrdinalIgnoreCase))
            If col < 0 Then Fail(w, rpc, "Invalid column name '" & name & "'.") : Return
            If v.StartsWith("@") Then
                If args Is Nothing OrElse Not args.TryGetValue(v, v) Then Fail(w, rpc, "Must declare the scalar variable """ & v & """.") : Return
            ElseIf v.EndsWith("'") Then
                v = v.Substring(v.IndexOf("'"c) + 1, v.Length - v.IndexOf("'"c) - 2).Replace("''", "'")
            End If
            rows = rows.FindAll(Function(r) Same(r(col), v))
        Next
        w.Write(CByte(&H81)) : w.Write(CUShort(4)) ' COLMETADATA: Nmbr is FLOAT, the rest NVARCHAR(4000)
        For Each c In Columns
            w.Write(0) : w.Write(CUShort(1)) ' user type, flags: nullable
            If c = "Nmbr" Then w.Write(New Byte() {&H6D, 8}) Else w.Write(CByte(&HE7)) : w.Write(CUShort(8000)) : w.Write(Collation)
            BVarChar(w, c)
        Next
        For Each r In rows
            w.Write(CByte(&HD1))
            For i = 0 To 3
                Dim d As Double, b = Encoding.Unicode.GetBytes(Strings.Left(r(i), 4000))
                If i <> 2 Then
                    w.Write(CUShort(b.Length)) : w.Write(b)
                ElseIf Double.TryParse(r(i), NumberStyles.Float, CultureInfo.InvariantCulture, d) Then
                    w.Write(CByte(8)) : w.Write(d)
                Else
                    w.Write(CByte(0)) ' NULL
                End If
            Next
        Next
        If rpc Then Done(w, &HFF, &H11, rows.Count) : w.Write(CByte(&H79)) : w.Write(0) : Done(w, &HFE, 0, 0) Else Done(w, &HFD, &H10, rows.Count)
    End Sub

    ' SQL-style equality: case-insensitive, trailing blanks ignored, numbers by value; NULL equals nothing.
    Private Shared Function Same(a As String, b As String) As Boolean
        Dim x, y As Double
        If a Is Nothing OrElse b Is Nothing Then Return False
        Return String.Equals(a.TrimEnd(), b.TrimEnd(), StringComparison.OrdinalIgnoreCase) OrElse
            (Double.TryParse(a, NumberStyles.Float, CultureInfo.InvariantCulture, x) AndAlso Double.TryParse(b, NumberStyles.Float, CultureInfo.InvariantCulture, y) AndAlso x = y)
    End Function

    Private Shared Function Headers(msg As Byte()) As Integer ' length of ALL_HEADERS before a batch or RPC
        Return BitConverter.ToInt32(msg, 0)
    End Function

    Private Shared Sub Fail(w As BinaryWriter, rpc As Boolean, text As String) ' ERROR (class 16) and DONE with the error bit
        Dim ms As New MemoryStream, e As New BinaryWriter(ms)
        e.Write(50000) : e.Write(CByte(1)) : e.Write(CByte(16)) : e.Write(CUShort(text.Length)) : e.Write(Encoding.Unicode.GetBytes(text))
        BVarChar(e, "UpdateServer") : BVarChar(e, "") : e.Write(1)
        w.Write(CByte(&HAA)) : w.Write(CUShort(ms.Length)) : w.Write(ms.ToArray())
        Done(w, CByte(If(rpc, &HFE, &HFD)), 2, 0)
    End Sub

    Private Shared Sub Done(w As BinaryWriter, token As Byte, status As Integer, count As Long)
        w.Write(token) : w.Write(CUShort(status)) : w.Write(CUShort(0)) : w.Write(count)
    End Sub

    Private Shared Sub EnvChange(w As BinaryWriter, type As Byte, newValue As String, oldValue As String)
        w.Write(CByte(&HE3)) : w.Write(CUShort(3 + 2 * (newValue.Length + oldValue.Length))) : w.Write(type)
        BVarChar(w, newValue) : BVarChar(w, oldValue)
    End Sub

    Private Shared Sub BVarChar(w As BinaryWriter, s As String)
        w.Write(CByte(s.Length)) : w.Write(Encoding.Unicode.GetBytes(s))
    End Sub
End Class
