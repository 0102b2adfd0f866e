' Stand-in for the GSM modem (USB/serial modem with a SIM card) that Tracker.Comunicator talks to with AT commands.
' It answers on the device end of a socat pseudo-terminal pair; the program opens /tmp/jalmelia-modem:
'   socat pty,raw,echo=0,link=/tmp/jalmelia-modem pty,raw,echo=0,link=/tmp/jalmelia-modem-dev &
'   mono Modem.exe <folder> [SIM PIN] [device, default /tmp/jalmelia-modem-dev]
' Each SMS it is given (AT+CMGS in PDU or text mode) is decoded (number, text) and stored as one file in <folder>;
' the parts of a concatenated SMS are joined and stored once all parts have come. State (echo, PIN) lasts until it stops.
Imports System.IO
Imports System.Text

Module Program
    Private Const Maker As String = "stand-in modem", Model As String = "GSM-1", Imei As String = "356938035643809"
    Private Dev As FileStream
    Private Folder As String, Pin As String = "", Smsc As String = "+48601000310"
    Private PinReady As Boolean = True, PinTries As Integer = 3, EchoOn As Boolean = True, PduMode As Boolean = True
    Private Cmee As Integer = 1, Creg As Integer = 0, Mr As Integer = 0
    Private Prompt As StringBuilder, PromptArg As String
    Private ReadOnly Parts As New Dictionary(Of String, String())

    Sub Main(args As String())
        Folder = If(args.Length > 0, args(0), "sms")
        If args.Length > 1 Then Pin = args(1) : PinReady = (Pin = "")
        Directory.CreateDirectory(Folder)
        Dev = New FileStream(If(args.Length > 2, args(2), "/tmp/jalmelia-modem-dev"), FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
        Dim line As New StringBuilder, buf(255) As Byte
        Do
            Dim n = Dev.Read(buf, 0, buf.Length)
            If n = 0 Then Threading.Thread.Sleep(50)
            For i = 0 To n - 1
                Dim c = ChrW(buf(i))
                If EchoOn Then Dev.Write(buf, i, 1)
                If Prompt IsNot Nothing Then
                    If c = ChrW(26) Then Dim t = Prompt.ToString() : Prompt = Nothing : Submit(t)
                    If c = ChrW(27) Then Prompt = Nothing : Send(vbCrLf & "OK" & vbCrLf)
                    If Prompt IsNot Nothing Then Prompt.Append(c)
                ElseIf c = vbCr Then
                    Command(line.ToString().Trim()) : line.Clear()
                ElseIf c <> vbLf Then
                    line.Append(c)
                End If
            Next
            Dev.Flush()
        Loop
    End Sub

    Private Sub Send(s As String)
        Dim b = Encoding.ASCII.GetBytes(s)
        Dev.Write(b, 0, b.Length) : Dev.Flush()
    End Sub

    Private Sub Reply(info As String, result As String)
        Send(If(info Is Nothing, "", vbCrLf & info & vbCrLf) & vbCrLf & result & vbCrLf)
    End Sub

    Private Function Fail(code As Integer, Optional cms As Boolean = False) As String
        If Cmee = 0 Then Return "ERROR"
        Dim names As New Dictionary(Of Integer, String) From {{3, "operation not allowed"}, {11, "SIM PIN required"}, {12, "SIM PUK required"}, {16, "incorrect password"}, {304, "invalid PDU mode parameter"}, {311, "SIM PIN required"}}
        Return If(cms, "+CMS ERROR: ", "+CME ERROR: ") & If(Cmee = 2 AndAlso names.ContainsKey(code), names(code), code.ToString())
    End Function

    Private Sub Command(t As String)
        If Not t.ToUpperInvariant().StartsWith("AT") Then Return ' blank lines and line noise get no answer
        Dim u = t.Substring(2).ToUpperInvariant(), arg = If(t.Contains("="), t.Substring(t.IndexOf("="c) + 1).Trim().Trim(""""c), "")
        Dim info As String = Nothing, result = "OK"
        Dim sim = If(PinReady, "READY", If(PinTries > 0, "SIM PIN", "SIM PUK"))
        Select Case True
            Case u = "", u = "&F", u.StartsWith("+CMEE=?"), u.StartsWith("+CSCS")
            Case u = "E0" : EchoOn = False
            Case u = "E1", u = "E", u = "Z" : EchoOn = True
            Case u = "I" : info = Maker & vbCrLf & Model & vbCrLf & "Revision: 1.0"
            Case u = "+CGMI", u = "+GMI" : info = Maker
            Case u = "+CGMM", u = "+GMM" : info = Model
            Case u = "+CGMR", u = "+GMR" : info = "1.0"
            Case u = "+CGSN", u = "+GSN" : info = Imei
            Case u = "+CLAC" : info = "AT+CGMI" & vbCrLf & "AT+CGMM" & vbCrLf & "AT+CGSN" & vbCrLf & "AT+CPIN" & vbCrLf & "AT+CSQ" & vbCrLf & "AT+COPS" & vbCrLf & "AT+CMGF" & vbCrLf & "AT+CMGS"
            Case u = "+CPIN?" : info = "+CPIN: " & sim
            Case u = "+CPINC?" : info = "+CPINC: " & PinTries & ",3,10,10"
            Case u.StartsWith("+CPIN=")
                If sim = "READY" Then
                    result = Fail(3)
                ElseIf sim = "SIM PUK" Then
                    result = Fail(12)
                ElseIf arg = Pin Then
                    PinReady = True : PinTries = 3
                Else
                    PinTries -= 1 : result = Fail(16)
                End If
            Case u = "+CSQ" : info = "+CSQ: 20,99"
            Case u = "+COPS?" : info = If(PinReady, "+COPS: 0,0,""PL Stand-in"",2", "+COPS: 0")
            Case u = "+WS46?" : info = "+WS46: 25"
            Case u = "+CREG?" : info = "+CREG: " & Creg & If(PinReady, ",1", ",0") & If(Creg = 2 AndAlso PinReady, ",""00C3"",""0001A2B3""", "")
            Case u.StartsWith("+CREG=") : Creg = CInt(Val(arg))
            Case u.StartsWith("+CMEE=") : Cmee = CInt(Val(arg))
            Case u = "+CMGF?" : info = "+CMGF: " & If(PduMode, 0, 1)
            Case u = "+CMGF=0", u = "+CMGF=1" : PduMode = u.EndsWith("0")
            Case Not PinReady AndAlso (u.StartsWith("+CMGS") OrElse u.StartsWith("+CSCA") OrElse u = "+CNUM" OrElse u = "+CIMI")
                result = Fail(If(u.StartsWith("+CMGS"), 311, 11), u.StartsWith("+CMGS"))
            Case u = "+CIMI" : info = "260019876543210"
            Case u = "+CNUM" : info = "+CNUM: """",""+48500100200"",145"
            Case u = "+CSCA?" : info = "+CSCA: """ & Smsc & """,145"
            Case u.StartsWith("+CSCA=") : Smsc = arg.Split(","c)(0).Trim(""""c)
            Case u.StartsWith("+CMGS=") AndAlso arg <> ""
                PromptArg = arg : Prompt = New StringBuilder() : Send(vbCrLf & "> ") : Return
            Case Else : result = "ERROR"
        End Select
        Reply(info, result)
    End Sub

    ' Semi-octet digits (swapped nibbles, F filler); "+" for an international type of number.
    Private Function Digits(b As Byte(), start As Integer, count As Integer, toa As Integer) As String
        Dim s As New StringBuilder(If((toa And &H70) = &H10, "+", ""))
        For i = 0 To count - 1
            Dim v = If(i Mod 2 = 0, b(start + i \ 2) And &HF, b(start + i \ 2) >> 4)
            If v <> 15 Then s.Append("0123456789*#abc"(v))
        Next
        Return s.ToString()
    End Function

    Private Sub Submit(raw As String)
        Dim number As String, text As String, ref = "", part = 1, total = 1, centre = Smsc
        Try
            If PduMode Then
                Dim hex = raw.Replace(vbCr, "").Replace(vbLf, "").Replace(" ", "")
                Dim b = Enumerable.Range(0, hex.Length \ 2).Select(Function(k) Convert.ToByte(hex.Substring(k * 2, 2), 16)).ToArray()
                If hex.Length Mod 2 <> 0 OrElse b.Length - b(0) - 1 <> Val(PromptArg) Then Throw New FormatException()
                If b(0) > 1 Then centre = Digits(b, 2, (b(0) - 1) * 2, b(1))
                Dim p = b(0) + 1, fo = b(p)
                If (fo And 3) <> 1 Then Throw New FormatException() ' not an SMS-SUBMIT
                Dim nd As Integer = b(p + 2)
                number = Digits(b, p + 4, nd, b(p + 3))
                p += 4 + (nd + 1) \ 2
                Dim dcs = b(p + 1)
                p += 2 + If(((fo >> 3) And 3) = 2, 1, If(((fo >> 3) And 3) = 0, 0, 7))
                Dim ud = b.Skip(p + 1).ToArray(), hdr = 0
                If (dcs And &HC) = 0 OrElse b(p) <> ud.Length Then Throw New FormatException() ' only 8-bit and UCS-2 data are decoded
                If (fo And &H40) <> 0 Then
                    hdr = ud(0) + 1
                    Dim k = 1
                    While k < hdr
                        If ud(k) = 0 Then ref = ud(k + 2).ToString() : total = ud(k + 3) : part = ud(k + 4)
                        If ud(k) = 8 Then ref = (ud(k + 2) * 256 + ud(k + 3)).ToString() : total = ud(k + 4) : part = ud(k + 5)
                        k += 2 + ud(k + 1)
                    End While
                End If
                text = If((dcs And &HC) = 8, Encoding.BigEndianUnicode, Encoding.GetEncoding(28591)).GetString(ud, hdr, ud.Length - hdr)
            Else
                number = PromptArg.Split(","c)(0).Trim(""""c)
                text = raw.TrimStart(ChrW(10))
            End If
        Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is IndexOutOfRangeException OrElse TypeOf ex Is OverflowException
            Reply(Nothing, Fail(304, True)) : Return
        End Try
        Mr = (Mr + 1) Mod 256
        Dim key = number & "|" & ref
        If Not Parts.ContainsKey(key) OrElse Parts(key).Length <> total Then Parts(key) = New String(total - 1) {}
        If part >= 1 AndAlso part <= total Then Parts(key)(part - 1) = text
        If Parts(key).All(Function(x) x IsNot Nothing) Then
            File.WriteAllText(Path.Combine(Folder, String.Format("sms-{0:yyyyMMdd-HHmmss-fff}-{1:000}.txt", DateTime.UtcNow, Mr)),
                "To: " & number & vbLf & "SMSC: " & centre & vbLf & "Parts: " & total & vbLf & vbLf & String.Concat(Parts(key)), New UTF8Encoding(False))
            Parts.Remove(key)
        End If
        Reply("+CMGS: " & Mr, "OK")
    End Sub
End Module
