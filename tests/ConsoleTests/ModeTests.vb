Imports System.Net
Imports System.Text.RegularExpressions
Imports JalmeLia

''' <summary>
''' One test per mode of Main, run as "mono App.exe MODE PATTERN [FILE]" in a fresh working folder holding the example
''' files (001_JalmeLia/example), against the stand-ins: SQL Server 127.0.0.1:1433, SMTP 127.0.0.1:2525, web
''' 127.0.0.1:8085, modem /tmp/jalmelia-modem (LD_PRELOAD /tmp/jalmelia/ptyshim.so; JALMELIA_PTYSHIM
''' names another shim, for stand-ins started elsewhere).
''' </summary>
Public Class ModeTests
    Implements IDisposable
    Private Shared ReadOnly Exe As String = New Uri(GetType(Конфигурация_и_БД).Assembly.CodeBase).LocalPath
    Private ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "jl-" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(Dir)
        Dim Example As String = Path.GetDirectoryName(Exe)
        Do Until Directory.Exists(Path.Combine(Example, "001_JalmeLia", "example"))
            Example = Path.GetDirectoryName(Example)
        Loop
        For Each f In Directory.GetFiles(Path.Combine(Example, "001_JalmeLia", "example"))
            File.Copy(f, Path.Combine(Dir, Path.GetFileName(f)))
        Next
        Ini("RepeatDays", "0")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Dir, True)
    End Sub

    Private Sub Ini(Key As String, Value As String)
        Dim f = Path.Combine(Dir, "demo.ini")
        File.WriteAllLines(f, File.ReadAllLines(f).Select(Function(l) If(l.StartsWith(Key & "="), Key & "=" & Value, l)))
    End Sub

    Private Function Run(ParamArray Args As String()) As String
        Return RunExe(Exe, Args)
    End Function

    Private Function RunExe(Program As String, Args As String(), Optional ExitCode As Integer = 0) As String
        Dim Info As New ProcessStartInfo("mono", """" & Program & """ " & String.Join(" ", Args)) With {
            .WorkingDirectory = Dir, .UseShellExecute = False, .RedirectStandardOutput = True}
        Info.EnvironmentVariables("MONO_IOMAP") = "all"
        Dim Shim = If(Environment.GetEnvironmentVariable("JALMELIA_PTYSHIM"), "/tmp/jalmelia/ptyshim.so")
        If File.Exists(Shim) Then Info.EnvironmentVariables("LD_PRELOAD") = Shim
        Using p = Process.Start(Info)
            Dim Text = p.StandardOutput.ReadToEnd()
            Assert.True(p.WaitForExit(120000))
            Assert.Equal(ExitCode, p.ExitCode)
            Return Text
        End Using
    End Function

    Private Function Text(Name As String) As String
        Return File.ReadAllText(Path.Combine(Dir, Name))
    End Function

    <Fact>
    Public Sub Usage_ShowsVersionUsageAndUnlicensedLine()
        Dim Out = Run()
        Assert.Contains(Информация.쿧쾰 & GetType(Конфигурация_и_БД).Assembly.GetName().Version.ToString, Out)
        Assert.Contains(Информация.쿧퀁, Out)
        Assert.Contains(Информация.쿧쾞, Out)
    End Sub

    <Fact>
    Public Sub Report_ShowsTheLastOutputAsMessage()
        File.WriteAllText(Path.Combine(Dir, Почта.Файл_вывода), "INV-9;email;after;ok;sent;9")
        Dim Out = Run(Информация.쿧쾐, "True")
        Assert.Contains("Subject: " & Почта.Файл_вывода, Out)
        Assert.Contains("INV-9;email;after;ok;sent;9", Out)
    End Sub

    <Fact>
    Public Sub DbTest_RewritesListingQueriesAndLogs()
        Assert.Contains("{Table}", Text("demo.sql"))
        Run(Информация.쿧쿮, "demo")
        Assert.Contains("FROM Documents ORDER BY", Text("demo.sql"))
        Assert.Contains(Информация.쿧쿈 & "demo.ini", Text("log.txt"))
        Assert.Contains(Информация.쿧쾇, Text("log.txt"))
    End Sub

    <Fact>
    Public Sub Send_PerRow_BothRoutes_FromManifestFile_DeletesIt()
        Run(Информация.쿧쿮, "demo")
        Run(Информация.쿧퀂, "demo", "manifest.txt")
        Assert.Matches("INV-1;email;\w+;ok;sent;1", Text("output.txt"))
        Assert.Matches("INV-3;sms;\w+;ok;sent;3", Text("output.txt"))
        Assert.Contains(Информация.쿧쾬 & "2", Text("log.txt"))
        Assert.False(File.Exists(Path.Combine(Dir, "manifest.txt")))
    End Sub

    <Fact>
    Public Sub Email_Grouped_AllRows_RejectsGroupWithoutAddress()
        Ini("SendType", Информация.쿧쾵)
        Run(Информация.쿧쿮, "demo")
        Run(Информация.쿧쾕, "demo")
        Dim Out = Text("output.txt")
        Assert.Contains(Информация.쿧쿎 & Информация.쿧쾡, Text("log.txt"))
        Assert.Contains("INV-1,INV-2;email;grouped;ok;sent;1", Out)
        Assert.Contains("INV-4;email;grouped;rejected;4", Out)
        Assert.DoesNotContain(";sms;", Out)
    End Sub

    <Fact>
    Public Sub Sms_PerRow_SecondGateway_InlineNumbers_RejectsBadPhone()
        Ini("SmsType", Информация.쿔쾸)
        Run(Информация.쿧쿮, "demo")
        Run(Информация.쿧쾠, "demo", "INV-1,INV-4")
        Assert.Matches("INV-1;sms;\w+;ok;sent;1", Text("output.txt"))
        Assert.Matches("INV-4;sms;\w+;rejected;4", Text("output.txt"))
        Assert.Contains(Информация.쿔쿞 & "4", Text("log.txt"))
        Assert.DoesNotContain(";email;", Text("output.txt"))
    End Sub

    <Fact>
    Public Sub Sms_GatewayRefusal_RecordsItsErrorCode()
        Ini("SmsPassword", "wrong")
        Run(Информация.쿧쿮, "demo")
        Run(Информация.쿧쾠, "demo", "INV-1")
        Assert.Matches("INV-1;sms;\w+;err;" & Информация.쿔쾌 & "101;1", Text("output.txt"))
    End Sub

    <Fact>
    Public Sub Sms_Grouped_Modem()
        Ini("SendType", Информация.쿧쾵)
        Ini("SmsType", Информация.쿧쾩)
        Run(Информация.쿧쿮, "demo")
        Run(Информация.쿧쾠, "demo", "INV-3")
        Assert.Contains("INV-3;sms;grouped;ok;sent;3", Text("output.txt"))
    End Sub

    <Fact>
    Public Sub Send_EmptySmtpPort_TurnsTheEmailRouteOff()
        Ini("SmtpPort", "")
        Run(Информация.쿧쿮, "demo")
        Run(Информация.쿧퀂, "demo", "INV-1")
        Assert.Contains(Информация.쿧쾈, Text("log.txt"))
        Assert.DoesNotContain(";email;", Text("output.txt"))
        Assert.Matches("INV-1;sms;\w+;ok;sent;1", Text("output.txt"))
    End Sub

    <Fact>
    Public Sub Send_AlreadySentNumber_IsSkipped()
        Ini("RepeatDays", "1")
        Run(Информация.쿧쿮, "demo")
        Run(Информация.쿧쾕, "demo", "INV-2")
        Run(Информация.쿧쾕, "demo", "INV-2")
        Assert.Contains(String.Format(Информация.쿔쿐, "INV-2", "1"), Text("log.txt"))
    End Sub

    <Fact>
    Public Sub Send_TrimsLogToNewest1000Lines()
        Run(Информация.쿧쿮, "demo")
        File.AppendAllLines(Path.Combine(Dir, "log.txt"), Enumerable.Range(1, 1200).Select(Function(i) "old " & i))
        Run(Информация.쿧퀂, "demo", "INV-2")
        Dim Lines = File.ReadAllLines(Path.Combine(Dir, "log.txt"))
        Assert.Equal(1000, Lines.Length)
        Assert.Contains(Информация.쿧쾇, Lines.Last())
    End Sub

    <Fact>
    Public Sub Crash_IsReportedToTheErrorAddressAndFailsTheRun()
        For Each f In Directory.GetFiles(Path.GetDirectoryName(Exe))
            File.Copy(f, Path.Combine(Dir, Path.GetFileName(f)), True)
        Next
        Dim Port = New Sockets.TcpListener(IPAddress.Loopback, 0)
        Port.Start() : Dim Number = CType(Port.LocalEndpoint, IPEndPoint).Port : Port.Stop()
        Dim Config = Path.Combine(Dir, "App.exe.config")
        File.WriteAllText(Config, File.ReadAllText(Config).Replace("http://127.0.0.1:8085/error", $"http://127.0.0.1:{Number}/error/"))
        Ini("Server", "127.0.0.1,1")
        Using Listener As New HttpListener()
            Listener.Prefixes.Add($"http://127.0.0.1:{Number}/error/")
            Listener.Start()
            Dim Request = Listener.GetContextAsync()
            RunExe(Path.Combine(Dir, "App.exe"), {Информация.쿧퀂, "demo"}, 1)
            Assert.True(Request.Wait(10000))
            Dim Body = New StreamReader(Request.Result.Request.InputStream).ReadToEnd()
            Request.Result.Response.Close()
            Assert.Contains("&message=", Body)
            Assert.Contains("user=" & WebUtility.UrlEncode("office@demo.test").ToLower, Body.ToLower)
        End Using
    End Sub
End Class
