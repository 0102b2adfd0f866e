Imports WindowsApplication1

Namespace JalmeLia_Config
''' <summary>
''' The main window's openers: the banner buttons, a help menu and a settings menu on m_M made of the
''' menu items OknoGłówne declares, and the column chooser and history on the grid's context menu.
''' </summary>
Partial Public Class OknoGłówne

    Private Sub OknoGłówne_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TematyPomocyToolStripMenuItem = New ToolStripMenuItem("Tematy pomocy")
        IndexToolStripMenuItem = New ToolStripMenuItem("Poproś o wsparcie")
        LicencjaToolStripMenuItem = New ToolStripMenuItem("Licencja")
        AktualizacjaMenuItem = New ToolStripMenuItem("Aktualizacja")
        AboutToolStripMenuItem = New ToolStripMenuItem("O programie")
        HelpToolStripMenuItem = New ToolStripMenuItem("Pomoc", Nothing, TematyPomocyToolStripMenuItem, IndexToolStripMenuItem, LicencjaToolStripMenuItem, AktualizacjaMenuItem, AboutToolStripMenuItem)
        ProfileToolStripMenuItem = New ToolStripMenuItem("Ustawienia", Nothing,
            New ToolStripMenuItem("Bramka SMS", Nothing, AddressOf b_Settings_Click),
            New ToolStripMenuItem("Modem GSM", Nothing, Sub() ShowDialogOf(New KonfiguracjaModemu)))
        m_M.Items.AddRange({ProfileToolStripMenuItem, HelpToolStripMenuItem})
        menuListSettings = New ToolStripMenuItem("Nastavení sloupců")
        menuHistory = New ToolStripMenuItem("Historia")
        cms_List2.Items.AddRange({menuListSettings, menuHistory})
    End Sub

    Private Shared Sub ShowDialogOf(dialog As Form)
        Using dialog
            dialog.ShowDialog()
        End Using
    End Sub

    Private Sub b_Settings_Click(sender As Object, e As EventArgs) Handles b_Settings.Click
        ShowDialogOf(New Config)
    End Sub

    Private Sub b_Help_Click(sender As Object, e As EventArgs) Handles b_Help.Click, TematyPomocyToolStripMenuItem.Click
        ShowDialogOf(New InfoHelp)
    End Sub

    Private Sub b_About_Click(sender As Object, e As EventArgs) Handles b_About.Click, AboutToolStripMenuItem.Click
        ShowDialogOf(New Login)
    End Sub

    Private Sub b_History_Click(sender As Object, e As EventArgs) Handles b_History.Click, menuHistory.Click
        ShowDialogOf(New OknoHistoria)
    End Sub

    Private Sub b_Logout_Click(sender As Object, e As EventArgs) Handles b_Logout.Click
        ShowDialogOf(New User_Login)
    End Sub

    Private Sub IndexToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IndexToolStripMenuItem.Click
        ShowDialogOf(New Form_RequestSupport)
    End Sub

    Private Sub LicencjaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LicencjaToolStripMenuItem.Click
        ShowDialogOf(New Konfigurator.LicenseForm)
    End Sub

    Private Sub AktualizacjaMenuItem_Click(sender As Object, e As EventArgs) Handles AktualizacjaMenuItem.Click
        Tools.뎮더.돊()
        ShowDialogOf(New Aktualizacja)
    End Sub

    ''' <summary>The chooser sets the grid and its widths; the shown columns are kept with them for the next start.</summary>
    Private Sub menuListSettings_Click(sender As Object, e As EventArgs) Handles menuListSettings.Click
        ShowDialogOf(New Nastaveni_Sloupce)
        Tools.Settings("Table_SessoesColumns") = Tools.SelectedColumns(checkColumn)
        Tools.Store.Save(False)
    End Sub

    Private Sub M_PrintList_Click(sender As Object, e As EventArgs) Handles M_PrintList.Click, tsmi_LSave.Click
        Using dialog As New SaveFileDialog With {.Filter = "Excel (*.xls)|*.xls"}
            If dialog.ShowDialog() = DialogResult.OK Then Tools.ExportToExcel(dgv_L2, dialog.FileName, -1)
        End Using
    End Sub
End Class

''' <summary>
''' The main window under the name the column chooser uses (My.Forms.MainForm): OknoGłówne with its first
''' list as dgvMain and that list's columns, after the two fixed ones, as the chooser's items
''' (checkColumn, checked where the column is shown), with the saved sizing, widths and shown columns.
''' </summary>
Public Class MainForm
    Inherits OknoGłówne

    Public ReadOnly Property dgvMain As DataGridView
        Get
            Return dgv_L2
        End Get
    End Property

    Public ReadOnly Property ColumnsList As PresentationControls.ListSelectionWrapper(Of IColumn)
        Get
            Return checkColumn
        End Get
    End Property

    Public Sub New()
        dgvMain.AutoSizeColumnsMode = If(CBool(Tools.Settings(a.o.돋())), DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
        Tools.ApplyColumnWidths(dgvMain, Tools.Settings("Table_SessoesLayout"))
        If Tools.Settings("Table_SessoesColumns") <> a.o.뎋() Then Tools.ShowColumns(dgvMain, Tools.Settings("Table_SessoesColumns"))
        Tools.ColumnItems.Clear()
        For i As Integer = 2 To dgvMain.Columns.Count - 1
            Tools.ColumnItems.Add(New Column With {.Id = i, .nazev = dgvMain.Columns(i).HeaderText})
        Next
        checkColumn = New PresentationControls.ListSelectionWrapper(Of IColumn)(Tools.ColumnItems)
        Tools.SelectColumns(checkColumn, String.Join(",", From c As DataGridViewColumn In dgvMain.Columns Where c.Visible Select c.Index))
    End Sub

    Private Class Column
        Implements IColumn
        Public Property Id As Integer Implements IColumn.Id
        Public Property nazev As String Implements IColumn.nazev
    End Class
End Class
End Namespace
