' Stand-in for Microsoft SQL Server: one client connection speaking TDS 7.4 (PRELOGIN without encryption, LOGIN7 with
' a SQL login, SQL batches, sp_executesql RPC calls, transaction requests), running each statement on SQLite.
Imports System.Globalization
Imports System.IO
Imports System.Net.Sockets
Imports System.Numerics
Imports System.Text
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

Class Session
    Implements IDisposable
    ReadOnly client As TcpClient, net As Stream
    Dim db As SqliteConnection, dbName As String = "master", tx As SqliteTransaction, packetSize As Integer = 4096, packetId As Byte
    Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

    Sub New(c As TcpClient)
        client = c
        If c IsNot Nothing Then net = c.GetStream()
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        tx?.Dispose() : db?.Dispose() : client?.Close()
    End Sub

    ' One SQLite file per database name (Initial Catalog), made on first use.
    Sub UseDatabase(name As String)
        tx?.Dispose() : tx = Nothing : db?.Dispose()
        dbName = name
        db = New SqliteConnection($"Data Source={Path.Combine(DataDir, name.ToLowerInvariant() & ".db")};Pooling=False;Default Timeout=30")
        db.Open()
        ' Catalog views the program reads (sys.tables, sys.extended_properties); the properties set by
        ' sp_addextendedproperty are kept in the table __extended_properties.
        Using cmd = db.CreateCommand()
            cmd.CommandText = "CREATE TABLE IF NOT EXISTS __extended_properties (name TEXT, value TEXT, object_name TEXT, column_name TEXT);
                CREATE TEMP VIEW sys_tables AS SELECT name, rowid AS object_id, 1 AS schema_id, 'U' AS type, 'USER_TABLE' AS type_desc
                  FROM main.sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite!_%' ESCAPE '!' AND name <> '__extended_properties';
                CREATE TEMP VIEW sys_extended_properties AS SELECT 1 AS class, m.rowid AS major_id,
                  IFNULL((SELECT p.cid + 1 FROM pragma_table_info(m.name) p WHERE p.name = e.column_name COLLATE NOCASE), 0) AS minor_id, e.name, e.value
                  FROM main.__extended_properties e JOIN main.sqlite_master m ON m.name = e.object_name COLLATE NOCASE AND m.type IN ('table', 'view');"
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Sub Run()
        Try
            Do
                Dim type, status As Byte
                Dim msg = ReadMessage(type, status)
                If msg Is Nothing Then Exit Do
                If Verbose Then Console.WriteLine($"<- packet type {type:X2}, {msg.Length} bytes")
                If (status And &H18) <> 0 AndAlso tx IsNot Nothing Then tx.Rollback() : tx.Dispose() : tx = Nothing
                Select Case type
                    Case &H12 : Send(PreloginReply())
                    Case &H10 : If Not Login(msg) Then Exit Do
                    Case &H1 : Batch(msg)
                    Case &H3 : Rpc(msg)
                    Case &HE : Transaction(msg)
                    Case &H6
                        Dim o As New Tokens
                        o.Done(&HFD, &H20, 0, 0)
                        Send(o.Finish())
                End Select
            Loop
        Catch ex As IOException
        Catch ex As Exception
            Console.Error.WriteLine(ex)
        End Try
    End Sub

    Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
        Dim body As New MemoryStream, hdr(7) As Byte
        Do
            If Not ReadFull(hdr) Then Return Nothing
            type = hdr(0) : status = status Or hdr(1)
            Dim buf((CInt(hdr(2)) << 8 Or hdr(3)) - 9) As Byte
            If Not ReadFull(buf) Then Return Nothing
            body.Write(buf, 0, buf.Length)
            If (hdr(1) And 1) <> 0 Then Return body.ToArray()
        Loop
    End Function

    Function ReadFull(buf As Byte()) As Boolean
        Dim got = 0
        While got < buf.Length
            Dim k = net.Read(buf, got, buf.Length - got)
            If k <= 0 Then Return False
            got += k
        End While
        Return True
    End Function

    ' Sends a reply (packet type 4), split at the packet size the client asked for.
    Sub Send(data As Byte())
        Dim pos = 0
        Do
            Dim n = Math.Min(packetSize - 8, data.Length - pos), last = pos + n >= data.Length
            Dim p(n + 7) As Byte
            p(0) = 4 : p(1) = CByte(If(last, 1, 0)) : p(2) = CByte((n + 8) >> 8) : p(3) = CByte((n + 8) And &HFF)
            packetId = CByte((packetId + 1) And &HFF) : p(6) = packetId
            Array.Copy(data, pos, p, 8, n)
            net.Write(p, 0, p.Length)
            pos += n
        Loop Until pos >= data.Length
    End Sub

    ' VERSION 15.0.2000, ENCRYPTION 02 (not supported: nothing is encrypted), INSTOPT, THREADID (empty), MARS off.
    Shared Function PreloginReply() As Byte()
        Return {0, 0, 26, 0, 6, 1, 0, 32, 0, 1, 2, 0, 33, 0, 1, 3, 0, 34, 0, 0, 4, 0, 34, 0, 1, &HFF,
                15, 0, 7, &HD0, 0, 0, 2, 0, 0}
    End Function

    Function Login(p As Byte()) As Boolean
        Dim field = Function(off As Integer) Encoding.Unicode.GetString(p, BitConverter.ToUInt16(p, off), BitConverter.ToUInt16(p, off + 2) * 2)
        Dim pwOff = BitConverter.ToUInt16(p, 44)
        For k = pwOff To pwOff + BitConverter.ToUInt16(p, 46) * 2 - 1
            Dim b = p(k) Xor &HA5
            p(k) = CByte(((b << 4) Or (b >> 4)) And &HFF)
        Next
        Dim user = field(40), pw = field(44), database = field(68)
        packetSize = CInt(Math.Max(512, Math.Min(32767, BitConverter.ToUInt32(p, 8))))
        Dim o As New Tokens
        If user <> LoginUser OrElse pw <> LoginPassword Then
            o.Message(&HAA, 18456, 14, $"Login failed for user '{user}'.")
            o.Done(&HFD, 2, 0, 0)
            Send(o.Finish())
            Return False
        End If
        UseDatabase(If(database = "", "master", database))
        o.Env(1, dbName, "master")
        o.Message(&HAB, 5701, 0, $"Changed database context to '{dbName}'.")
        o.Token(&HE3, Sub(t)
                          t.Write(New Byte() {7, 5, 9, 4, &HD0, 0, &H34, 0})
                      End Sub)
        o.Env(2, "us_english", "")
        o.Token(&HAD, Sub(t)
                          t.Write(New Byte() {1, &H74, 0, 0, 4})
                          t.BVar("Microsoft SQL Server")
                          t.Write(New Byte() {15, 0, 7, &HD0})
                      End Sub)
        o.Env(4, packetSize.ToString(), "4096")
        o.Done(&HFD, 0, 0, 0)
        Send(o.Finish())
        Return True
    End Function

    Sub Batch(p As Byte())
        Dim skip = BitConverter.ToInt32(p, 0), o As New Tokens
        Execute(Encoding.Unicode.GetString(p, skip, p.Length - skip), New Dictionary(Of String, Object), o, False)
        Send(o.Finish())
    End Sub

    ' RPC: sp_executesql (statement, declarations, named values); any other procedure is unknown here.
    Sub Rpc(p As Byte())
        Dim r As New BinaryReader(New MemoryStream(p), Encoding.Unicode), o As New Tokens
        r.BaseStream.Position = BitConverter.ToInt32(p, 0)
        Dim nameLen = r.ReadUInt16()
        Dim proc = If(nameLen = &HFFFF, "#" & r.ReadUInt16(), New String(r.ReadChars(nameLen)))
        r.ReadUInt16()
        Dim names As New List(Of String), values As New List(Of Object)
        While r.BaseStream.Position < p.Length
            names.Add(New String(r.ReadChars(r.ReadByte())))
            r.ReadByte()
            values.Add(ReadValue(r))
        End While
        If (proc = "#10" OrElse proc.ToLowerInvariant().EndsWith("sp_executesql")) AndAlso values.Count > 0 Then
            Dim prms As New Dictionary(Of String, Object)
            For k = 2 To values.Count - 1 : prms(names(k)) = values(k) : Next
            Execute(CStr(values(0)), prms, o, True)
        Else
            o.Message(&HAA, 2812, 16, $"Could not find stored procedure '{proc}'.")
        End If
        o.Write(CByte(&H79)) : o.Write(0)
        o.Done(&HFE, If(o.Errors.Count > 0, 2, 0), 0, 0)
        Send(o.Finish())
    End Sub

    ' One RPC parameter value: TYPE_INFO then the value, as the client encodes .NET values.
    Function ReadValue(r As BinaryReader) As Object
        Dim t = r.ReadByte()
        Select Case t
            Case &H26, &H68, &H6D, &H6E, &H6F
                r.ReadByte()
                Dim l = r.ReadByte()
                If l = 0 Then Return DBNull.Value
                Select Case t
                    Case &H26 : Return If(l = 1, CLng(r.ReadByte()), If(l = 2, CLng(r.ReadInt16()), If(l = 4, CLng(r.ReadInt32()), r.ReadInt64())))
                    Case &H68 : Return CLng(If(r.ReadByte() <> 0, 1, 0))
                    Case &H6D : Return If(l = 4, CDbl(r.ReadSingle()), r.ReadDouble())
                    Case &H6E : Return If(l = 4, r.ReadInt32() / 10000.0, ((CLng(r.ReadInt32()) << 32) Or r.ReadUInt32()) / 10000.0)
                    Case Else
                        If l = 4 Then Return DateText(New Date(1900, 1, 1).AddDays(r.ReadUInt16()).AddMinutes(r.ReadUInt16()))
                        Return DateText(New Date(1900, 1, 1).AddDays(r.ReadInt32()).AddMilliseconds(r.ReadUInt32() / 0.3))
                End Select
            Case &H6A, &H6C
                r.ReadByte() : r.ReadByte()
                Dim scale = r.ReadByte(), l = r.ReadByte()
                If l = 0 Then Return DBNull.Value
                Dim sign = r.ReadByte(), mag = r.ReadBytes(l - 1)
                Return If(sign = 1, 1, -1) * CDbl(New BigInteger(mag.Concat({CByte(0)}).ToArray())) / Math.Pow(10, scale)
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD
                Dim max = r.ReadUInt16()
                If t <> &HA5 AndAlso t <> &HAD Then r.ReadBytes(5)
                Dim data As Byte()
                If max = &HFFFF Then
                    If r.ReadUInt64() = ULong.MaxValue Then Return DBNull.Value
                    Dim ms As New MemoryStream, n = r.ReadUInt32()
                    While n > 0 : ms.Write(r.ReadBytes(CInt(n))) : n = r.ReadUInt32() : End While
                    data = ms.ToArray()
                Else
                    Dim n = r.ReadUInt16()
                    If n = &HFFFF Then Return DBNull.Value
                    data = r.ReadBytes(n)
                End If
                If t = &HA5 OrElse t = &HAD Then Return data
                Return If(t = &HE7 OrElse t = &HEF, Encoding.Unicode.GetString(data), Encoding.Latin1.GetString(data))
            Case &H24
                r.ReadByte()
                Dim l = r.ReadByte()
                Return If(l = 0, CObj(DBNull.Value), New Guid(r.ReadBytes(16)).ToString().ToUpperInvariant())
            Case &H28, &H2A
                Dim scale = If(t = &H2A, r.ReadByte(), CByte(0)), l = r.ReadByte()
                If l = 0 Then Return DBNull.Value
                Dim time = If(t = &H2A, r.ReadBytes(l - 3).Concat(New Byte(8) {}).Take(8).ToArray(), New Byte(7) {})
                Dim days = r.ReadBytes(3).Concat({CByte(0)}).ToArray()
                Return DateText(New Date(1, 1, 1).AddDays(BitConverter.ToInt32(days)).AddTicks(BitConverter.ToInt64(time) * CLng(Math.Pow(10, 7 - scale))))
        End Select
        Throw New NotSupportedException($"parameter type 0x{t:X2}")
    End Function

    Shared Function DateText(d As Date) As String
        Return d.ToString(If(d.Millisecond = 0, "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.fff"), Inv)
    End Function

    ' TRANSACTION MANAGER request: 5 begin, 7 commit, 8 rollback.
    Sub Transaction(p As Byte())
        Dim req = BitConverter.ToUInt16(p, BitConverter.ToInt32(p, 0)), o As New Tokens
        If req = 5 Then
            tx = db.BeginTransaction()
            o.Token(&HE3, Sub(t)
                              t.Write(New Byte() {8, 8, 1, 0, 0, 0, 0, 0, 0, 0, 0})
                          End Sub)
        ElseIf tx IsNot Nothing AndAlso (req = 7 OrElse req = 8) Then
            If req = 7 Then tx.Commit() Else tx.Rollback()
            tx.Dispose() : tx = Nothing
            o.Token(&HE3, Sub(t)
                              t.Write(New Byte() {CByte(If(req = 7, 9, 10)), 0, 8, 1, 0, 0, 0, 0, 0, 0, 0})
                          End Sub)
        End If
        o.Done(&HFD, 0, 0, 0)
        Send(o.Finish())
    End Sub

    ' Seed scripts: runs a batch and returns the error texts.
    Function RunScript(sql As String) As List(Of String)
        Dim o As New Tokens
        Execute(sql, New Dictionary(Of String, Object), o, False)
        Return o.Errors
    End Function

    Sub Execute(sql As String, prms As Dictionary(Of String, Object), o As Tokens, inProc As Boolean)
        Dim doneTok As Byte = CByte(If(inProc, &HFF, &HFD))
        For Each stmt In TSql.Split(sql)
            Dim t = TSql.Translate(stmt)
            If Verbose Then Console.WriteLine($"   {stmt.Trim()}{vbLf}   => {t?.Trim()}")
            Dim use = Regex.Match(If(t, ""), "^\s*USE\s+\[?([^\]\s]+)\]?\s*$", RegexOptions.IgnoreCase)
            If t Is Nothing Then
                o.Done(doneTok, 0, 0, 0)
            ElseIf use.Success Then
                Dim old = dbName
                UseDatabase(use.Groups(1).Value)
                o.Env(1, dbName, old)
                o.Done(doneTok, 0, 0, 0)
            Else
                Try
                    Using cmd = db.CreateCommand()
                        cmd.CommandText = t : cmd.Transaction = tx
                        For Each kv In prms : cmd.Parameters.AddWithValue(kv.Key, kv.Value) : Next
                        Using r = cmd.ExecuteReader()
                            If r.FieldCount > 0 Then
                                o.Done(doneTok, &H10, &HC1, WriteResult(o, r))
                            Else
                                r.Close()
                                Dim dml = Regex.IsMatch(t, "^\s*(INSERT|UPDATE|DELETE)\b", RegexOptions.IgnoreCase)
                                o.Done(doneTok, If(dml, &H10, 0), 0, If(dml, r.RecordsAffected, 0))
                            End If
                        End Using
                    End Using
                Catch ex As SqliteException
                    Dim m = ex.Message, x = Regex.Match(m, "no such (table|column): ([^\s']+)")
                    If x.Success AndAlso x.Groups(1).Value = "table" Then
                        o.Message(&HAA, 208, 16, $"Invalid object name '{x.Groups(2).Value}'.")
                    ElseIf x.Success Then
                        o.Message(&HAA, 207, 16, $"Invalid column name '{x.Groups(2).Value}'.")
                    ElseIf m.Contains("syntax error") Then
                        o.Message(&HAA, 102, 15, $"Incorrect syntax: {m}")
                    ElseIf m.Contains("UNIQUE constraint") Then
                        o.Message(&HAA, 2627, 14, $"Violation of UNIQUE KEY constraint: {m}")
                    ElseIf m.Contains("already exists") Then
                        o.Message(&HAA, 2714, 16, $"There is already an object in the database: {m}")
                    Else
                        o.Message(&HAA, 50000, 16, m)
                    End If
                    o.Done(doneTok, 2, 0, 0)
                End Try
            End If
        Next
    End Sub

    ' COLMETADATA and ROW tokens. The SQL Server type of each column comes from its declared SQLite type, else from the values.
    Function WriteResult(o As Tokens, r As SqliteDataReader) As Long
        Dim n = r.FieldCount, rows As New List(Of Object()), kinds(n - 1) As Char, scales(n - 1) As Integer, decl(n - 1) As String
        For i = 0 To n - 1
            Try : decl(i) = r.GetDataTypeName(i).ToUpperInvariant() : Catch : decl(i) = "" : End Try
        Next
        While r.Read()
            Dim v(n - 1) As Object
            r.GetValues(v)
            rows.Add(v)
        End While
        o.Write(CByte(&H81)) : o.Write(CUShort(n))
        For i = 0 To n - 1
            Dim col = i
            kinds(i) = Kind(decl(i), rows.Select(Function(x) x(col)).Where(Function(v) Not TypeOf v Is DBNull).ToList(), scales(i))
            o.Write(0) : o.Write(CUShort(9))
            Select Case kinds(i)
                Case "i"c : o.Write(New Byte() {&H26, 4})
                Case "l"c : o.Write(New Byte() {&H26, 8})
                Case "b"c : o.Write(New Byte() {&H68, 1})
                Case "f"c : o.Write(New Byte() {&H6D, 8})
                Case "d"c : o.Write(New Byte() {&H6A, 17, 38, CByte(scales(i))})
                Case "t"c : o.Write(New Byte() {&H6F, 8})
                Case "x"c, "X"c : o.Write(CByte(&HA5)) : o.Write(CUShort(If(kinds(i) = "x"c, 8000, &HFFFF)))
                Case Else : o.Write(CByte(&HE7)) : o.Write(CUShort(If(kinds(i) = "s"c, 8000, &HFFFF))) : o.Write(New Byte() {9, 4, &HD0, 0, &H34})
            End Select
            o.BVar(r.GetName(i))
        Next
        For Each row In rows
            o.Write(CByte(&HD1))
            For i = 0 To n - 1
                Dim v = row(i), isNull = TypeOf v Is DBNull
                Select Case kinds(i)
                    Case "i"c, "l"c, "b"c, "f"c, "d"c, "t"c
                        If isNull Then o.Write(CByte(0)) : Continue For
                        Select Case kinds(i)
                            Case "i"c : o.Write(CByte(4)) : o.Write(CInt(v))
                            Case "l"c : o.Write(CByte(8)) : o.Write(CLng(v))
                            Case "b"c : o.Write(CByte(1)) : o.Write(CByte(If(CLng(v) <> 0, 1, 0)))
                            Case "f"c : o.Write(CByte(8)) : o.Write(Convert.ToDouble(v, Inv))
                            Case "d"c
                                Dim d = Math.Round(Convert.ToDecimal(v, Inv), scales(i))
                                Dim mag = New BigInteger(Decimal.Truncate(Math.Abs(d) * CDec(Math.Pow(10, scales(i))))).ToByteArray()
                                o.Write(New Byte() {17, CByte(If(d < 0, 0, 1))}) : o.Write(mag.Concat(New Byte(15) {}).Take(16).ToArray())
                            Case Else
                                Dim d = ParseDate(CStr(v)).Value
                                o.Write(CByte(8)) : o.Write((d.Date - New Date(1900, 1, 1)).Days) : o.Write(CUInt(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3)))
                        End Select
                    Case Else
                        Dim data = If(isNull, Nothing, If(TypeOf v Is Byte(), DirectCast(v, Byte()), Encoding.Unicode.GetBytes(Convert.ToString(v, Inv))))
                        If kinds(i) = "s"c OrElse kinds(i) = "x"c Then
                            o.Write(CUShort(If(isNull, &HFFFF, data.Length)))
                            If Not isNull Then o.Write(data)
                        ElseIf isNull Then
                            o.Write(ULong.MaxValue)
                        Else
                            o.Write(CULng(data.Length))
                            If data.Length > 0 Then o.Write(data.Length) : o.Write(data)
                            o.Write(0)
                        End If
                End Select
            Next
        Next
        Return rows.Count
    End Function

    ' i int, l bigint, b bit, f float, d decimal, t datetime, s nvarchar(4000), S nvarchar(max), x/X varbinary.
    Shared Function Kind(decl As String, vals As List(Of Object), ByRef scale As Integer) As Char
        Dim ints = vals.All(Function(v) TypeOf v Is Long), nums = vals.All(Function(v) TypeOf v Is Long OrElse TypeOf v Is Double)
        Dim small = ints AndAlso vals.All(Function(v) CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue)
        Dim dates = vals.All(Function(v) TypeOf v Is String AndAlso ParseDate(CStr(v)).HasValue)
        If decl = "TEXT" OrElse decl = "BLOB" Then decl = ""   ' no declared type: the first value's storage class (or none)
        If decl <> "" Then
            If decl.Contains("BIGINT") AndAlso ints Then Return "l"c
            If decl.Contains("BIT") AndAlso ints Then Return "b"c
            If decl.Contains("INT") AndAlso ints Then Return If(small, "i"c, "l"c)
            If (decl.Contains("DATE") OrElse decl.Contains("TIME")) AndAlso dates Then Return "t"c
            If (decl.Contains("DEC") OrElse decl.Contains("NUM") OrElse decl.Contains("MONEY")) AndAlso nums Then
                Dim m = Regex.Match(decl, ",\s*(\d+)")
                scale = If(m.Success, CInt(m.Groups(1).Value), If(decl.Contains("MONEY"), 4, 0))
                For Each v In vals
                    While scale < 10 AndAlso Convert.ToDecimal(v, Inv) * CDec(Math.Pow(10, scale)) <> Decimal.Truncate(Convert.ToDecimal(v, Inv) * CDec(Math.Pow(10, scale)))
                        scale += 1
                    End While
                Next
                Return "d"c
            End If
            If (decl.Contains("REAL") OrElse decl.Contains("FLOA") OrElse decl.Contains("DOUB")) AndAlso nums Then Return "f"c
        End If
        If vals.Count > 0 AndAlso Not decl.Contains("CHAR") AndAlso Not decl.Contains("TEXT") Then
            If ints Then Return If(small, "i"c, "l"c)
            If nums Then Return "f"c
            If dates Then Return "t"c
            If vals.All(Function(v) TypeOf v Is Byte()) Then Return If(vals.Any(Function(v) DirectCast(v, Byte()).Length > 8000), "X"c, "x"c)
        End If
        Return If(vals.Any(Function(v) Convert.ToString(v, Inv).Length > 4000), "S"c, "s"c)
    End Function

    Shared Function ParseDate(s As String) As Date?
        Dim d As Date
        If Regex.IsMatch(s, "^\d{4}-\d\d-\d\d([ T]\d\d:\d\d(:\d\d(\.\d+)?)?)?$") AndAlso Date.TryParse(s, Inv, DateTimeStyles.None, d) Then Return d
        Return Nothing
    End Function
