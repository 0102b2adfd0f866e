Namespace JalmeLia_Config
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Config
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Config))
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.selSmsSender = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtSmsPassword = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtSmsUsername = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtApiURL = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(327, 177)
        Me.LinkLabel1.Name = Global.My.Resources.Resources_ConfigForm.LinkLabel1.Name
        Me.LinkLabel1.Size = New System.Drawing.Size(69, 13)
        Me.LinkLabel1.TabIndex = 26
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = Global.My.Resources.Resources_ConfigForm.LinkLabel1.Text
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(77, 177)
        Me.Label22.Name = Global.My.Resources.Resources_ConfigForm.Label22.Name
        Me.Label22.Size = New System.Drawing.Size(254, 13)
        Me.Label22.TabIndex = 25
        Me.Label22.Text = Global.My.Resources.Resources_ConfigForm.Label22.Text
        '
        'selSmsSender
        '
        Me.selSmsSender.FormattingEnabled = True
        Me.selSmsSender.Location = New System.Drawing.Point(160, 130)
        Me.selSmsSender.Name = Global.My.Resources.Resources_ConfigForm.selSmsSender.Name
        Me.selSmsSender.Size = New System.Drawing.Size(287, 21)
        Me.selSmsSender.TabIndex = 24
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(29, 98)
        Me.Label12.Name = Global.My.Resources.Resources_ConfigForm.Label12.Name
        Me.Label12.Size = New System.Drawing.Size(103, 13)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = Global.My.Resources.Resources_ConfigForm.Label12.Text
        '
        'txtSmsPassword
        '
        Me.txtSmsPassword.Location = New System.Drawing.Point(160, 95)
        Me.txtSmsPassword.Name = Global.My.Resources.Resources_ConfigForm.txtSmsPassword.Name
        Me.txtSmsPassword.PasswordChar = "*"c
        Me.txtSmsPassword.Size = New System.Drawing.Size(287, 20)
        Me.txtSmsPassword.TabIndex = 21
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(29, 63)
        Me.Label20.Name = Global.My.Resources.Resources_ConfigForm.Label20.Name
        Me.Label20.Size = New System.Drawing.Size(102, 13)
        Me.Label20.TabIndex = 22
        Me.Label20.Text = Global.My.Resources.Resources_ConfigForm.Label20.Text
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(29, 133)
        Me.Label21.Name = Global.My.Resources.Resources_ConfigForm.Label21.Name
        Me.Label21.Size = New System.Drawing.Size(74, 13)
        Me.Label21.TabIndex = 20
        Me.Label21.Text = Global.My.Resources.Resources_ConfigForm.Label21.Text
        '
        'txtSmsUsername
        '
        Me.txtSmsUsername.Location = New System.Drawing.Point(160, 60)
        Me.txtSmsUsername.Name = Global.My.Resources.Resources_ConfigForm.txtSmsUsername.Name
        Me.txtSmsUsername.Size = New System.Drawing.Size(287, 20)
        Me.txtSmsUsername.TabIndex = 19
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(160, 217)
        Me.btnSave.Name = Global.My.Resources.Resources_ConfigForm.btnSave.Name
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 27
        Me.btnSave.Text = Global.My.Resources.Resources_ConfigForm.btnSave.Text
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(29, 26)
        Me.Label1.Name = Global.My.Resources.Resources_ConfigForm.Label1.Name
        Me.Label1.Size = New System.Drawing.Size(88, 13)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = Global.My.Resources.Resources_ConfigForm.Label1.Text
        '
        'txtApiURL
        '
        Me.txtApiURL.Location = New System.Drawing.Point(160, 23)
        Me.txtApiURL.Name = Global.My.Resources.Resources_ConfigForm.txtApiURL.Name
        Me.txtApiURL.Size = New System.Drawing.Size(287, 20)
        Me.txtApiURL.TabIndex = 28
        Me.txtApiURL.Text = Global.My.Resources.Resources_ConfigForm.txtApiURL.Text
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(253, 217)
        Me.btnCancel.Name = Global.My.Resources.Resources_ConfigForm.btnCancel.Name
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 30
        Me.btnCancel.Text = Global.My.Resources.Resources_ConfigForm.btnCancel.Text
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Config
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(490, 263)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtApiURL)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.selSmsSender)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtSmsPassword)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtSmsUsername)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = Global.My.Resources.Resources_ConfigForm.Config.Name
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Global.My.Resources.Resources_ConfigForm.Config.Text
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents selSmsSender As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtSmsPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtSmsUsername As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtApiURL As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
End Namespace
