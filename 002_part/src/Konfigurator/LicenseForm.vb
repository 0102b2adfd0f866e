' Windows form that shows the current license and lets the user activate or deactivate a key
' through the shared AppGlobals.License object. On load it fills the fields from that object. When
' the license is active, it locks the inputs and enables only the deactivate button. A successful
' activation or deactivation ends by exiting and relaunching the executable. Escape closes the
' form, and two link labels open web pages.
Imports System.IO
Imports System.Reflection

Namespace Konfigurator
Public Class LicenseForm

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

    Private Sub btnActivate_Click(sender As Object, e As EventArgs) Handles btnActivate.Click
        ' Only an empty key is rejected here; whitespace-only text still goes on to Activate.
        If txtLicenseKey.Text.Length = 0 Then
            MsgBox("Bitte geben Sie einen Lizenzschlüssel ein.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The typed key is assigned before Activate runs and stays assigned even when activation
        ' fails.
        AppGlobals.License.LicenseKey = txtLicenseKey.Text
        If AppGlobals.License.Activate() Then
            ' Save and Reload run only after a successful Activate; a failed one falls through to
            ' the error message below.
            AppGlobals.License.Save()
            AppGlobals.License.Reload()
            MsgBox("Die Lizenz wurde aktiviert. Das Programm wird neu gestartet.", MsgBoxStyle.Information)
            ' Exit asks the running application to close, then Process.Start launches a new
            ' instance of the same executable.
            Application.Exit()
            Process.Start(Application.ExecutablePath)
            Exit Sub
        End If
        MsgBox("Der Lizenzschlüssel ist ungültig.", MsgBoxStyle.Critical)
    End Sub

    Private Sub LicenseForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        lblVersion.Text = "Produktlizenz:" & AppGlobals.GetVersion()
        ' If the license is not active, these controls keep their designer settings.
        If AppGlobals.License.IsActive() Then
            txtLicenseStatus.Font = New Font(txtLicenseStatus.Font.FontFamily, 8, FontStyle.Bold)
            txtLicenseStatus.ForeColor = Color.Green
            txtLicenseHolder.ReadOnly = True
            txtLicenseNIP.ReadOnly = True
            txtLicenseKey.ReadOnly = True
            btnActivate.Enabled = False
            btnDeactivate.Enabled = True
        End If

        ' The fields are filled whether or not the license is active.
        txtLicenseStatus.Text = AppGlobals.License.ValidUntil()
        txtLicenseHolder.Text = AppGlobals.License.Holder
        txtLicenseNIP.Text = AppGlobals.License.NIP
        txtLicenseKey.Text = AppGlobals.License.LicenseKey

        Dim dirName As String = JalmeLia_Config.Tools.ExePath
        ' Tools.ExePath is the program folder as a file URI, so LocalPath turns it into a directory path; Bestellung.rtf must
        ' sit beside the executable.
        richLicenseText.LoadFile(New Uri(dirName).LocalPath & "\Bestellung.rtf")

    End Sub

    Private Sub btnDeactivate_Click(sender As Object, e As EventArgs) Handles btnDeactivate.Click
        ' The test is against No rather than Yes, so only an explicit No cancels the deactivation.
        If MessageBox.Show("Möchten Sie die Lizenz wirklich deaktivieren?", "DEAKTIVIEREN", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.No Then
            If AppGlobals.License.Deactivate() Then
                MsgBox("Die Lizenz wurde deaktiviert. Das Programm wird neu gestartet.", MsgBoxStyle.Information)
                Application.Exit()
                Process.Start(Application.ExecutablePath)
                Exit Sub
            End If
            MsgBox("Die Lizenz konnte nicht deaktiviert werden.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub lblKontakt3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblKontakt3.LinkClicked
        Process.Start("https://www.firma.example")
    End Sub

    Private Sub LicenseForm_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("https://www.programme.example")
    End Sub
End Class
End Namespace
