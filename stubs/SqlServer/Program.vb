' Stand-in for Microsoft SQL Server, the database server behind the program's System.Data.SqlClient connections:
' start-up, command line and seed scripts. It listens on 127.0.0.1 and keeps one SQLite file per Initial Catalog.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports System.Threading

Module Program
    Friend DataDir As String = "/tmp/jalmelia-sql", LoginUser As String = "sa", LoginPassword As String = "JalmeLia1", Verbose As Boolean

    Sub Main(args As String())
        Dim port = 1433, seeds As New List(Of String), seedDb As String = Nothing
        Dim i = 0
        While i < args.Length
            Dim v = If(i + 1 < args.Length, args(i + 1), "")
            Select Case args(i)
                Case "--port" : port = CInt(v) : i += 1
                Case "--dir" : DataDir = v : i += 1
                Case "--user" : LoginUser = v : i += 1
                Case "--password" : LoginPassword = v : i += 1
                Case "--seed" : seeds.Add(v) : i += 1
                Case "--seed-db" : seedDb = v : i += 1
                Case "-v" : Verbose = True
                Case Else
                    Console.Error.WriteLine("usage: SqlServer [--port 1433] [--dir DIR] [--user sa] [--password JalmeLia1] [--seed file.sql]... [--seed-db NAME] [-v]")
                    Environment.Exit(2)
            End Select
            i += 1
        End While
        Directory.CreateDirectory(DataDir)
        For Each f In seeds
            Dim text = File.ReadAllText(f)
            Dim m = Regex.Match(text, "^\s*--\s*database:\s*(\S+)", RegexOptions.IgnoreCase)
            Dim name = If(seedDb, If(m.Success, m.Groups(1).Value, "master"))
            Using s As New Session(Nothing)
                s.UseDatabase(name)
                For Each batch In Regex.Split(text, "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                    Dim errors = s.RunScript(batch)
                    For Each e In errors : Console.Error.WriteLine($"seed {f}: {e}") : Next
                Next
            End Using
            Console.WriteLine($"seeded {name} from {f}")
        Next
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine($"SQL Server stand-in on 127.0.0.1:{port}, data in {DataDir}")
        Do
            Dim client = listener.AcceptTcpClient()
            Dim t As New Thread(Sub()
                                    Using s As New Session(client)
                                        s.Run()
                                    End Using
                                End Sub) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub
End Module
