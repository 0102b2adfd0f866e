Imports System.Windows.Forms
Imports JalmeLia_Config

''' <summary>The main window, its dialogs, and the settings they save and restore.</summary>
Public Class WindowTests
    Public Sub New()
        FreshData()
    End Sub

    Private Class Start
        Inherits Global.My.MyApplication

        Function Run(ByRef shown As List(Of String)) As Boolean
            Dim e As New ApplicationServices.StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)(New List(Of String)))
            Dim goesOn As Boolean
            shown = Windows(Sub() goesOn = OnStartup(e))
            Return goesOn
        End Function
    End Class

    <Fact>
    Public Sub StartWithoutLicenceShowsLicenceWindowAndStops()
        Dim shown As List(Of String) = Nothing
        Assert.False(New Start().Run(shown))
        Assert.Contains(shown, Function(w) w.StartsWith("LicenseForm|"))
    End Sub

    <Fact>
    Public Sub MainWindowOpensEveryDialog()
        Using main = Global.My.Forms.MainForm
            main.Show()
            Dim opened As New List(Of String)
            Dim items = main.m_M.Items.OfType(Of ToolStripMenuItem).Where(Function(m) m.HasDropDownItems AndAlso m.Name = "").SelectMany(Function(m) m.DropDownItems.OfType(Of ToolStripItem)).
                Concat(main.cms_List2.Items.OfType(Of ToolStripItem).Skip(8)).ToList()
            For Each item In items
                opened.AddRange(Windows(Sub() item.PerformClick()))
            Next
            For Each button In {main.b_Settings, main.b_Help, main.b_About, main.b_History, main.b_Logout}
                opened.AddRange(Windows(Sub() button.PerformClick()))
            Next
            For Each dialog In {"Config|", "KonfiguracjaModemu|", "InfoHelp|", "OknoHistoria|", "Aktualizacja|", "LicenseForm|", "Form_RequestSupport|", "Login|", "User_Login|", "Nastaveni_Sloupce|"}
                Assert.Contains(opened, Function(w) w.StartsWith(dialog))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SmsSettingsAreSavedAndRestored()
        Using form As New Config
            form.Show()
            form.txtApiURL.Text = "http://127.0.0.1:8085/sms"
            form.txtSmsUsername.Text = "jan"
            form.txtSmsPassword.Text = "tajne"
            form.selSmsSender.Text = "FIRMA"
            form.btnSave.PerformClick()
        End Using
        Tools.Settings.Clear()
        Tools.Store = New SettingsStore()
        Using form As New Config
            form.Show()
            Assert.Equal({"http://127.0.0.1:8085/sms", "jan", "tajne", "FIRMA"}, {form.txtApiURL.Text, form.txtSmsUsername.Text, form.txtSmsPassword.Text, form.selSmsSender.Text})
        End Using
    End Sub

    <Fact>
    Public Sub ModemSettingsAreSavedAndRestored()
        Using form As New KonfiguracjaModemu
            form.Show()
            form.selCOMM.Text = "/tmp/jalmelia-modem"
            form.txtPIN.Text = "1234"
            form.selSMSCenter.Text = "48601000310"
            form.btnSave.PerformClick()
        End Using
        Tools.Settings.Clear()
        Tools.Store = New SettingsStore()
        Using form As New KonfiguracjaModemu
            form.Show()
            Assert.Equal({"/tmp/jalmelia-modem", "1234", "48601000310"}, {form.selCOMM.Text, form.txtPIN.Text, form.selSMSCenter.SelectedValue})
        End Using
    End Sub

    <Fact>
    Public Sub HelpShowsItsStartPageAndTheShippedFileOfEachTopic()
        Using form As New InfoHelp
            form.Show()
            Assert.Equal("Pomoc", form.HelpContent.Text.Trim())
            Dim folder = Path.Combine(New Uri(Tools.ExePath).LocalPath, "내시각아이콘 HelpFiles")
            For Each topic As ListViewItem In form.HelpTopics.Items
                topic.Selected = True
                Using box As New RichTextBox
                    box.LoadFile(Path.Combine(folder, Tools.ToFileName(topic.Text) & ".rtf"))
                    Assert.Equal(box.Text, form.HelpContent.Text)
                End Using
                topic.Selected = False
            Next
        End Using
    End Sub

    <Fact>
    Public Sub HistoryShowsTheConsoleSendsColoured()
        Database()
        ConsoleSend()
        Dim rows As List(Of String()) = Nothing
        Using main = Global.My.Forms.MainForm
            main.Show()
            Windows(Sub() main.menuHistory.PerformClick(), use:=Sub(f)
                                                                   rows = DirectCast(f, OknoHistoria).dgHistoria.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).
                                                                       Select(Function(r) {CStr(r.Cells(1).Value), CStr(r.Cells(2).Value), r.Cells(2).Style.ForeColor.Name, CStr(r.Cells(3).Value), r.Cells(3).Style.ForeColor.Name}).ToList()
                                                                   f.Close()
                                                               End Sub)
        End Using
        Dim sent = rows.First(Function(r) r(0) = "email")
        Assert.Equal({"Wysłana", Drawing.Color.FromArgb(79, 138, 16).Name}, {sent(1), sent(2)})
        Assert.True(CInt(sent(3)) > 0)
        Assert.Equal("Red", sent(4))
        Assert.Contains(rows, Function(r) r(0) = "sms")
    End Sub

    <Fact>
    Public Sub ColumnLayoutChosenIsThereAtTheNextStart()
        Dim main = Global.My.Forms.MainForm
        main.Show()
        Dim width As Integer
        Windows(Sub() main.menuListSettings.PerformClick(), use:=Sub(f)
                                                                    Dim chooser = DirectCast(f, JalmeLia_Config.Nastaveni_Sloupce)
                                                                    chooser.cmbColumns.CheckBoxItems(0).Checked = False
                                                                    main.dgvMain.Columns(3).FillWeight *= 3
                                                                    chooser.cbColumnsAutoSize.Checked = False
                                                                    width = main.dgvMain.Columns(3).Width
                                                                    chooser.btnSave.PerformClick()
                                                                End Sub)
        Assert.False(main.dgvMain.Columns(2).Visible)
        main.Close()
        Tools.Settings.Clear()
        Tools.Store = New SettingsStore()
        Using again = Global.My.Forms.MainForm
            again.Show()
            Assert.False(again.dgvMain.Columns(2).Visible)
            Assert.Equal(width, again.dgvMain.Columns(3).Width)
            Assert.False(again.ColumnsList.FindObjectWithItem(Tools.ColumnItems(0)).Selected)
        End Using
    End Sub

    <Fact>
    Public Sub AboutClosesAndGivesBackTheMainWindow()
        Using main = Global.My.Forms.MainForm
            main.Show()
            Dim about As Form = Nothing
            Windows(Sub() main.b_About.PerformClick(), use:=Sub(f)
                                                               about = f
                                                               DirectCast(f, JalmeLia_Config.Login).Button1.PerformClick()
                                                           End Sub)
            Assert.True(about.IsDisposed)
            Assert.True(main.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub LicenceRefusedByServiceIsReported()
        Using form As New Konfigurator.LicenseForm
            form.Show()
            form.txtLicenseKey.Text = "AAAA-BBBB-CCCC"
            Dim shown = Windows(Sub() form.btnActivate.PerformClick())
            Assert.Contains(shown, Function(w) w.EndsWith("Der Lizenzschlüssel ist ungültig."))
            Assert.False(Tools.뎮더.IsActive())
        End Using
    End Sub

    <Fact>
    Public Sub ErrorReportIsSentAndShown()
        Dim folder = Path.Combine(Standins, "web", "requests", "error")
        Dim before = If(Directory.Exists(folder), Directory.GetFiles(folder), {})
        Dim texts As String() = Nothing
        Windows(Sub() Tools.ReportError("Zdarzenie", "Opis błędu"), use:=Sub(f)
                                                                  Dim report = DirectCast(f, OknoBłędu)
                                                                  texts = {report.txtEvent.Text, report.txtDescription.Text}
                                                                  f.Close()
                                                              End Sub)
        Assert.Equal({"Zdarzenie", "Opis błędu"}, texts)
        Dim record = File.ReadAllText(Directory.GetFiles(folder).Except(before).Single())
        Dim body = record.Split({vbLf & vbLf}, 2, StringSplitOptions.None)(1).Split({vbLf & "--- reply"}, StringSplitOptions.None)(0)
        Assert.Equal("Zdarzenie" & vbCrLf & "Opis błędu", Web.HttpUtility.ParseQueryString(body)("log"))
    End Sub
End Class
