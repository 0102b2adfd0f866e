Imports System.Net.Sockets
Imports System.Windows.Forms
Imports JalmeLia_Config

''' <summary>
''' The jobs behind the dialogs and module Tools, run against the stand-ins on this machine: SMS gateway,
''' support and error endpoints and SMTP sink (127.0.0.1:8085/2525), GSM modem (/tmp/jalmelia-modem),
''' SQL Server (127.0.0.1:1433, sa).
''' </summary>
Public Class JobTests
    Private Const Modem As String = "/tmp/jalmelia-modem"

    Public Sub New()
        FreshData()
    End Sub

    Private Shared Sub SmsAccount()
        For Each pair In {(doc.Text.API, "http://127.0.0.1:8085/sms"), (doc.Text.계정아이디, "jan"), (doc.Text.계정비밀번호, "tajne"), (doc.Text.SMS발송사, "FIRMA")}
            Tools.Settings(pair.Item1) = pair.Item2
        Next
    End Sub

    <Fact>
    Public Sub SenderListComesFromGateway()
        Using form As New Config
            form.Show()
            form.txtApiURL.Text = "http://127.0.0.1:8085/sms"
            form.txtSmsUsername.Text = "jan"
            form.txtSmsPassword.Text = "tajne"
            Windows(Sub() form.selSmsSender.DroppedDown = True)
            Assert.NotEmpty(form.selSmsSender.Items)
        End Using
    End Sub

    <Fact>
    Public Sub SmsIsSentThroughGateway()
        SmsAccount()
        Dim result As String() = SmsHelper.SendSms(SmsHelper.NormalizePhoneNumber("600 100 200"), "Przypomnienie")
        Assert.Equal(Global.My.Resources.덙, result(0))
    End Sub

    <Fact>
    Public Sub ModemTestAndDiscoverReadTheModem()
        Using form As New KonfiguracjaModemu
            form.Show()
            form.selCOMM.Text = Modem
            form.txtPIN.Text = "1234"
            Dim shown = Windows(Sub() form.btnTest.PerformClick())
            Assert.EndsWith(Tracker.ATKomendy.Aok, Assert.Single(shown))
            Windows(Sub() form.btnDiscover.PerformClick())
            Assert.NotEqual("", form.lblManufacturerText.Text)
            Assert.NotEqual("", form.lblIMEIText.Text)
            Assert.NotEqual("", form.lblCSQText.Text)
        End Using
        Dim device As New ModemGSM(Modem, "1234", "", 5000)
        Assert.True(device.Rozpoznaj())
        Assert.Equal("PL Stand-in", device.GSMOperator)
        Dim locked As New ModemGSM("/tmp/jalmelia-modem-pin", "1234", "", 5000)
        Assert.True(locked.Rozpoznaj())
        Assert.EndsWith(Tracker.ATKomendy.Aok, Assert.Single(Windows(Sub() locked.Testuj())))
    End Sub

    <Fact>
    Public Sub PortScanReportsItsResult()
        Using form As New KonfiguracjaModemu
            form.Show()
            Dim shown = Windows(Sub() form.btnScanPorts.PerformClick())
            Assert.Contains(shown, Function(w) w.Contains("/dev/ttyUSB9" & Tracker.SeparatorPortu))
        End Using
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub SupportRequestIsPostedAndGivesBackTheMainWindow(withServiceData As Boolean)
        Database()
        Tools.Log("wpis dziennika")
        Tools.Store.Save(False)
        File.WriteAllText(Tools.Paths.LicenceFile, "licencja")
        Dim folder = Path.Combine(Standins, "web", "support")
        Dim before = If(Directory.Exists(folder), Directory.GetDirectories(folder), {})
        Using main = Global.My.Forms.MainForm
            main.Show()
            Dim shown = Windows(Sub() main.IndexToolStripMenuItem.PerformClick(), use:=Sub(f)
                                                                                        Dim form = DirectCast(f, JalmeLia_Config.Form_RequestSupport)
                                                                                        form.txtName.Text = "Jan Kowalski"
                                                                                        form.txtEmail.Text = "jan@example.com"
                                                                                        form.txtPhone.Text = "600100200"
                                                                                        form.txtMessage.Text = "Proszę o pomoc"
                                                                                        form.chkAttachServiceData.Checked = withServiceData
                                                                                        form.btnSendRequest.PerformClick()
                                                                                    End Sub)
            Assert.True(main.Enabled, String.Join(vbLf, shown))
        End Using
        Dim fields = File.ReadAllText(Path.Combine(Directory.GetDirectories(folder).Except(before).Single(), "fields.txt"))
        Assert.Contains("Jan Kowalski", fields)
        Assert.Contains("Proszę o pomoc", fields)
        Assert.Equal(withServiceData, fields.Contains("entries JalmeLia.log, settings.xml, license.dat"))
    End Sub

    <Fact>
    Public Sub LogIsWrittenTrimmedAndCleared()
        Dim log = Tools.Paths.DataFolder & a.o.덨뎒()
        File.Delete(log)
        Assert.Equal("", Tools.ReadLog(log, 1000))
        For i = 1 To 1001
            Tools.Log("wpis " & i)
        Next
        Dim kept As String() = Tools.ReadLog(log, 1000).Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(60, kept.Length)
        Assert.EndsWith("wpis 942", kept.First())
        Assert.EndsWith("wpis 1001", kept.Last())
        Tools.ClearLog(log)
        Assert.Equal("", File.ReadAllText(log))
    End Sub

    <Fact>
    Public Sub MainGridIsExportedForExcelFromTheMenu()
        Using main = Global.My.Forms.MainForm
            main.Show()
            main.dgvMain.Rows.Add(False, "1", "FV/1")
            main.dgvMain.Rows.Add(False, "2", "FV/2")
            Dim file = Tools.Paths.DataFolder & "eksport.xls"
            Windows(Sub() main.M_PrintList.PerformClick(), use:=Sub(f)
                                                                   f.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                                                                   DirectCast(f.AcceptButton, Button).PerformClick()
                                                               End Sub)
            Dim ss As Xml.Linq.XNamespace = "urn:schemas-microsoft-com:office:spreadsheet"
            Dim rows = Xml.Linq.XDocument.Load(file).Descendants(ss + "Row").ToList()
            Assert.Equal(3, rows.Count)
            Assert.Equal(main.dgvMain.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) c.HeaderText), rows(0).Descendants(ss + "Data").Select(Function(d) d.Value))
            Assert.Equal({"False", "FV/2"}.Concat(Enumerable.Repeat("", rows(0).Descendants(ss + "Data").Count - 2)), rows(2).Descendants(ss + "Data").Select(Function(d) d.Value))
        End Using
    End Sub

    <Fact>
    Public Sub DatabaseListsComeFromServer()
        Database()
        Assert.NotEqual("", Tools.덒("127.0.0.1", "sa", "JalmeLia1", False))
        Dim stores As DataTable = Tools.뎍("127.0.0.1", "JalmeLia", "sa", "JalmeLia1", False)
        Assert.Contains("Magazyn główny", stores.Rows.Cast(Of DataRow).Select(Function(r) r(1).ToString))
    End Sub

    <Fact>
    Public Sub ArticleTextIsUpdatedAndQueried()
        Database()
        Tools.Settings(a.o.독()) = "True"
        Tools.Settings(a.o.덻덳()) = "1"
        Tools.Settings(a.o.덻돌()) = "100"
        Tools.Settings(a.o.덻뎭()) = "101"
        Dim text = "Ryza 'Premium' " & Date.Now.Ticks
        Assert.True(New ArticleData().Article(1, text))
        Assert.True(New ArticleData().ArticleVariant(1, text))
        Assert.True(New ArticleData().ArticleLinked(1, text))
        Dim table As DataTable = New ArticleData().Article(0)
        Assert.Equal({"Papier A4|" & text & "|", "Toner||" & text}, table.Rows.Cast(Of DataRow).Select(Function(r) r(2).ToString & "|" & r(5).ToString & "|" & r(8).ToString))
    End Sub

    <Fact>
    Public Sub ReportIsReadForBranch()
        Database()
        For Each key In {Strings.NAZWAPLACOWKI, Strings.PLACOWKA, Strings.KASA}
            Tools.Settings(key) = "1"
        Next
        Tools.Settings(Strings.NAZWAMAG) = "True"
        Dim report = New Classes.DBMSSQLServer().GetReport(#2026-12-01#, #2026-12-31#, Strings.SortOption1())
        Assert.Equal(2, report.Rows.Count)
    End Sub

    <Theory>
    <InlineData("jan.kowalski@example.com", True)>
    <InlineData("jan.kowalski@", False)>
    Public Sub EmailAddressIsChecked(address As String, valid As Boolean)
        Assert.Equal(valid, New Classes.WebClass().IsValidEmail(address))
    End Sub

    <Fact>
    Public Sub MailGoesThroughSmtpWithNotices()
        Dim message As New MimeKit.MimeMessage()
        message.From.Add(New MimeKit.MailboxAddress("JalmeLia", "program@example.com"))
        message.To.Add(New MimeKit.MailboxAddress("Jan", "jan@example.com"))
        message.Subject = "Przypomnienie " & Guid.NewGuid.ToString("N")
        message.Body = New MimeKit.TextPart("plain") With {.Text = "Termin płatności"}
        Using client As New Classes.SmtpClientClass()
            client.Connect("127.0.0.1", 2525, MailKit.Security.SecureSocketOptions.None)
            client.Send(message)
            client.Disconnect(True)
        End Using
        Dim mail = Directory.GetFiles(Path.Combine(Standins, "web", "mail")).Select(Function(f) File.ReadAllText(f)).Single(Function(m) m.Contains(message.Subject))
        Assert.Contains("X-Envelope-To: jan@example.com NOTIFY=SUCCESS,FAILURE,DELAY", mail)
    End Sub
End Class
