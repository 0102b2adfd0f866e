Imports System.IO.Ports
Imports System.Threading

Namespace Tracker
Public Class Comunicator
    Public WithEvents GSMPort As SerialPort
    Private _SimCardPIN As String
    Private _SMSC As String
    Public IMEI As String
    Public NrModemu As String
    Public Sygnał As String
    Public GSMOperator As String
    Public RodzajSieci As String
    Public ID_Stacji As String
    Public Pin_Status As String
    Public PinOstatniPowtórzeńAuto As String
    Public PinPróby As Boolean
    Public Port_Urządzenia As String
    ''' <summary>
    ''' Two-digit leading numbers that PoprawnyNumer rejects: it checks the first two digits of a
    ''' 9-digit number and digits 3–4 of an 11-digit number, which come right after the
    ''' two-character country code.
    ''' </summary>
    Private Shared NiedozwolonePrefiksy As Integer() = {12, 13, 14, 15, 16, 17, 18, 22, 23, 24, 25, 29, 32, 33, 34, 41, 42, 43, 44, 46, 48, 52, 54, 55, 56, 58, 59, 61, 62, 63, 65, 67, 68, 71, 74, 75, 76, 77, 81, 82, 83, 84, 85, 86, 87, 89, 91, 94, 95}

    ''' <summary>
    ''' Probes every serial port with a 1000 ms read timeout and no PIN or SMSC. A port is listed
    ''' only if its reply to Echo contains ERROROK. Each listed port adds one CRLF-terminated line
    ''' of the form port, SeparatorPortu, title-cased CMEI reply, Separator, CCNUM reply. Returns
    ''' BrakModemów when no port qualified.
    ''' </summary>
    Public Shared Function ListaModemów() As Object
        Dim ti As System.Globalization.TextInfo = New System.Globalization.CultureInfo(CULTURELANG, False).TextInfo
        Dim Lista As String = String.Empty
        Dim Porty As List(Of String) = My.Computer.Ports.SerialPortNames.ToList()
        ' Uses the default string sort, so a name like COM10 comes before COM2.
        Porty.Sort()
        For Each Port As String In Porty
            ' This one-argument call resolves to the raw Czytaj overload, which returns the whole
            ' reply text.
            Dim Modem As New Comunicator(Port, String.Empty, String.Empty, 1000)
            Try
                Modem.GSMPort.Open()
                If Modem.GSMPort.IsOpen Then
                    If CStr(Modem.Czytaj(Echo)).Contains(ERROROK) Then
                        Dim Producent As String = ti.ToTitleCase(CStr(Modem.Czytaj(CMEI, 1, -1)))
                        Dim Model As Object = Modem.Czytaj(CCNUM, 1, -1)
                        Lista &= Port & SeparatorPortu & Producent & Separator & Model & vbCrLf
                    End If
                    Modem.GSMPort.Close()
                End If
            Catch
                ' Any failure while opening or querying, such as a read timeout, skips the port
                ' and closes it.
                Modem.GSMPort.Close()
            End Try
        Next
        If Lista.Length = 0 Then
            Return BrakModemów
        Else
            Return Lista
        End If
    End Function

    ''' <summary>
    ''' Stores the PIN and the third argument (kept in _SMSC and used as the service-centre number
    ''' when building PDUs). It then configures the port as 115200 baud, 8N1, with RTS handshaking.
    ''' The port is not opened here, so Otwórz or the test methods must be called before any AT
    ''' exchange.
    ''' </summary>
    Sub New(PortUrządzenia As String, PIN As String, PINPowtórzeńAuto As String, Optional TimeOutMiliSekund As Integer = 5000)
        _SimCardPIN = PIN
        _SMSC = PINPowtórzeńAuto
        Port_Urządzenia = PortUrządzenia
        GSMPort = New SerialPort
        With Me.GSMPort
            .PortName = Port_Urządzenia
            .BaudRate = 115200
            .Parity = Parity.None
            .DataBits = 8
            .StopBits = StopBits.One
            .Handshake = Handshake.RequestToSend
            .DtrEnable = True
            .RtsEnable = True
            ' With CRLF as NewLine, WriteLine ends every AT command with CRLF and ReadLine splits
            ' the modem's replies on CRLF.
            .NewLine = vbCrLf 'zakończenie lini
            .ReadTimeout = TimeOutMiliSekund 'timeout
        End With
    End Sub

    ''' <summary>
    ''' Runs only on an open port. It sends the PIN just when the CPIN reply contains ERRORPIN and a
    ''' non-empty code was given. The ERRORSIM check then looks at the latest reply, which is the
    ''' PIN-entry reply if one was sent.
    ''' </summary>
    Private Sub PIN(KodPIN As String)
        If Me.GSMPort.IsOpen Then
            Dim Pin_Status As String
            Pin_Status = Me.Czytaj(CPIN)
            If Pin_Status.Contains(ERRORPIN) And KodPIN IsNot Nothing And KodPIN <> String.Empty AndAlso KodPIN.Length > 0 Then
                ' WriteLine appends a further CRLF after the one added here.
                Pin_Status = Me.Czytaj(CCPIN & KodPIN & vbCrLf)
                If Not Pin_Status.Contains(ERROROK) Then
                    Logger("Logowanie do USB modem " & Port_Urządzenia & " nieudane.")
                End If
            End If
            If Pin_Status.Contains(ERRORSIM) Then
                Logger("Logowanie do modem USB " & Port_Urządzenia & " nieudane: wymaga podania kodu PIN.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Order matters: the Echo exchange runs before the PIN check, so the PIN logic reads replies
    ''' from a modem that has already answered once. Opening errors and read errors are only logged.
    ''' </summary>
    Public Sub Otwórz()
        If Not Me.GSMPort.IsOpen Then
            Try
                Me.GSMPort.Open()
                Me.Czytaj(Echo)
                Me.PIN(_SimCardPIN)
            Catch ex As Exception
                Logger("Port Com zablokowany lub brak OGSMModem")
            End Try
        End If
    End Sub
    Public Sub Zamknij()
        If Me.GSMPort.IsOpen Then
            Me.GSMPort.Close()
        End If
    End Sub

    ''' <summary>
    ''' Despite the parameter name, Timeout_Sekund is a chunk length. The text is cut into
    ''' ceiling(length / size) consecutive substrings, and the last one holds the remainder. For
    ''' example, a length of 600 with size 268 gives 3 chunks of 268, 268 and 64 characters. The
    ''' sequence is lazy, so it is recomputed each time it is enumerated.
    ''' </summary>
    Public Function Wiadomość_USSD(Tekst As String, Timeout_Sekund As Integer) As IEnumerable(Of System.String)
        If String.IsNullOrEmpty(Tekst) Then
            Throw New ArgumentNullException("Nie wybrano wiadomości")
        End If

        If Timeout_Sekund <= 0 Then
            Throw New ArgumentException("Nieprawidłowy Timeout")
        End If

        Return Enumerable.Range(0, CInt(Math.Ceiling((Tekst.Length) / Timeout_Sekund))).
            Select(Function(x) Tekst.Substring(x * Timeout_Sekund, If((Tekst.Length - x * Timeout_Sekund) >= Timeout_Sekund, Timeout_Sekund, Math.Abs(Tekst.Length - x * Timeout_Sekund))))
    End Function

    ''' <summary>
    ''' Closes and reopens the port, then probes it with At. Only an OK reply leads to filling the
    ''' public status fields from single reply fields. The port is closed on every path. It returns
    ''' True only when the probe succeeded, and exceptions are logged and give False.
    ''' </summary>
    Public Function Diganostyka() As Boolean
        Dim ti As System.Globalization.TextInfo = New System.Globalization.CultureInfo(CULTURELANG, False).TextInfo
        Dim ReadTest As String
        Try
            Me.GSMPort.Close()
            Me.GSMPort.Open()
            If Me.GSMPort.IsOpen Then
                ReadTest = Me.Czytaj(At)
                If ReadTest.Contains(ERROROK) = True Then
                    IMEI = ti.ToTitleCase(Me.Czytaj(CMEI, 1, -1))
                    NrModemu = Me.Czytaj(CCNUM, 1, -1)
                    ' The last argument picks a comma-separated field after the colon. For a reply
                    ' line "+X: 17,99", index 0 yields "17".
                    Sygnał = Me.Czytaj(CCSQ, 1, 0)
                    GSMOperator = Me.Czytaj(COperator, 1, 2)
                    RodzajSieci = Me.Czytaj(CAct, 1, 0)
                    ID_Stacji = Me.Czytaj(CLAC, 1, -1)
                    Pin_Status = Me.Czytaj(CPinStan, 1, -1)
                    PinOstatniPowtórzeńAuto = Me.Czytaj(CPinPowtórzenia, 1, 0)
                    ' If the parsed value is exactly ERROROK, the field is reported as
                    ' CEnableNotSupported instead.
                    If GSMOperator = ERROROK Then
                        GSMOperator = CEnableNotSupported
                    End If
                    If RodzajSieci = ERROROK Then
                        RodzajSieci = CEnableNotSupported
                    End If
                    If Pin_Status.Contains(ERRORPIN) Then
                        PinPróby = True
                    Else
                        PinPróby = False
                    End If
                Else
                    Me.GSMPort.Close()
                    Return False
                End If
            Else
                Me.GSMPort.Close()
                Return False
            End If
            Me.GSMPort.Close()
        Catch ex As Exception
            Me.GSMPort.Close()
            Logger("Brak połączenia z modemem Error:" & ex.Message)
            Return False
        End Try
        Thread.Sleep(100)
        Me.GSMPort.Close()
        Return True
    End Function

    ''' <summary>
    ''' Returns False and logs only for a number that PoprawnyNumer rejects. Otherwise it returns
    ''' True even when the modem answered with an error, and that reply is only logged. The port
    ''' must already be open. The text is sent as UCS-2 big-endian hex, four hex characters per
    ''' character.
    ''' </summary>
    Public Function Wyślij(Numer As String, Wiadomość As String) As Object
        Dim Wiadomośćhex As Object = Me.ConvertToHex(Wiadomość)
        Dim LengthPDU As String
        Dim OdczytOdp As String = ""
        Dim TpDCS As Object
        Dim Licznik As Integer
        Dim LxA As IEnumerable(Of String)
        Dim IndexFirstAndLast As String
        Dim LxB As String
        If PoprawnyNumer(Numer) = False Then
            Logger(BłędnyNumerOdbiorcy & Numer & BłędnyNumerOdbiorcyKoniec)
            Return False
        Else
            Numer = NumerCalaLista(Numer)
            ' These writes, followed by the LastBytes exchange, come before any CMGS command.
            ' Their replies are read only up to the first terminator line that Czytaj meets.
            Me.GSMPort.WriteLine(AT_)
            Me.GSMPort.WriteLine(vbCrLf) 'jako parametr wartosc finalna
            Me.Czytaj(LastBytes)
            Thread.Sleep(100) 'czekamy max X sekund
            ' A single SMS carries at most 140 octets of user data, so anything over 70 UCS-2
            ' characters goes multipart. For example, 80 characters make 320 hex characters, i.e.
            ' 160 octets, which is sent as two parts.
            If Wiadomośćhex.ToString.Length / 2 > 140 Then
                TpDCS = Me.ZapytanieCPMGS(Numer, True)
                Licznik = 1
                ' Each part takes 268 hex characters, i.e. 134 octets or 67 characters. An
                ' 80-character text splits into parts of 268 and 52 hex characters.
                LxA = Me.Wiadomość_USSD(Wiadomośćhex, 268)
                For Each item As String In LxA
                    OdczytOdp = ""
                    ' The per-part header is NagłówekUDH followed by the total part count and the
                    ' 1-based part number. Each value is hex, padded with AT_Prefix and cut to its
                    ' last two characters.
                    IndexFirstAndLast = NagłówekUDH & Right(AT_Prefix & Hex(Enumerable.Count(LxA)), 2) & Right(AT_Prefix & Hex(Licznik), 2)
                    ' Converts the user-data length from hex characters to octets as characters ×
                    ' 4 bits ÷ 8. A 268-character part therefore contributes 134 octets on top of
                    ' the header.
                    LxB = Right(AT_Prefix & Hex(((Len(IndexFirstAndLast & item) * 4) / 8)), 2)

                    ' The CMGS length is the PDU's hex length minus 2, halved. When an SMSC is
                    ' configured, 7 more are subtracted. For example, a 60-character PDU with no
                    ' SMSC gives (60 − 2) / 2 = 29.
                    If _SMSC.ToString.Length > 0 Then
                        LengthPDU = (Len(TpDCS & LxB & IndexFirstAndLast & item) - 2) / 2 - 7
                    Else
                        LengthPDU = (Len(TpDCS & LxB & IndexFirstAndLast & item) - 2) / 2
                    End If

                    Me.GSMPort.Write(CCMGS & LengthPDU & vbCrLf)
                    Thread.Sleep(100)
                    ' Chr(26) (Ctrl-Z) ends PDU input. The 100 ms pauses give the modem time to
                    ' answer the CMGS prompt before and after the PDU.
                    Me.GSMPort.WriteLine(TpDCS & LxB & IndexFirstAndLast & item & Chr(26))
                    Thread.Sleep(100)
                    Licznik = Licznik + 1
                    Dim OdczytLini As String

                    ' This read loop runs outside any Try, so a ReadTimeout here propagates to the
                    ' caller.
                    Do
                        OdczytLini = Me.GSMPort.ReadLine
                        OdczytOdp = OdczytOdp & OdczytLini & vbCrLf
                    Loop Until OdczytLini.Contains(ERROROK) = True Or OdczytLini.Contains(ERROR_) = True Or OdczytLini.Contains(CMGSsecondError) = True
                Next
                ' OdczytOdp is cleared at the start of each part, so only the reply to the last
                ' part is checked and logged.
                If OdczytOdp.Contains(ERROROK) = False Then
                    Logger("Wysyłanie wiadomości sms do: " & Numer & " ERROR: " & OdczytOdp)
                End If
            Else
                OdczytOdp = ""
                Dim ZapytaniePrefixPDU = Me.ZapytanieCPMGS(Numer, False)
                ' The user-data length in octets is the hex length ÷ 2, written as two hex
                ' characters.
                Dim LxBB As String = Right(AT_Prefix & Hex((Len(Wiadomośćhex) / 2)), 2)
                If _SMSC.ToString.Length > 0 Then
                    LengthPDU = (Len(ZapytaniePrefixPDU & LxBB & Wiadomośćhex) - 2) / 2 - 7
                Else
                    LengthPDU = (Len(ZapytaniePrefixPDU & LxBB & Wiadomośćhex) - 2) / 2
                End If
                Me.GSMPort.Write(CCMGS & LengthPDU & vbCrLf)
                Thread.Sleep(100)
                Me.GSMPort.WriteLine(ZapytaniePrefixPDU & LxBB & Wiadomośćhex & Chr(26))
                Thread.Sleep(100)
                Dim OdczytLini As String
                Do
                    OdczytLini = Me.GSMPort.ReadLine
                    OdczytOdp = OdczytOdp & OdczytLini & vbCrLf
                Loop Until OdczytLini.Contains(ERROROK) = True Or OdczytLini.Contains(ERROR_) = True Or OdczytLini.Contains(CMGSsecondError) = True
                If OdczytOdp.Contains(ERROROK) = False Then
                    Logger("Wysyłanie wiadomości sms do: " & Numer & " ERROR: " & OdczytOdp)
                End If
            End If
            Return True
        End If
    End Function

    ''' <summary>
    ''' An interactive counterpart of Diganostyka. It reopens the port, checks Echo, and enters the
    ''' PIN if the modem asks for one. Each outcome is reported in a message box, the port is always
    ''' closed, and Aok is shown only when every step passed.
    ''' </summary>
    Public Sub Testuj()
        Try
            Me.GSMPort.Close()
            Me.GSMPort.Open()
            If Me.GSMPort.IsOpen Then
                Dim ReadTest As String
                ReadTest = Me.Czytaj(Echo)
                If ReadTest.Contains(ERROROK) Then
                    Dim Pin_Status As String
                    Pin_Status = Me.Czytaj(CPIN)
                    If Pin_Status.Contains(ERRORPIN) Then
                        Dim Odpowiedź_Pin As String
                        Odpowiedź_Pin = Czytaj(CCPIN & _SimCardPIN & vbCrLf)
                        If Odpowiedź_Pin.Contains(ERROR_) Then
                            MsgBox(NieprawidłowyPIN, MsgBoxStyle.Exclamation)
                            Me.GSMPort.Close()
                            Exit Sub
                        End If
                    End If
                Else
                    MsgBox(BrakGSMModem, MsgBoxStyle.Exclamation)
                    Me.GSMPort.Close()
                    Exit Sub
                End If
            Else
                MsgBox(ComBlocked, MsgBoxStyle.Exclamation)
                Me.GSMPort.Close()
                Exit Sub
            End If
            Me.GSMPort.Close()
        Catch
            MsgBox(BrakPołączeniaZmodemem, MsgBoxStyle.Exclamation)
            Me.GSMPort.Close()
            Exit Sub
        End Try
        Me.GSMPort.Close()
        MsgBox(Aok, MsgBoxStyle.Information)
    End Sub

#Region "FUNKCJE PRYWATNE KLASY"

    ''' <summary>
    ''' Assembles the PDU prefix in this order: the service-centre field (from IMSI, or AT_Prefix
    ''' when no SMSC is set), then CMGSlista for multipart or CMGSdec for single messages, then the
    ''' destination address, then Fprefix.
    ''' </summary>
    Private Function ZapytanieCPMGS(Numer As String, TpDcs As Boolean) As Object
        Dim TMPPinAT As String
        If Me._SMSC IsNot Nothing And Me._SMSC.ToString.Length > 0 Then
            TMPPinAT = Me.IMSI(Me._SMSC)
        Else
            TMPPinAT = AT_Prefix
        End If
        If TpDcs Then
            TMPPinAT = TMPPinAT & CMGSlista
        Else
            TMPPinAT = TMPPinAT & CMGSdec
        End If
        TMPPinAT = TMPPinAT + Me.ZapytaniePDU(Numer) + Fprefix
        Return TMPPinAT
    End Function

    ''' <summary>
    ''' Normalises a number by removing separators, hyphens and CCUSB. A 10-digit number that starts
    ''' with PrefiksKrajowy loses that digit, and a 9-digit number gets KodKraju prepended. If the
    ''' result has 11 characters, CCUSB is put in front.
    ''' </summary>
    Public Shared Function NumerCalaLista(Numer As String) As Object
        Numer = Numer.Replace(Separator, String.Empty)
        Numer = Numer.Replace("-", String.Empty)
        Numer = Numer.Replace(CCUSB, String.Empty)
        If Numer.Length = 10 And Mid(Numer, 1, 1) = PrefiksKrajowy Then
            Numer = Numer.Substring(1)
        End If
        If Numer.Length = 9 Then
            Numer = KodKraju & Numer
        End If
        If Numer.Length = 11 And Not Mid(Numer, 1, 1) Is CCUSB Then
            Numer = CCUSB & Numer
        End If
        Return Numer
    End Function

    ''' <summary>
    ''' Accepts only three shapes after removing separators and hyphens. A 12-character number must
    ''' start with CCUSB. An 11-character number must start with KodKraju, and its digits 3–4 must
    ''' not be a blocked prefix. A 9-character number must not start with a blocked prefix. CInt
    ''' throws if the checked prefix characters are not numeric.
    ''' </summary>
    Public Shared Function PoprawnyNumer(Numer As String) As Object
        Numer = Numer.Replace(Separator, String.Empty)
        Numer = Numer.Replace("-", String.Empty)
        If Not Numer.Length = 12 And Not Numer.Length = 11 And Not Numer.Length = 9 Then
            Return False
        ElseIf Numer.Length = 12 And Mid(Numer, 1, 1) <> CCUSB Then
            Return False
        ElseIf Numer.Length = 11 And Mid(Numer, 1, 2) <> KodKraju Then
            Return False
        ElseIf Numer.Length = 11 And NiedozwolonePrefiksy.Contains(CInt(Mid(Numer, 3, 2))) Then
            Return False
        ElseIf Numer.Length = 9 And NiedozwolonePrefiksy.Contains(CInt(Mid(Numer, 1, 2))) Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Builds the service-centre address field. After validation and normalisation, any leading
    ''' CPreIMSI, AT_Prefix or CCUSB is stripped, and the type becomes 91 (international) instead of
    ''' 81. The digits are then swapped in pairs with F padding, after the CUSB lead. An invalid
    ''' number logs and yields AT_Prefix.
    ''' </summary>
    Private Function IMSI(IMSIOperatora As String) As Object
        If PoprawnyNumer(IMSIOperatora) = False Then
            Logger(NieprawidłowyNumer)
            Return AT_Prefix
        Else
            IMSIOperatora = NumerCalaLista(IMSIOperatora)
            Dim LxB As Integer
            Dim PrefixSCA As String = "81"
            If Left(IMSIOperatora, 3) = CPreIMSI And Len(IMSIOperatora) > 3 Then
                IMSIOperatora = Mid(IMSIOperatora, 4)
                PrefixSCA = "91"
            End If
            If Left(IMSIOperatora, 2) = AT_Prefix And Len(IMSIOperatora) > 2 Then
                IMSIOperatora = Mid(IMSIOperatora, 3)
                PrefixSCA = "91"
            End If
            If Left(IMSIOperatora, 1) = CCUSB And Len(IMSIOperatora) > 1 Then
                IMSIOperatora = Mid(IMSIOperatora, 2)
                PrefixSCA = "91"
            End If
            Dim NumberSCA As String = CUSB
            NumberSCA = NumberSCA & PrefixSCA
            ' Semi-octet swap: "12345" is padded to "12345F" and becomes "2143F5".
            For LxB = 1 To Len(IMSIOperatora) Step 2
                NumberSCA = NumberSCA & Mid(IMSIOperatora & "F", LxB + 1, 1) & Mid(IMSIOperatora & "F", LxB, 1)
            Next
            Return NumberSCA
        End If
    End Function

    ''' <summary>
    ''' Builds the destination address field in three parts. First comes the digit count as two hex
    ''' characters, counted after any prefix is stripped; 11 digits gives Hex "B". Then the type (91
    ''' if a prefix was stripped, otherwise 81). Last come the pair-swapped digits with F padding,
    ''' as in IMSI.
    ''' </summary>
    Private Function ZapytaniePDU(Numer As String) As Object
        Dim LxB As Integer
        Dim PrefixTo As String = "81"
        If Left(Numer, 3) = CPreIMSI And Len(Numer) > 3 Then
            Numer = Mid(Numer, 4)
            PrefixTo = "91"
        End If
        If Left(Numer, 2) = AT_Prefix And Len(Numer) > 2 Then
            Numer = Mid(Numer, 3)
            PrefixTo = "91"
        End If
        If Left(Numer, 1) = CCUSB And Len(Numer) > 1 Then
            Numer = Mid(Numer, 2)
            PrefixTo = "91"
        End If
        Dim ToPDU As String = Right(AT_Prefix & Hex(Len(Numer)), 2)
        ToPDU = ToPDU & PrefixTo
        For LxB = 1 To Len(Numer) Step 2
            ToPDU = ToPDU & Mid(Numer & "F", LxB + 1, 1) & Mid(Numer & "F", LxB, 1)
        Next
        Return ToPDU
    End Function

    ''' <summary>
    ''' Reads reply lines until one contains ERROROK, ERROR_ or CMGSsecondError, and read timeouts
    ''' from this loop reach the caller. On OK it returns line LinieOdczytu of the reply, optionally
    ''' narrowed to one comma field after the first colon. ZnakUsuwany is removed and the result
    ''' trimmed. Parsing errors give an empty string.
    ''' </summary>
    Public Function Czytaj(Zapytanie As String, Optional LinieOdczytu As Integer = 1, Optional UstawNrParametru As Integer = -1) As Object
        Dim Odczyt As String = String.Empty
        Dim OdczytT As String = String.Empty
        Me.GSMPort.WriteLine(Zapytanie)
        Dim OdczytLini As String
        'Czytamy do odpowiedzi
        Do
            OdczytLini = Me.GSMPort.ReadLine
            Odczyt = Odczyt & OdczytLini & vbCrLf
        Loop Until OdczytLini.Contains(ERROROK) Or OdczytLini.Contains(ERROR_) Or OdczytLini.Contains(CMGSsecondError)
        Try
            If Odczyt.Contains(ERROROK) Then
                'Wyciagamy informacje
                OdczytT = Me.PobierzZNumerem(Odczyt, LinieOdczytu)

                If UstawNrParametru > -1 Then
                    ' If the chosen line has no colon, indexing (1) throws and the Catch returns
                    ' an empty string.
                    Dim TabelaOdp As String() = OdczytT.Split(":"c)(1).Split(","c)
                    ' An out-of-range field index falls back to the whole cleaned line instead of
                    ' failing.
                    If Enumerable.Count(TabelaOdp) > UstawNrParametru Then
                        Return TabelaOdp(UstawNrParametru).Replace(ZnakUsuwany, String.Empty).Trim()
                    Else
                        Return OdczytT.Replace(ZnakUsuwany, String.Empty).Trim()
                    End If
                Else
                    Return OdczytT.Replace(ZnakUsuwany, String.Empty).Trim()
                End If
            Else
                If Odczyt.Contains(BłądOdczytu) Then
                    Return BlędnyOdczyt
                End If
                Return String.Empty
            End If
        Catch
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Encodes the text as UTF-16 big-endian and joins the bytes as uppercase hex with no
    ''' separators. For example, "A" becomes "0041".
    ''' </summary>
    Private Function ConvertToHex(ByVal addr As String) As Object
        Return BitConverter.ToString(System.Text.Encoding.BigEndianUnicode.GetBytes(addr)).Replace("-", "")
    End Function

    ''' <summary>
    ''' The raw overload: it returns the full reply, including echoed and status lines, each
    ''' followed by CRLF. Exceptions such as read timeouts are logged, and whatever was read so far
    ''' is returned. Calls with a single argument resolve here rather than to the optional-parameter
    ''' overload.
    ''' </summary>
    Public Function Czytaj(Odpowiedź As String) As Object
        Dim Tmp As String = String.Empty
        Try
            Me.GSMPort.WriteLine(Odpowiedź)
            Dim OdczytLini As String
            Do
                OdczytLini = Me.GSMPort.ReadLine
                Tmp = Tmp & OdczytLini & vbCrLf
            Loop Until OdczytLini.Contains(ERROROK) Or OdczytLini.Contains(ERROR_) Or OdczytLini.Contains(CMGSsecondError)
        Catch ex As Exception
            Logger(ex.Message)
        End Try
        Return Tmp
    End Function

    ''' <summary>
    ''' Splits on Environment.NewLine and returns the line at Index, where 0 is the first line. An
    ''' index past the end throws.
    ''' </summary>
    Public Function PobierzZNumerem(Odebrane As String, Optional Index As Integer = 1) As Object
        Return Odebrane.Split({Environment.NewLine}, StringSplitOptions.None)(Index)
    End Function

#End Region
End Class
End Namespace
