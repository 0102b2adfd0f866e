Namespace Konfigurator
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LicenseForm
    Inherits System.Windows.Forms.Form

    'Formularzesetzung überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LicenseForm))
        Me.richLicenseText = New System.Windows.Forms.RichTextBox()
        Me.txtLicenseStatus = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.btnActivate = New System.Windows.Forms.Button()
        Me.txtLicenseKey = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtLicenseNIP = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtLicenseHolder = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblKontakt2 = New System.Windows.Forms.Label()
        Me.lblKontakt3 = New System.Windows.Forms.LinkLabel()
        Me.btnDeactivate = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'richLicenseText
        '
        Me.richLicenseText.BackColor = System.Drawing.SystemColors.ControlLight
        Me.richLicenseText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.richLicenseText.Location = New System.Drawing.Point(398, 12)
        Me.richLicenseText.Name = "뎍뎼"
        Me.richLicenseText.ReadOnly = True
        Me.richLicenseText.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.richLicenseText.Size = New System.Drawing.Size(502, 470)
        Me.richLicenseText.TabIndex = 25
        Me.richLicenseText.Text = "땸덹딵돋똔덀잩덨똑뎄땸덹딵돂똔뎏잩땸덹딵돂똔뎏잩안뎏잊뎏땸뎈땸덹딵돋똏뎕허혁뎏잩뎏뎧안돋뎧땸뎈땸덹" &
    "딵돋똏뎕드뎏잩뎏뎧안돉뎧땸뎈땸덹딵돋똓뎕적뎗잩땸덹딵돂똔뎏잩땸덹딵돁똏뎕Produkt뎯뎸딵돂똔뎗덆땸안잩뎏뎧안돈뎧땸뎈땸덹딵돂똔뎏잩안Konfigurator땸뎈땸" &
    "덹딵돂똔뎏잩땸덹딵돁똏뎕중뎝Muster뎯덆땸안잩덷덮땸뎈땸덹딵돂똔뎏잩안덷덣땸뎈땸덹딵돂똔뎏잩땸덹딵돁똏뎕Konfigurator땸뎈땸안덷덴땸뎈땸덹딵돂똔" &
    "덏잩땸덹딵돁똏뎕CNC뎯뎗덆땸안잩덷덣땸뎈땸안덷덴땸뎈땸덹딵돂똔덏잩땸덹딵돁똏뎕Kontakt뎯덆땸안잩뎏잩땸덹딵돁똏뎕Beispiel뎯뎏잩땸덹딵돈똆뎯덳" &
    "돤뎴뎦뎕뎵잩땸덹딵돂똔뎏잩땸덹딵돂똔뎏잩땸덹딵돂똔뎏잩뎏잩뎏잩땸덹딵돑똏뎕Partner땸안뎏잩덷뎷땸뎈뎰땸뎈땸덹딵돂똔뎏잩땸덹딵돂똔뎏잩땸덹딵돂똔뎏" &
    "잩뎏잩땸덹딵돋똎뎯뎯뎯잩땸덹딵돋똎뎯뎯뎯잩땸덹딵돋똎뎯뎯뎯잩땸덹딵돂똔뎏잩땸덹딵돂똔뎏잩땸덹딵돂똔뎏잩땸덹딵돃똏뎕Max땸안Mustermann뎈" &
    "뎰땸뎈땸안덷덣땸뎈뎰땸덹딵돂똔뎏잩땸덹딵돂똔뎏잩땸덹딵돂똔뎏잩땸덹딵돃똏뎕Musterstadt땸안땸덹딵돁똏뎕Beispielort땸뎈뎰땸뎈땸덹딵돂똔뎏잩땸덹딵돂똔뎏잩땸덹딵" &
    "돂똔뎏잩땸덹딵돃똏뎕Polska땸안땸덹딵돈똆뎯덳돤뎴뎦뎕뎵잩땸덹딵돂똔뎏잩땸덹딵돂똔뎏잩땸덹딵돂똔뎏잩뎏잩뎏잩땸덹딵돑똏뎕Tipp땸안뎏잩Bezahlen뎬땸뎈뎰땸뎈땸덹딵돂똔뎏" &
    "잩땸덹딵돂똔뎏잩땸덹딵돂똔뎏잩뎏잩땸덹딵돋똎뎯뎯뎯잩땸덹딵돋똎뎯뎯뎯잩땸덹딵돋똎뎯뎯뎯잩땸덹딵돂똔뎏잩땸덹딵돂똔뎏잩땸덹딵돂똔뎏잩땸덹딵돃똏뎕Erika" &
    "땸안Muster뎈뎰땸뎈땸덹딵돂똔뎏잩땸덹딵돂똔뎏잩땸덹딵돂똔뎏잩땸덹딵돃똏뎕DE00000000倮글믺ﰝدignatu" &
    "rbildentprecht돿땸덹딵돁똏뎕kontakt뎯firma.example땸뎈뎰땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈뎰땸땸덹딵돁똏뎕allgemeine땸안뎏땸뎈뎰땸뎈땸땸뎈" &
    "땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈땸뎈뎰"
        '
        'txtLicenseStatus
        '
        Me.txtLicenseStatus.Location = New System.Drawing.Point(113, 116)
        Me.txtLicenseStatus.Name = "뎮돈"
        Me.txtLicenseStatus.ReadOnly = True
        Me.txtLicenseStatus.Size = New System.Drawing.Size(254, 20)
        Me.txtLicenseStatus.TabIndex = 24
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(25, 119)
        Me.Label23.Name = "덷딵돂"
        Me.Label23.Size = New System.Drawing.Size(72, 13)
        Me.Label23.TabIndex = 23
        Me.Label23.Text = "GELTUNGSBIS:"
        '
        'btnActivate
        '
        Me.btnActivate.Location = New System.Drawing.Point(113, 257)
        Me.btnActivate.Name = "덡돂"
        Me.btnActivate.Size = New System.Drawing.Size(75, 23)
        Me.btnActivate.TabIndex = 22
        Me.btnActivate.Text = "ÄNDERNäåμ¶תּ"
        Me.btnActivate.UseVisualStyleBackColor = True
        '
        'txtLicenseKey
        '
        Me.txtLicenseKey.Location = New System.Drawing.Point(113, 222)
        Me.txtLicenseKey.Name = "뎻뎶"
        Me.txtLicenseKey.Size = New System.Drawing.Size(254, 20)
        Me.txtLicenseKey.TabIndex = 1
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(25, 225)
        Me.Label22.Name = "돉덵"
        Me.Label22.Size = New System.Drawing.Size(82, 13)
        Me.Label22.TabIndex = 20
        Me.Label22.Text = "LIZENZ-KEY:"
        '
        'txtLicenseNIP
        '
        Me.txtLicenseNIP.Location = New System.Drawing.Point(113, 187)
        Me.txtLicenseNIP.Name = "뎱덨"
        Me.txtLicenseNIP.ReadOnly = True
        Me.txtLicenseNIP.Size = New System.Drawing.Size(254, 20)
        Me.txtLicenseNIP.TabIndex = 19
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(25, 190)
        Me.Label21.Name = "돈뎮"
        Me.Label21.Size = New System.Drawing.Size(25, 13)
        Me.Label21.TabIndex = 18
        Me.Label21.Text = "NIP:"
        '
        'txtLicenseHolder
        '
        Me.txtLicenseHolder.Location = New System.Drawing.Point(113, 152)
        Me.txtLicenseHolder.Name = "뎾덹"
        Me.txtLicenseHolder.ReadOnly = True
        Me.txtLicenseHolder.Size = New System.Drawing.Size(254, 20)
        Me.txtLicenseHolder.TabIndex = 17
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(25, 155)
        Me.Label20.Name = "뎦돃"
        Me.Label20.Size = New System.Drawing.Size(64, 13)
        Me.Label20.TabIndex = 16
        Me.Label20.Text = "LIZENZIERT"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(15, 57)
        Me.Label19.Name = "뎐돉"
        Me.Label19.Size = New System.Drawing.Size(216, 13)
        Me.Label19.TabIndex = 15
        Me.Label19.Text = "Muster마림Jan마림-마림Generalvertretung"
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Location = New System.Drawing.Point(15, 39)
        Me.lblVersion.Name = "뎶덨"
        Me.lblVersion.Size = New System.Drawing.Size(58, 13)
        Me.lblVersion.TabIndex = 14
        Me.lblVersion.Text = "RECHT"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label17.Location = New System.Drawing.Point(14, 12)
        Me.Label17.Name = "돋돊"
        Me.Label17.Size = New System.Drawing.Size(114, 20)
        Me.Label17.TabIndex = 13
        Me.Label17.Text = "Lizenz내용"
        '
        'lblKontakt2
        '
        Me.lblKontakt2.AutoSize = True
        Me.lblKontakt2.Location = New System.Drawing.Point(34, 416)
        Me.lblKontakt2.Name = "덨유덝"
        Me.lblKontakt2.Size = New System.Drawing.Size(87, 13)
        Me.lblKontakt2.TabIndex = 27
        Me.lblKontakt2.Text = "WEBSITEμ~ﭟ"
        '
        'lblKontakt3
        '
        Me.lblKontakt3.AutoSize = True
        Me.lblKontakt3.Location = New System.Drawing.Point(34, 431)
        Me.lblKontakt3.Name = "뎚ﭚ"
        Me.lblKontakt3.Size = New System.Drawing.Size(103, 13)
        Me.lblKontakt3.TabIndex = 28
        Me.lblKontakt3.TabStop = True
        Me.lblKontakt3.Text = "www.firma.example"
        '
        'btnDeactivate
        '
        Me.btnDeactivate.Enabled = False
        Me.btnDeactivate.Location = New System.Drawing.Point(203, 257)
        Me.btnDeactivate.Name = "뎠뎫"
        Me.btnDeactivate.Size = New System.Drawing.Size(102, 23)
        Me.btnDeactivate.TabIndex = 29
        Me.btnDeactivate.Text = "DEAKTIVIEREN"
        Me.btnDeactivate.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(34, 358)
        Me.LinkLabel1.Name = "뎼덩"
        Me.LinkLabel1.Size = New System.Drawing.Size(121, 13)
        Me.LinkLabel1.TabIndex = 37
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.programme.example"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 332)
        Me.Label1.Name = "뎣뎶"
        Me.Label1.Size = New System.Drawing.Size(353, 13)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Vielen Dank für das Vertrauen und den Einkauf in Polen!"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(25, 387)
        Me.Label2.Name = "뎸뎺"
        Me.Label2.Size = New System.Drawing.Size(238, 13)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Alle unsere Programme finden Sie auch auf:"
        '
        'LicenseForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ClientSize = New System.Drawing.Size(914, 495)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnDeactivate)
        Me.Controls.Add(Me.lblKontakt3)
        Me.Controls.Add(Me.lblKontakt2)
        Me.Controls.Add(Me.richLicenseText)
        Me.Controls.Add(Me.txtLicenseStatus)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.btnActivate)
        Me.Controls.Add(Me.txtLicenseKey)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtLicenseNIP)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtLicenseHolder)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.Label17)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("뎢.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "뎢돳"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MUSTER-KONFIGURATOR일"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents richLicenseText As System.Windows.Forms.RichTextBox
    Friend WithEvents txtLicenseStatus As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents btnActivate As System.Windows.Forms.Button
    Friend WithEvents txtLicenseKey As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtLicenseNIP As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtLicenseHolder As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblKontakt2 As System.Windows.Forms.Label
    Friend WithEvents lblKontakt3 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnDeactivate As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
End Namespace
