Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports CheckUpdates

''' <summary>CheckUpddates.Check against the UpdateServer stand-in, on a free port with a data file written here.</summary>
Public Class CheckUpdatesTests
    Implements IDisposable
    Private ReadOnly dataFile As String = Path.GetTempFileName()
    Private ReadOnly server As UpdateServer.TdsServer

    Public Sub New()
        File.WriteAllLines(dataFile, {"Product" & vbTab & "Version" & vbTab & "Nmbr" & vbTab & "NewVersion",
            "TORVORIX" & vbTab & "standard" & vbTab & "1.3" & vbTab & "TORVORIX-1.3.zip",
            "TORVORIX" & vbTab & "pro" & vbTab & "2.0" & vbTab & "TORVORIX-pro-2.0.zip"})
        server = UpdateServer.TdsServer.Start(0, dataFile)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Dispose()
        File.Delete(dataFile)
    End Sub

    ' The library reads the "UpdateServer" connection string from the running program's config file, which the
    ' configuration system reads once per AppDomain (Mono's RefreshSection reloads nothing). So each check runs in
    ' an AppDomain of its own whose config file, written here, names the port, as TORVORIX.exe.config would.
    Private Shared Function CheckOn(port As Integer, product As String, version As String, current As String, Optional culture As String = "en-US") As String
        Dim config = Path.GetTempFileName()
        File.WriteAllText(config, "<configuration><connectionStrings><add name=""UpdateServer"" connectionString=""Data Source=127.0.0.1," &
            port & ";Initial Catalog=DB_127627;User ID=test;Password=test;Connect Timeout=3"" /></connectionStrings></configuration>")
        Dim domain = AppDomain.CreateDomain("CheckUpdates", Nothing, New AppDomainSetup With {.ApplicationBase = AppDomain.CurrentDomain.BaseDirectory, .ConfigurationFile = config})
        Try
            domain.SetData("args", {product, version, current, culture})
            domain.DoCallBack(AddressOf RunCheck)
            Return CStr(domain.GetData("result"))
        Finally
            AppDomain.Unload(domain)
            File.Delete(config)
        End Try
    End Function

    Private Shared Sub RunCheck()
        Dim a = CType(AppDomain.CurrentDomain.GetData("args"), String())
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(a(3))
        AppDomain.CurrentDomain.SetData("result", New CheckUpddates().Check(a(0), a(1), a(2)))
    End Sub

    <Theory>
    <InlineData("TORVORIX", "standard", "1.2", "True")>
    <InlineData("TORVORIX", "pro", "1.9", "True")>
    <InlineData("TORVORIX", "standard", "1.3", "False")>
    <InlineData("TORVORIX", "standard", "1.4", "False")>
    <InlineData("TORVORIX", "deluxe", "1.2", "False")>
    <InlineData("Unknown", "standard", "1.2", "False")>
    Public Sub TrueOnlyWhenTheServersNumberIsAboveTheCurrentVersion(product As String, version As String, current As String, expected As String)
        Assert.Equal(expected, CheckOn(server.Port, product, version, current))
    End Sub

    <Fact>
    Public Sub TheCurrentVersionIsReadTheSameUnderACommaDecimalCulture()
        Assert.Equal("True", CheckOn(server.Port, "TORVORIX", "standard", "1.2", "de-DE"))
    End Sub

    <Fact>
    Public Sub FalseWhenNoServerAnswers()
        Dim free As New TcpListener(IPAddress.Loopback, 0) ' a port that nothing listens on
        free.Start()
        Dim port = CType(free.LocalEndpoint, IPEndPoint).Port
        free.Stop()
        Assert.Equal("False", CheckOn(port, "TORVORIX", "standard", "1.2"))
    End Sub
End Class
