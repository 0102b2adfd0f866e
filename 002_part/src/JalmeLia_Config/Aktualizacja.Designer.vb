Namespace JalmeLia_Config
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Aktualizacja
    Inherits System.Windows.Forms.Form

    'Formularz przesłania metodę dispose, aby wyczyścić listę składników.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wymagane przez Projektanta formularzy systemu Windows
    Private components As System.ComponentModel.IContainer

    'UWAGA: następująca procedura jest wymagana przez Projektanta formularzy Windows
    'Możesz to zmodyfikować, używając Projektanta formularzy systemu Windows.  
    'Nie należy modyfikować za pomocą edytora kodu.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.webVersionHistory = New System.Windows.Forms.WebBrowser()
        Me.txtCurrentVersion = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnOpenUpdateLink = New System.Windows.Forms.Button()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Wersja programu  :"
        '
        'webVersionHistory
        '
        Me.webVersionHistory.AllowNavigation = False
        Me.webVersionHistory.AllowWebBrowserDrop = False
        Me.webVersionHistory.IsWebBrowserContextMenuEnabled = False
        Me.webVersionHistory.Location = New System.Drawing.Point(12, 92)
        Me.webVersionHistory.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webVersionHistory.Name = "webVersionHistory"
        Me.webVersionHistory.ScriptErrorsSuppressed = True
        Me.webVersionHistory.Size = New System.Drawing.Size(585, 220)
        Me.webVersionHistory.TabIndex = 2
        Me.webVersionHistory.WebBrowserShortcutsEnabled = False
        '
        'txtCurrentVersion
        '
        Me.txtCurrentVersion.Location = New System.Drawing.Point(169, 18)
        Me.txtCurrentVersion.Name = "txtCurrentVersion"
        Me.txtCurrentVersion.ReadOnly = True
        Me.txtCurrentVersion.Size = New System.Drawing.Size(100, 20)
        Me.txtCurrentVersion.TabIndex = 3
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(264, 321)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Zamknij"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnOpenUpdateLink
        '
        Me.btnOpenUpdateLink.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnOpenUpdateLink.Location = New System.Drawing.Point(275, 16)
        Me.btnOpenUpdateLink.Name = "btnOpenUpdateLink"
        Me.btnOpenUpdateLink.Size = New System.Drawing.Size(136, 23)
        Me.btnOpenUpdateLink.TabIndex = 6
        Me.btnOpenUpdateLink.Text = "Aktualizuj"
        Me.btnOpenUpdateLink.UseVisualStyleBackColor = True
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Green
        Me.lblMessage.Location = New System.Drawing.Point(21, 49)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(227, 13)
        Me.lblMessage.TabIndex = 7
        Me.lblMessage.Text = "Dostępna jest aktualizacja oprogramowania"
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(276, 16)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(321, 22)
        Me.ProgressBar.TabIndex = 8
        Me.ProgressBar.Visible = False
        '
        'Aktualizacja
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(609, 356)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.btnOpenUpdateLink)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.txtCurrentVersion)
        Me.Controls.Add(Me.webVersionHistory)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ProgressBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "Aktualizacja"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aktualizacja oprogramowania"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents webVersionHistory As System.Windows.Forms.WebBrowser
    Friend WithEvents txtCurrentVersion As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnOpenUpdateLink As System.Windows.Forms.Button
    Friend WithEvents lblMessage As Label
    Friend WithEvents ProgressBar As ProgressBar
End Class
End Namespace
