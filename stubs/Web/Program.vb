' Stand-in for the outside web services the program talks to, on one local HTTP port, plus an SMTP sink:
'   /licence  licence service (activate, deactivate, info, check, trial): always refuses
'   /sms      SMS HTTP gateway (/senders, /send; a form post to /sms itself sends) over the accounts in <dir>/sms-accounts.txt
'   /support  support request (multipart form with an attached zip)
'   /error    error report (form post)
'   /update   version history page and installers published in <dir>/update (name-<version>.exe, notes name-<version>.txt)
'   SMTP      sink storing each message as a .eml file, offering DSN and keeping each recipient's NOTIFY (SMTP served by the SmtpServer package)
' Every request is stored as a file under <dir>/requests/<path>/ (sent SMS in <dir>/sms-sent, support requests in <dir>/support, mail in <dir>/mail); answers are worked out from what was received.
' Usage: dotnet Web.dll --dir DIR [--port 8085] [--smtp-port 2525] [--account user:password:SENDER[,SENDER...]]
Imports System.Buffers
Imports System.Collections.Concurrent
Imports System.Collections.Specialized
Imports System.IO
Imports System.IO.Pipelines
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading
Imports System.Web

Module Program
    Private Root As String
    Private Counter As Integer
    Private ReadOnly AccountsLock As New Object

    Sub Main(args As String())
        Dim port = 8085, smtpPort = 2525
        Dim accounts As New List(Of String)
        For i = 0 To args.Length - 2 Step 2
            Select Case args(i)
                Case "--dir" : Root = Path.GetFullPath(args(i + 1))
                Case "--port" : port = Integer.Parse(args(i + 1))
                Case "--smtp-port" : smtpPort = Integer.Parse(args(i + 1))
                Case "--account" : accounts.Add(args(i + 1))
            End Select
        Next
        If Root Is Nothing Then
            Console.Error.WriteLine("usage: Web --dir DIR [--port 8085] [--smtp-port 2525] [--account user:password:SENDER,...]")
            Environment.Exit(2)
        End If
        Directory.CreateDirectory(Path.Combine(Root, "update"))
        For Each a In accounts
            AddAccount(a)
        Next

        Dim smtpOptions = New SmtpServer.SmtpServerOptionsBuilder().ServerName("127.0.0.1").Endpoint(Sub(e) e.Endpoint(New IPEndPoint(IPAddress.Loopback, smtpPort))).Build()
        Dim smtpServices As New SmtpServer.ComponentModel.ServiceProvider()
        smtpServices.Add(New MailSink())
        smtpServices.Add(New DsnCommandFactory())
        smtpServices.Add(New NotifyTap())
        Call New SmtpServer.SmtpServer(smtpOptions, smtpServices).StartAsync(CancellationToken.None)

        Dim http As New HttpListener
        http.Prefixes.Add($"http://127.0.0.1:{port}/")
        http.Start()
        Console.WriteLine($"web stand-in on http://127.0.0.1:{port}/, SMTP sink on 127.0.0.1:{smtpPort}, data in {Root}")
        Do
            Dim ctx = http.GetContext()
            ThreadPool.QueueUserWorkItem(Sub(s) Handle(ctx))
        Loop
    End Sub

    ''' <summary>A new file name under &lt;dir&gt;/kind, unique within this run.</summary>
    Private Function NewRecord(kind As String, extension As String) As String
        Dim folder = Path.Combine(Root, kind)
        Directory.CreateDirectory(folder)
        Return Path.Combine(folder, $"{DateTime.Now:yyyyMMdd-HHmmss}-{Interlocked.Increment(Counter):D4}{extension}")
    End Function

    Private Sub Handle(ctx As HttpListenerContext)
        Dim req = ctx.Request
        Dim status = 200, contentType = "text/plain; charset=utf-8"
        Dim reply As Byte() = Nothing
        Try
            Dim body As Byte()
            Using ms As New MemoryStream
                req.InputStream.CopyTo(ms)
                body = ms.ToArray()
            End Using
            Dim parts = req.Url.AbsolutePath.Trim("/"c).Split("/"c)
            Dim kind = parts(0).ToLowerInvariant()
            Dim sub1 = If(parts.Length > 1, parts(1), "")
            Dim query = HttpUtility.ParseQueryString(req.Url.Query)
            Dim text As String
            Dim record = NewRecord(Path.Combine("requests", If(kind = "", "other", kind)), ".txt")
            Dim head As New StringBuilder($"{req.HttpMethod} {req.RawUrl}{vbLf}")
            For Each h As String In req.Headers
                head.Append($"{h}: {req.Headers(h)}{vbLf}")
            Next
            If kind = "support" Then
                File.WriteAllText(record, head.ToString() & vbLf & $"(body: {body.Length} bytes, parts in support/{Path.GetFileNameWithoutExtension(record)}/){vbLf}")
            Else
                File.WriteAllText(record, head.ToString() & vbLf & Encoding.UTF8.GetString(body))
            End If
            Dim form = HttpUtility.ParseQueryString(Encoding.UTF8.GetString(body))
            Select Case kind
                Case "licence"
                    text = Licence(req, query("action"), form)
                Case "sms"
                    text = If(sub1 = "" AndAlso req.HttpMethod = "POST", Sms("send", form), Sms(sub1, query))
                Case "support"
                    text = Support(req.ContentType, body, Path.Combine(Root, "support", Path.GetFileNameWithoutExtension(record)))
                Case "error"
                    text = $"OK:{Path.GetFileNameWithoutExtension(record)}:{form.Count}"
                    Console.WriteLine($"error report from version {form("version")}: {form("log")}")
                Case "update"
                    If sub1 <> "" Then
                        Dim file = Path.Combine(Root, "update", Path.GetFileName(sub1))
                        If Not IO.File.Exists(file) Then Throw New FileNotFoundException("not published: " & sub1)
                        reply = IO.File.ReadAllBytes(file)
                        contentType = "application/octet-stream"
                        text = Nothing
                    Else
                        text = HistoryPage()
                        contentType = "text/html; charset=utf-8"
                    End If
                Case Else
                    status = 404
                    text = "unknown path " & req.Url.AbsolutePath
            End Select
            If text IsNot Nothing Then reply = Encoding.UTF8.GetBytes(text)
            File.AppendAllText(record, $"{vbLf}--- reply {status} ---{vbLf}{If(text, $"({reply.Length} bytes)")}{vbLf}")
        Catch ex As FileNotFoundException
            status = 404
            reply = Encoding.UTF8.GetBytes(ex.Message)
        Catch ex As Exception
            status = 500
            reply = Encoding.UTF8.GetBytes(ex.Message)
            Console.Error.WriteLine(ex)
        End Try
        Try
            ctx.Response.StatusCode = status
            ctx.Response.ContentType = contentType
            ctx.Response.ContentLength64 = reply.Length
            ctx.Response.OutputStream.Write(reply, 0, reply.Length)
            ctx.Response.Close()
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
        End Try
    End Sub

    ' ---- Licence service: refuses every request, in the reply shape of the action asked for ----

    Private Function Licence(req As HttpListenerRequest, action As String, form As NameValueCollection) As String
        Dim key = If(form("key"), "").Trim()
        Dim msg = If(key = "", $"No licence is issued for machine {If(form("machine"), form("host"))}", $"Licence key {key} is not registered")
        msg = msg.Replace(":", " ").Replace(vbCr, " ").Replace(vbLf, " ")
        Console.WriteLine($"licence {action}: refused ({msg})")
        Select Case action
            Case "check"
                ' status:message, then: licence line, latest version, newer-than-yours, download address, history page
                Dim baseUrl = $"http://{req.Url.Authority}/update"
                Dim have As Version = Nothing
                Version.TryParse(If(form("version"), ""), have)
                Dim latest = Published().OrderByDescending(Function(p) p.Item1).FirstOrDefault()
                Dim newer = latest IsNot Nothing AndAlso (have Is Nothing OrElse latest.Item1 > have)
                Return String.Join(vbLf, {If(key = "", "ERROR", "INVALID") & ":" & msg, "",
                                          If(latest Is Nothing, form("version"), latest.Item1.ToString()), newer.ToString(),
                                          If(latest Is Nothing, baseUrl & "?history=0", baseUrl & "/" & latest.Item2), baseUrl & "?history=0"})
            Case "trial"
                ' status, then: message, date
                Return "ERROR:" & msg & vbLf & msg & vbLf & DateTime.Today.ToString("yyyy-MM-dd")
            Case Else
                ' activate, deactivate, info: product:status:message
                Return $"LICENCE:ERROR:{msg}"
        End Select
    End Function

    ' ---- Update: installers and notes published in <dir>/update ----

    ''' <summary>Published installers as (version, file name), read from names like name-1.2.3.exe.</summary>
    Private Function Published() As List(Of Tuple(Of Version, String))
        Dim list As New List(Of Tuple(Of Version, String))
        For Each f In Directory.GetFiles(Path.Combine(Root, "update"), "*.exe")
            Dim m = Regex.Match(Path.GetFileNameWithoutExtension(f), "(\d+(\.\d+){1,3})$")
            If m.Success Then list.Add(Tuple.Create(Version.Parse(m.Value), Path.GetFileName(f)))
        Next
        Return list
    End Function

    Private Function HistoryPage() As String
        Dim html As New StringBuilder("<html><head><meta charset=""utf-8""><title>Version history</title></head><body><h3>Version history</h3>")
        Dim versions = Published().OrderByDescending(Function(p) p.Item1).ToList()
        If versions.Count = 0 Then html.Append("<p>No versions published.</p>")
        For Each v In versions
            Dim file = Path.Combine(Root, "update", v.Item2)
            Dim notes = Path.ChangeExtension(file, ".txt")
            html.Append($"<h4>{v.Item1} ({IO.File.GetLastWriteTime(file):yyyy-MM-dd})</h4>")
            If IO.File.Exists(notes) Then html.Append("<pre>" & WebUtility.HtmlEncode(IO.File.ReadAllText(notes)) & "</pre>")
        Next
        Return html.Append("</body></html>").ToString()
    End Function

    ' ---- SMS gateway: accounts file lines "user<TAB>password<TAB>points<TAB>SENDER=STATUS,..." ----

    Private ReadOnly Property AccountsFile As String
        Get
            Return Path.Combine(Root, "sms-accounts.txt")
        End Get
    End Property

    Private Function LoadAccounts() As List(Of String())
        If Not File.Exists(AccountsFile) Then Return New List(Of String())
        Return File.ReadAllLines(AccountsFile).Where(Function(l) l.Trim() <> "").Select(Function(l) l.Split(ControlChars.Tab)).ToList()
    End Function

    ''' <summary>Adds user:password:SENDER,... with 100 points and the senders active, unless the user is there already.</summary>
    Private Sub AddAccount(spec As String)
        Dim f = spec.Split(":"c)
        SyncLock AccountsLock
            If LoadAccounts().Any(Function(a) a(0) = f(0)) Then Return
            Dim senders = If(f.Length > 2, String.Join(",", f(2).Split(","c).Select(Function(s) s & "=ACTIVE")), "")
            File.AppendAllText(AccountsFile, String.Join(ControlChars.Tab, {f(0), If(f.Length > 1, f(1), ""), "100", senders}) & vbLf)
        End SyncLock
    End Sub

    Private Function Sms(action As String, q As NameValueCollection) As String
        SyncLock AccountsLock
            Dim user = If(q("username"), ""), pass = If(q("password"), "")
            If user = "" OrElse pass = "" Then Return "ERR:102"
            Dim accounts = LoadAccounts()
            Dim acc = accounts.FirstOrDefault(Function(a) a(0) = user)
            If acc Is Nothing OrElse acc.Length < 4 OrElse acc(1) <> pass Then Return "ERR:101"
            Dim senders = acc(3).Split(","c).Where(Function(s) s.Contains("=")).Select(Function(s) s.Split("="c)).ToList()
            Select Case action
                Case "senders"
                    Return "OK" & String.Concat(senders.Select(Function(s) ":" & s(0) & "," & s(1)))
                Case "send"
                    Dim sender = senders.FirstOrDefault(Function(s) s(0) = If(q("from"), ""))
                    If sender Is Nothing Then Return "ERR:403"
                    If sender(1) <> "ACTIVE" Then Return "ERR:409"
                    Dim numbers = If(q("to"), "").Split(","c).Select(Function(n) n.Trim()).ToList()
                    If numbers.Any(Function(n) Not Regex.IsMatch(n, "^(\d{9}|\+?\d{11})$")) Then Return "ERR:13"
                    Dim message = If(q("message"), "")
                    If message = "" Then Return "ERR:402"
                    If message.Length > 918 Then Return "ERR:410"
                    Dim parts = If(message.Length <= 160, 1, CInt(Math.Ceiling(message.Length / 153)))
                    Dim cost = parts * numbers.Count
                    Dim points = CInt(acc(2))
                    If points < cost Then Return "ERR:103"
                    acc(2) = (points - cost).ToString()
                    File.WriteAllLines(AccountsFile, accounts.Select(Function(a) String.Join(ControlChars.Tab, a)))
                    Dim record = NewRecord("sms-sent", ".txt")
                    Dim id = Path.GetFileNameWithoutExtension(record)
                    File.WriteAllText(record, $"id: {id}{vbLf}user: {user}{vbLf}from: {sender(0)}{vbLf}to: {String.Join(",", numbers)}{vbLf}parts: {cost}{vbLf}points left: {acc(2)}{vbLf}{vbLf}{message}{vbLf}")
                    Return $"OK:{id}:{cost}"
                Case Else
                    Return "ERR:1001"
            End Select
        End SyncLock
    End Function

    ' ---- Support request: multipart form fields and attachments (the MIME parsing is MimeKit's) ----

    ''' <summary>Stores every field in fields.txt and every file part under its name; answers OK, or what was wrong.</summary>
    Private Function Support(contentType As String, body As Byte(), folder As String) As String
        Dim type As MimeKit.ContentType = Nothing
        If Not MimeKit.ContentType.TryParse(If(contentType, ""), type) OrElse type.MediaType <> "multipart" OrElse type.Boundary Is Nothing Then Return "ERR: not a multipart form"
        Directory.CreateDirectory(folder)
        Dim fields As New StringBuilder, stored As New List(Of String)
        For Each part In CType(MimeKit.MimeEntity.Load(type, New MemoryStream(body)), MimeKit.Multipart).OfType(Of MimeKit.MimePart)()
            Dim name = part.ContentDisposition?.Parameters("name")
            Dim data As Byte()
            Using decoded As New MemoryStream
                part.Content.DecodeTo(decoded)
                data = decoded.ToArray()
            End Using
            If part.FileName Is Nothing Then
                Dim value = Encoding.UTF8.GetString(data)
                If value.Trim() = "" Then fields.Append($"{name}: (empty){vbLf}") Else fields.Append($"{name}: {value}{vbLf}")
            Else
                Dim target = Path.Combine(folder, Path.GetFileName(part.FileName))
                File.WriteAllBytes(target, data)
                Try
                    Using zip = IO.Compression.ZipFile.OpenRead(target)
                        fields.Append($"{name}: {part.FileName}, {data.Length} bytes, entries {String.Join(", ", zip.Entries.Select(Function(e) e.FullName))}{vbLf}")
                    End Using
                Catch ex As InvalidDataException
                    File.WriteAllText(Path.Combine(folder, "fields.txt"), fields.ToString())
                    Return $"ERR: attachment {part.FileName} is not a zip archive"
                End Try
            End If
            stored.Add(name)
        Next
        File.WriteAllText(Path.Combine(folder, "fields.txt"), fields.ToString())
        Console.WriteLine($"support request stored in {folder}: {String.Join(", ", stored)}")
        Return If(stored.Count = 0, "ERR: no form fields", "OK")
    End Function

    ' ---- SMTP sink (the SMTP protocol is the SmtpServer package's) ----

    Private Class MailSink
        Inherits SmtpServer.Storage.MessageStore

        ''' <summary>Stores each message as a .eml file, its envelope in X-Envelope-From/X-Envelope-To lines on top (with the recipient's DSN NOTIFY when given).</summary>
        Public Overrides Function SaveAsync(context As SmtpServer.ISessionContext, transaction As SmtpServer.IMessageTransaction, buffer As ReadOnlySequence(Of Byte), cancellationToken As CancellationToken) As Task(Of SmtpServer.Protocol.SmtpResponse)
            Dim from = $"{transaction.From.User}@{transaction.From.Host}"
            Dim notify = CType(context.Properties(NotifyTap.Key), Dictionary(Of String, String))
            Dim rcpts = transaction.To.Select(Function(r) $"{r.User}@{r.Host}").Select(Function(r) If(notify.ContainsKey(r), $"{r} NOTIFY={notify(r)}", r)).ToList()
            Dim envelope As New StringBuilder($"X-Envelope-From: <{from}>{vbCrLf}")
            For Each r In rcpts
                envelope.Append($"X-Envelope-To: {r}{vbCrLf}")
            Next
            Dim record = NewRecord("mail", ".eml")
            File.WriteAllBytes(record, Encoding.UTF8.GetBytes(envelope.ToString()).Concat(buffer.ToArray()).ToArray())
            Console.WriteLine($"mail from {from} to {String.Join(", ", rcpts)} stored in {record}")
            Return Task.FromResult(SmtpServer.Protocol.SmtpResponse.Ok)
        End Function
    End Class

    ''' <summary>Offers DSN (RFC 3461) in the EHLO reply.</summary>
    Private Class DsnCommandFactory
        Inherits SmtpServer.Protocol.SmtpCommandFactory

        Public Overrides Function CreateEhlo(domainOrAddress As String) As SmtpServer.Protocol.SmtpCommand
            Return New DsnEhlo(domainOrAddress)
        End Function

        Private Class DsnEhlo
            Inherits SmtpServer.Protocol.EhloCommand
            Public Sub New(domainOrAddress As String)
                MyBase.New(domainOrAddress)
            End Sub
            Protected Overrides Function GetExtensions(context As SmtpServer.ISessionContext) As IEnumerable(Of String)
                Return MyBase.GetExtensions(context).Append("DSN")
            End Function
        End Class
    End Class

    ''' <summary>Taps the client's bytes for RCPT TO:&lt;addr&gt; NOTIFY=..., since the package's parser drops RCPT parameters;
    ''' keeps recipient -> NOTIFY of the current transaction in the session's Properties(Key) for MailSink. The tapped pipe offers no STARTTLS (no certificate is set).</summary>
    Private Class NotifyTap
        Inherits SmtpServer.Net.EndpointListenerFactory
        Public Const Key = "notify"

        Public Overrides Function CreateListener(endpointDefinition As SmtpServer.IEndpointDefinition) As SmtpServer.Net.IEndpointListener
            Return New Listener(MyBase.CreateListener(endpointDefinition))
        End Function

        Private Class Listener
            Implements SmtpServer.Net.IEndpointListener
            Private ReadOnly Inner As SmtpServer.Net.IEndpointListener
            Public Sub New(inner As SmtpServer.Net.IEndpointListener)
                Me.Inner = inner
            End Sub
            Public Async Function GetPipeAsync(context As SmtpServer.ISessionContext, cancellationToken As CancellationToken) As Task(Of SmtpServer.IO.ISecurableDuplexPipe) Implements SmtpServer.Net.IEndpointListener.GetPipeAsync
                Return New TappedPipe(Await Inner.GetPipeAsync(context, cancellationToken), context)
            End Function
            Public Sub Dispose() Implements IDisposable.Dispose
                Inner.Dispose()
            End Sub
        End Class

        Private Class TappedPipe
            Implements SmtpServer.IO.ISecurableDuplexPipe
            Private ReadOnly Inner As SmtpServer.IO.ISecurableDuplexPipe
            Private ReadOnly Tap As New Pipe()
            Private ReadOnly Rcpts As New ConcurrentQueue(Of String())

            Public Sub New(inner As SmtpServer.IO.ISecurableDuplexPipe, context As SmtpServer.ISessionContext)
                Me.Inner = inner
                Dim notify As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                context.Properties(Key) = notify
                AddHandler context.CommandExecuting, Sub(sender, e) OnCommand(e.Command, notify)
                Task.Run(AddressOf CopyAsync)
            End Sub

            ''' <summary>The tap reads ahead of the session (pipelining), so a RCPT's NOTIFY is noted only when the package executes that RCPT.</summary>
            Private Sub OnCommand(command As SmtpServer.Protocol.SmtpCommand, notify As Dictionary(Of String, String))
                If TypeOf command IsNot SmtpServer.Protocol.RcptCommand Then Return
                Dim address = CType(command, SmtpServer.Protocol.RcptCommand).Address
                Dim rcpt = $"{address.User}@{address.Host}", seen As String() = Nothing
                Do While Rcpts.TryDequeue(seen) AndAlso Not rcpt.Equals(seen(0), StringComparison.OrdinalIgnoreCase)
                Loop
                If seen IsNot Nothing AndAlso rcpt.Equals(seen(0), StringComparison.OrdinalIgnoreCase) AndAlso seen(1) <> "" Then notify(rcpt) = seen(1) Else notify.Remove(rcpt)
            End Sub

            ''' <summary>Passes the client's bytes on unchanged, queueing each RCPT line's address and NOTIFY ("" if none) on the way.</summary>
            Private Async Function CopyAsync() As Task
                Dim pending = ""
                Try
                    Do
                        Dim read = Await Inner.Input.ReadAsync()
                        Dim data = read.Buffer.ToArray()
                        Inner.Input.AdvanceTo(read.Buffer.End)
                        Dim lines = (pending & Encoding.Latin1.GetString(data)).Split(ChrW(10))
                        pending = lines.Last()
                        For Each m In lines.Take(lines.Length - 1).Select(Function(l) Regex.Match(l, "^RCPT TO:\s*<([^>]*)>(?:.*\sNOTIFY=(\S+))?", RegexOptions.IgnoreCase)).Where(Function(x) x.Success)
                            Rcpts.Enqueue({Encoding.UTF8.GetString(Encoding.Latin1.GetBytes(m.Groups(1).Value)), m.Groups(2).Value})
                        Next
                        If (Await Tap.Writer.WriteAsync(data)).IsCompleted OrElse read.IsCompleted Then Exit Do
                    Loop
                    Await Tap.Writer.CompleteAsync()
                Catch ex As Exception
                    Tap.Writer.Complete(ex)
                End Try
            End Function

            Public ReadOnly Property Input As PipeReader Implements IDuplexPipe.Input
                Get
                    Return Tap.Reader
                End Get
            End Property
            Public ReadOnly Property Output As PipeWriter Implements IDuplexPipe.Output
                Get
                    Return Inner.Output
                End Get
            End Property
            Public ReadOnly Property IsSecure As Boolean Implements SmtpServer.IO.ISecurableDuplexPipe.IsSecure
                Get
                    Return Inner.IsSecure
                End Get
            End Property
            Public ReadOnly Property SslProtocol As System.Security.Authentication.SslProtocols Implements SmtpServer.IO.ISecurableDuplexPipe.SslProtocol
                Get
                    Return Inner.SslProtocol
                End Get
            End Property
            Public Function UpgradeAsync(certificate As System.Security.Cryptography.X509Certificates.X509Certificate, protocols As System.Security.Authentication.SslProtocols, Optional cancellationToken As CancellationToken = Nothing) As Task Implements SmtpServer.IO.ISecurableDuplexPipe.UpgradeAsync
                Return Task.FromException(New NotSupportedException("the SMTP sink offers no STARTTLS"))
            End Function
            Public Sub Dispose() Implements IDisposable.Dispose
                Inner.Dispose()
            End Sub
        End Class
    End Class
End Module
