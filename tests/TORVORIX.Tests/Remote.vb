Imports System.Runtime.CompilerServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: the program finds pos.mdb, pos.sql and its report files beside its executable
''' (Application.StartupPath), and the test host's executable lies in the SDK. So a test that drives
''' the program runs again in a process of this assembly, started from the program's folder; that
''' process resets the database, runs the test and prints PASSED.
''' </summary>
Public Module Remote
    ''' <summary>In the test host: runs the calling test in the program's folder and returns True. There: resets the database and returns False.</summary>
    Public Function Elsewhere(ByVal test As Object, <CallerMemberName> Optional ByVal name As String = "") As Boolean
        If InTestHost() Then
            Dim output As String = Start(test.GetType().FullName & " " & name)
            If Not output.Contains("PASSED") Then Throw New Xunit.Sdk.XunitException(output)
            Return True
        End If
        Ui.Run(AddressOf Db.Reset)
        Return False
    End Function

    Public Function InTestHost() As Boolean
        Return Application.StartupPath.TrimEnd("/"c) <> AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c)
    End Function

    ''' <summary>Starts this assembly under Mono in the program's folder and returns all it printed.</summary>
    Public Function Start(ByVal arguments As String) As String
        Dim info As New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TORVORIX.Tests.exe") & """ " & arguments)
        info.WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        info.RedirectStandardError = True
        info.EnvironmentVariables("LANG") = "en_US.UTF-8"
        Using p As Process = Process.Start(info)
            Dim output = p.StandardOutput.ReadToEndAsync()
            Dim errors = p.StandardError.ReadToEndAsync()
            If Not p.WaitForExit(120000) Then p.Kill()
            Return output.Result & errors.Result
        End Using
    End Function

    Public Function Main(ByVal args() As String) As Integer
        Try
            Dim test As Object = Activator.CreateInstance(GetType(Remote).Assembly.GetType(args(0)))
            test.GetType().GetMethod(args(1)).Invoke(test, Nothing)
            Console.WriteLine("PASSED")
            Return 0
        Catch ex As Exception
            Console.WriteLine(If(ex.InnerException, ex).ToString())
            Console.WriteLine("Messages shown: " & String.Join(" | ", Ui.Messages))
            Return 1
        End Try
    End Function
End Module
