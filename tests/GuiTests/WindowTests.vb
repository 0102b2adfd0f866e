Imports System.Windows.Forms
Imports 덒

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
        Using main As New MainForm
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
            For Each dialog In {"Config|", "k|", "InfoHelp|", "OknoHistoria|", "뎛|", "LicenseForm|", "Form_RequestSupport|", "Login|", "User_Login|", "Nastaveni_Sloupce|"}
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
        덛.뎮뎤.Clear()
        덛.뎮돀 = New 덣()
        Using form As New Config
            form.Show()
            Assert.Equal({"http://127.0.0.1:8085/sms", "jan", "tajne", "FIRMA"}, {form.txtApiURL.Text, form.txtSmsUsername.Text, form.txtSmsPassword.Text, form.selSmsSender.Text})
        End Using
    End Sub

    <Fact>
    Public Sub ModemSettingsAreSavedAndRestored()
        Using form As New k
            form.Show()
            form.selCOMM.Text = "/tmp/jalmelia-modem"
            form.txtPIN.Text = "1234"
            form.selSMSCenter.Text = "48601000310"
            form.btnSave.PerformClick()
        End Using
        덛.뎮뎤.Clear()
        덛.뎮돀 = New 덣()
        Using form As New k
            form.Show()
            Assert.Equal({"/tmp/jalmelia-modem", "1234", "48601000310"}, {form.selCOMM.Text, form.txtPIN.Text, form.selSMSCenter.SelectedValue})
        End Using
    End Sub

    <Fact>
    Public Sub HelpTopicShowsItsFile()
        Using form As New InfoHelp
            form.Show()
            Dim topic = form.HelpTopics.Items(0)
            Dim folder = Path.Combine(New Uri(덛.뎮뎪).LocalPath, "내시각아이콘 HelpFiles")
            Directory.CreateDirectory(folder)
            Using box As New RichTextBox With {.Text = "Temat pierwszy"}
                box.SaveFile(Path.Combine(folder, 덛.뎍(topic.Text) & ".rtf"))
            End Using
            topic.Selected = True
            Assert.Contains("Temat pierwszy", form.HelpContent.Text)
        End Using
    End Sub

    <Fact>
    Public Sub HistoryColoursStatusAndDelay()
        Dim table As New DataTable
        For Each column In {"Data", "Typ", "Status", "Opóźnienie", "Wartość", "Wartość wyj.", "Stanowisko"}
            table.Columns.Add(column)
        Next
        table.Rows.Add("2024-01-02", "SMS", "Wysłana", "3", "10", "10", "1")
        table.Rows.Add("2024-01-03", "Email", "Błąd", "-2", "10", "10", "1")
        Using form As New OknoHistoria
            form.dgHistoria.DataSource = table
            form.Show()
            Assert.Equal(Drawing.Color.FromArgb(79, 138, 16), form.dgHistoria.Rows(0).Cells(2).Style.ForeColor)
            Assert.Equal(Drawing.Color.FromArgb(216, 0, 12), form.dgHistoria.Rows(1).Cells(2).Style.ForeColor)
            Assert.Equal({Drawing.Color.Red, Drawing.Color.Green}, {form.dgHistoria.Rows(0).Cells(3).Style.ForeColor, form.dgHistoria.Rows(1).Cells(3).Style.ForeColor})
        End Using
    End Sub

    <Fact>
    Public Sub ColumnChooserHidesColumnsAndSavesLayout()
        Global.My.Forms.MainForm.Show()
        Using form As New JalmeLia_Config.Nastaveni_Sloupce
            form.Show()
            form.cmbColumns.CheckBoxItems(0).Checked = False
            Assert.False(Global.My.Forms.MainForm.dgvMain.Columns(2).Visible)
            form.cbColumnsAutoSize.Checked = True
            form.cbColumnsAutoSize.Checked = False
            Assert.Equal(덛.덒(Global.My.Forms.MainForm.dgvMain), 덛.뎮뎤("Table_SessoesLayout"))
        End Using
        Global.My.Forms.MainForm.Close()
    End Sub

    <Fact>
    Public Sub LicenceRefusedByServiceIsReported()
        Using form As New Konfigurator.LicenseForm
            form.Show()
            form.txtLicenseKey.Text = "AAAA-BBBB-CCCC"
            Dim shown = Windows(Sub() form.btnActivate.PerformClick())
            Assert.Contains(shown, Function(w) w.EndsWith("Der Lizenzschlüssel ist ungültig."))
            Assert.False(덛.뎮더.IsActive())
        End Using
    End Sub

    <Fact>
    Public Sub ErrorReportShowsTheError()
        Dim shown = Windows(Sub() 덛.덒("Zdarzenie", "Opis błędu"))
        Assert.Contains(shown, Function(w) w.StartsWith("덩|"))
    End Sub
End Class