End Class

' Reply token builder.
Class Tokens
    Inherits BinaryWriter
    ReadOnly Property Errors As New List(Of String)
    Dim lastDone As Long = -1

    Sub New()
        MyBase.New(New MemoryStream(), Encoding.Unicode)
    End Sub

    Function ToArray() As Byte()
        Flush()
        Return DirectCast(BaseStream, MemoryStream).ToArray()
    End Function

    Sub BVar(s As String)
        Write(CByte(s.Length)) : Write(Encoding.Unicode.GetBytes(s))
    End Sub

    ' A token with a 16-bit length before its body.
    Sub Token(tok As Byte, body As Action(Of Tokens))
        Dim t As New Tokens
        body(t)
        Dim b = t.ToArray()
        Write(tok) : Write(CUShort(b.Length)) : Write(b)
    End Sub

    Sub Env(type As Byte, newValue As String, oldValue As String)
        Token(&HE3, Sub(t)
                        t.Write(type) : t.BVar(newValue) : t.BVar(oldValue)
                    End Sub)
    End Sub

    ' ERROR (0xAA) or INFO (0xAB).
    Sub Message(tok As Byte, number As Integer, cls As Byte, text As String)
        If tok = &HAA Then Errors.Add($"{number}: {text}")
        Token(tok, Sub(t)
                       t.Write(number) : t.Write(CByte(1)) : t.Write(cls)
                       t.Write(CUShort(text.Length)) : t.Write(Encoding.Unicode.GetBytes(text))
                       t.BVar("JALMELIA-SQL") : t.BVar("") : t.Write(1)
                   End Sub)
    End Sub

    ' DONE / DONEPROC / DONEINPROC, written with DONE_MORE; Finish clears it on the last one.
    Sub Done(tok As Byte, status As Integer, cmd As Integer, count As Long)
        Flush()
        lastDone = BaseStream.Position + 1
        Write(tok) : Write(CUShort(status Or 1)) : Write(CUShort(cmd)) : Write(count)
    End Sub

    Function Finish() As Byte()
        Dim b = ToArray()
        If lastDone >= 0 Then b(CInt(lastDone)) = CByte(b(CInt(lastDone)) And &HFE)
        Return b
    End Function
End Class
