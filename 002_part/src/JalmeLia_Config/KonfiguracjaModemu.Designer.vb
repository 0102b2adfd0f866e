Namespace JalmeLia_Config
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KonfiguracjaModemu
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KonfiguracjaModemu))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.selCOMM = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPIN = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnTest = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblCSQText = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblSMSCenterText = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblPINText = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblNumberText = New System.Windows.Forms.Label()
        Me.lblIMEIText = New System.Windows.Forms.Label()
        Me.lblSNtext = New System.Windows.Forms.Label()
        Me.lblModelText = New System.Windows.Forms.Label()
        Me.lblManufacturerText = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnDiscover = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.selSMSCenter = New System.Windows.Forms.ComboBox()
        Me.btnScanPorts = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 86)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Lokalizacja"
        '
        'selCOMM
        '
        Me.selCOMM.FormattingEnabled = True
        Me.selCOMM.Location = New System.Drawing.Point(137, 83)
        Me.selCOMM.Name = "selCOMM"
        Me.selCOMM.Size = New System.Drawing.Size(94, 21)
        Me.selCOMM.Sorted = True
        Me.selCOMM.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 157)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Producent urządzenia"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(13, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(343, 37)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Wprowadź poprawną lokalizację i PIN, wybierz producenta urządzenia. PIN używany je" &
    "st do komunikacji z modemem GSM (tylko do połączenia aktywuje i odblokowuje karte" &
    " SIM).  UWAGA: Przy błędnym PINie modem blokuje się (SIM) i wymaga odblokowania " &
    "kodem PUK."
        '
        'txtPIN
        '
        Me.txtPIN.Location = New System.Drawing.Point(137, 118)
        Me.txtPIN.Name = "txtPIN"
        Me.txtPIN.Size = New System.Drawing.Size(94, 20)
        Me.txtPIN.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(26, 121)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "PIN SIM"
        '
        'btnTest
        '
        Me.btnTest.Location = New System.Drawing.Point(173, 244)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(120, 23)
        Me.btnTest.TabIndex = 7
        Me.btnTest.Text = "Testuj połączenie"
        Me.btnTest.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(82, 244)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(73, 23)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "Zapisz"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblCSQText)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.lblSMSCenterText)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.lblPINText)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.lblNumberText)
        Me.GroupBox1.Controls.Add(Me.lblIMEIText)
        Me.GroupBox1.Controls.Add(Me.lblSNtext)
        Me.GroupBox1.Controls.Add(Me.lblModelText)
        Me.GroupBox1.Controls.Add(Me.lblManufacturerText)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Location = New System.Drawing.Point(362, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(299, 247)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Szczegóły modemu GSM"
        '
        'lblCSQText
        '
        Me.lblCSQText.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCSQText.Location = New System.Drawing.Point(116, 216)
        Me.lblCSQText.Name = "lblCSQText"
        Me.lblCSQText.Size = New System.Drawing.Size(166, 13)
        Me.lblCSQText.TabIndex = 27
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(16, 216)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(67, 13)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "Jakość sygnału"
        '
        'lblSMSCenterText
        '
        Me.lblSMSCenterText.AutoEllipsis = True
        Me.lblSMSCenterText.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSMSCenterText.Location = New System.Drawing.Point(116, 189)
        Me.lblSMSCenterText.Name = "lblSMSCenterText"
        Me.lblSMSCenterText.Size = New System.Drawing.Size(166, 13)
        Me.lblSMSCenterText.TabIndex = 25
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(16, 189)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 13)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Centrum SMS"
        '
        'lblPINText
        '
        Me.lblPINText.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPINText.Location = New System.Drawing.Point(116, 163)
        Me.lblPINText.Name = "lblPINText"
        Me.lblPINText.Size = New System.Drawing.Size(166, 13)
        Me.lblPINText.TabIndex = 23
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(16, 163)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 13)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Numer PIN"
        '
        'lblNumberText
        '
        Me.lblNumberText.AutoEllipsis = True
        Me.lblNumberText.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNumberText.Location = New System.Drawing.Point(116, 136)
        Me.lblNumberText.Name = "lblNumberText"
        Me.lblNumberText.Size = New System.Drawing.Size(166, 13)
        Me.lblNumberText.TabIndex = 21
        '
        'lblIMEIText
        '
        Me.lblIMEIText.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblIMEIText.Location = New System.Drawing.Point(116, 110)
        Me.lblIMEIText.Name = "lblIMEIText"
        Me.lblIMEIText.Size = New System.Drawing.Size(166, 13)
        Me.lblIMEIText.TabIndex = 19
        '
        'lblSNtext
        '
        Me.lblSNtext.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSNtext.Location = New System.Drawing.Point(116, 84)
        Me.lblSNtext.Name = "lblSNtext"
        Me.lblSNtext.Size = New System.Drawing.Size(166, 13)
        Me.lblSNtext.TabIndex = 18
        '
        'lblModelText
        '
        Me.lblModelText.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblModelText.Location = New System.Drawing.Point(116, 58)
        Me.lblModelText.Name = "lblModelText"
        Me.lblModelText.Size = New System.Drawing.Size(166, 13)
        Me.lblModelText.TabIndex = 17
        '
        'lblManufacturerText
        '
        Me.lblManufacturerText.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblManufacturerText.Location = New System.Drawing.Point(116, 31)
        Me.lblManufacturerText.Name = "lblManufacturerText"
        Me.lblManufacturerText.Size = New System.Drawing.Size(166, 13)
        Me.lblManufacturerText.TabIndex = 16
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 136)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Numer"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 110)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "IMEI"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 84)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Numer seryjny SN"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(16, 58)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Model"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(16, 31)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 13)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Producent"
        '
        'btnDiscover
        '
        Me.btnDiscover.Location = New System.Drawing.Point(237, 81)
        Me.btnDiscover.Name = "btnDiscover"
        Me.btnDiscover.Size = New System.Drawing.Size(98, 23)
        Me.btnDiscover.TabIndex = 12
        Me.btnDiscover.Text = "Wykryj"
        Me.btnDiscover.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label10.Location = New System.Drawing.Point(135, 181)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(222, 54)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Jeżeli inna niż domyślna, to wprowadź powyżej numer Twojego centrum sms:                " &
    "                                                   " &
    "                                +48 796 000 028"
        '
        'selSMSCenter
        '
        Me.selSMSCenter.FormattingEnabled = True
        Me.selSMSCenter.Location = New System.Drawing.Point(137, 153)
        Me.selSMSCenter.Name = "selSMSCenter"
        Me.selSMSCenter.Size = New System.Drawing.Size(198, 21)
        Me.selSMSCenter.TabIndex = 22
        '
        'btnScanPorts
        '
        Me.btnScanPorts.Location = New System.Drawing.Point(137, 51)
        Me.btnScanPorts.Name = "btnScanPorts"
        Me.btnScanPorts.Size = New System.Drawing.Size(198, 23)
        Me.btnScanPorts.TabIndex = 23
        Me.btnScanPorts.Text = "Skanuj porty"
        Me.btnScanPorts.UseVisualStyleBackColor = True
        '
        'k
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(677, 286)
        Me.Controls.Add(Me.btnScanPorts)
        Me.Controls.Add(Me.selSMSCenter)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.btnDiscover)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnTest)
        Me.Controls.Add(Me.txtPIN)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.selCOMM)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "k"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Konfiguracja modemu GSM"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents selCOMM As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents txtPIN As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents btnTest As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lblCSQText As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents lblSMSCenterText As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents lblPINText As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents lblNumberText As Label
    Friend WithEvents lblIMEIText As Label
    Friend WithEvents lblSNtext As Label
    Friend WithEvents lblModelText As Label
    Friend WithEvents lblManufacturerText As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents btnDiscover As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents selSMSCenter As ComboBox
    Friend WithEvents btnScanPorts As Button
End Class
End Namespace
