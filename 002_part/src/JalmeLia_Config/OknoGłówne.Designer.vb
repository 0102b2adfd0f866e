Namespace JalmeLia_Config
Partial Class OknoGłówne
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
   Private Sub InitializeComponent()
      Me.components = New System.ComponentModel.Container()
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OknoGłówne))
      Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
      Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
      Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
      Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
      Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
      Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
      Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
      Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
      Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
      Dim checkBoxProperties4 As PresentationControls.CheckBoxProperties = New PresentationControls.CheckBoxProperties()
      Dim checkBoxProperties5 As PresentationControls.CheckBoxProperties = New PresentationControls.CheckBoxProperties()
      Dim checkBoxProperties6 As PresentationControls.CheckBoxProperties = New PresentationControls.CheckBoxProperties()
      Me.tc = New System.Windows.Forms.TabControl()
      Me.t1 = New System.Windows.Forms.TabPage()
      Me.b_Logout = New System.Windows.Forms.Button()
      Me.tb_Staff = New System.Windows.Forms.TextBox()
      Me.l_Staff = New System.Windows.Forms.Label()
      Me.n_Hour = New System.Windows.Forms.NumericUpDown()
      Me.n_Date2 = New System.Windows.Forms.NumericUpDown()
      Me.l_Event = New System.Windows.Forms.Label()
      Me.d_Date2 = New System.Windows.Forms.DateTimePicker()
      Me.d_Date1 = New System.Windows.Forms.DateTimePicker()
      Me.l_Date = New System.Windows.Forms.Label()
      Me.cb_Period = New System.Windows.Forms.ComboBox()
      Me.l_Period = New System.Windows.Forms.Label()
      Me.p_Zapisz = New System.Windows.Forms.Panel()
      Me.b_SaveList = New SplitButton.SplitButton()
      Me.cms_LNew = New System.Windows.Forms.ContextMenuStrip(Me.components)
      Me.tsmi_LNew = New System.Windows.Forms.ToolStripMenuItem()
      Me.tsmi_LSaveTo = New System.Windows.Forms.ToolStripMenuItem()
      Me.tsmi_LSaveAs = New System.Windows.Forms.ToolStripMenuItem()
      Me.tsmi_LSave = New System.Windows.Forms.ToolStripMenuItem()
      Me.b_ExportRtf = New System.Windows.Forms.Button()
      Me.b_ExportPdf = New System.Windows.Forms.Button()
      Me.l_Description = New System.Windows.Forms.Label()
      Me.dgv_L2 = New System.Windows.Forms.DataGridView()
      Me.dgvcb_LRemove = New System.Windows.Forms.DataGridViewCheckBoxColumn()
      Me.dgvtb_LId = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.dgvtb_LClass = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.dgvtb_LStudents = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.dgvtb_LDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.dgvtb_LTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.dgvtb_LAura = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.dgvtb_LTaskCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.dgvtb_LCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.dgvtb_Sign = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.dgvtb_LTeacher = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.dgvtb_LTeachers = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.dgvtb_LSubject = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.dgvtb_LClasses = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.dgvtb_Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.cms_List2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
      Me.tsmi_ListRemoveRow = New System.Windows.Forms.ToolStripMenuItem()
      Me.separator2 = New System.Windows.Forms.ToolStripSeparator()
      Me.tsmi_L2MarkThisDayTo = New System.Windows.Forms.ToolStripMenuItem()
      Me.tsmi_L2MarkThisDayFrom = New System.Windows.Forms.ToolStripMenuItem()
      Me.tsmi_L2MarkThisDayAdd = New System.Windows.Forms.ToolStripMenuItem()
      Me.separator9 = New System.Windows.Forms.ToolStripSeparator()
      Me.tsmi_Zaplanuj = New System.Windows.Forms.ToolStripMenuItem()
      Me.tsmi_L3MarkThisDayAdd = New System.Windows.Forms.ToolStripMenuItem()
      Me.t2 = New System.Windows.Forms.TabPage()
      Me.p_Lekcja24 = New System.Windows.Forms.Panel()
      Me.b_History = New System.Windows.Forms.Button()
      Me.b_Podziel = New System.Windows.Forms.Button()
      Me.b_NewLesson = New System.Windows.Forms.Button()
      Me.b_RemoveLesson = New System.Windows.Forms.Button()
      Me.tb_Subject = New System.Windows.Forms.TextBox()
      Me.l_Subject = New System.Windows.Forms.Label()
      Me.b_RemoveAll = New System.Windows.Forms.Button()
      Me.cb_Teacher = New System.Windows.Forms.ComboBox()
      Me.l_Teacher = New System.Windows.Forms.Label()
      Me.dtp_Date2 = New System.Windows.Forms.DateTimePicker()
      Me.l_Date2 = New System.Windows.Forms.Label()
      Me.dtp_Date1 = New System.Windows.Forms.DateTimePicker()
      Me.l_Date1 = New System.Windows.Forms.Label()
      Me.l_History = New System.Windows.Forms.Label()
      Me.dgv_L24 = New System.Windows.Forms.DataGridView()
      Me.dgvtb_L24Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.dgvtb_L24Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.dgvtb_L24AddedBy = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.dgvtb_L24Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.dgvtb_L24FullText = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.dgvtb_L24Classes = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.dgvtb_L24Hours = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.dgvtb_L24Teacher = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.dgvtb_L24Teachers = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.dgvtb_L24Subject = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.t3 = New System.Windows.Forms.TabPage()
      Me.p_Przesuniecia = New System.Windows.Forms.Panel()
      Me.gb_Rcp = New System.Windows.Forms.GroupBox()
      Me.b_Rcp_Load = New System.Windows.Forms.Button()
      Me.b_Rcp_Save = New System.Windows.Forms.Button()
      Me.b_Rcp_Add = New System.Windows.Forms.Button()
      Me.b_Rcp_Remove = New System.Windows.Forms.Button()
      Me.b_Start = New System.Windows.Forms.Button()
      Me.b_Cancel = New System.Windows.Forms.Button()
      Me.gb_Kandydaci = New System.Windows.Forms.GroupBox()
      Me.b_Code = New System.Windows.Forms.Label()
      Me.b_Code2 = New System.Windows.Forms.ComboBox()
      Me.b_Save = New System.Windows.Forms.CheckBox()
      Me.cbc_OPorzadke = New PresentationControls.CheckBoxComboBox()
      Me.cbc_Oprzedmioty = New PresentationControls.CheckBoxComboBox()
      Me.tb_OPrzedmiot = New System.Windows.Forms.TextBox()
      Me.cbc_OPrzydzial = New PresentationControls.CheckBoxComboBox()
      Me.l_O2 = New System.Windows.Forms.Label()
      Me.l_RowID = New System.Windows.Forms.Label()
      Me.l_O3 = New System.Windows.Forms.Label()
      Me.tb_ODrugieGrupy = New System.Windows.Forms.TextBox()
      Me.l_OPrzydzial = New System.Windows.Forms.Label()
      Me.l_ORoznicaMinut = New System.Windows.Forms.Label()
      Me.l_OKryteria = New System.Windows.Forms.Label()
      Me.l_OZakres = New System.Windows.Forms.Label()
      Me.cb_OKlasa = New System.Windows.Forms.ComboBox()
      Me.l_OKlasa = New System.Windows.Forms.Label()
      Me.l_O16x16 = New System.Windows.Forms.Label()
      Me.cb_OId = New System.Windows.Forms.ComboBox()
      Me.l_OId = New System.Windows.Forms.Label()
      Me.tb_OKod = New System.Windows.Forms.ComboBox()
      Me.l_OKod = New System.Windows.Forms.Label()
      Me.tb_OPrzenies = New System.Windows.Forms.Label()
      Me.cb_ODnia = New System.Windows.Forms.ComboBox()
      Me.l_LZakres = New System.Windows.Forms.Label()
      Me.l_Sal = New System.Windows.Forms.Label()
      Me.cb_Przedmiot = New System.Windows.Forms.ComboBox()
      Me.l_Data = New System.Windows.Forms.Label()
      Me.tb_Kod = New System.Windows.Forms.TextBox()
      Me.l_Kod = New System.Windows.Forms.Label()
      Me.tb_Nauczyciel = New System.Windows.Forms.TextBox()
      Me.l_RCP = New System.Windows.Forms.Label()
      Me.tb_RCPNazwa = New System.Windows.Forms.TextBox()
      Me.ls_Linie = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
      Me.ls_Linia1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
      Me.ls_Linia2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
      Me.ls_Linia4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
      Me.ls_Linia3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
      Me.gb_Ogranicz = New System.Windows.Forms.GroupBox()
      Me.cb_LZakres = New System.Windows.Forms.ComboBox()
      Me.l_OLZakres = New System.Windows.Forms.Label()
      Me.cb_OLRozmiar = New System.Windows.Forms.CheckBox()
      Me.n_OLRozmiar = New System.Windows.Forms.NumericUpDown()
      Me.l_OLRozmiar = New System.Windows.Forms.Label()
      Me.n_OLPrzydzial = New System.Windows.Forms.NumericUpDown()
      Me.cb_OLPrzydzial = New System.Windows.Forms.CheckBox()
      Me.n_OLPorzadek = New System.Windows.Forms.NumericUpDown()
      Me.cb_OLPorzadek = New System.Windows.Forms.CheckBox()
      Me.n_OLPrzenies = New System.Windows.Forms.NumericUpDown()
      Me.cb_OL5d = New System.Windows.Forms.ComboBox()
      Me.cb_OLPrzenys = New System.Windows.Forms.CheckBox()
      Me.n_OLPrzedmioty = New System.Windows.Forms.NumericUpDown()
      Me.cb_OLPrzedmioty = New System.Windows.Forms.ComboBox()
      Me.l_OLPrzenies = New System.Windows.Forms.Label()
      Me.l_OLPorzadek = New System.Windows.Forms.Label()
      Me.l_OLPrzedmioty = New System.Windows.Forms.Label()
      Me.l_OLPrzydzial = New System.Windows.Forms.Label()
      Me.cb_OLPrzydzial2 = New System.Windows.Forms.CheckBox()
      Me.l_OLPrzydzial2 = New System.Windows.Forms.Label()
      Me.tb_OLPrzydzial2 = New System.Windows.Forms.TextBox()
      Me.t4 = New System.Windows.Forms.TabPage()
      Me.b_ClearWB = New System.Windows.Forms.Button()
      Me.l_wbDescription = New System.Windows.Forms.Label()
      Me.tb_WbDescr = New System.Windows.Forms.TextBox()
      Me.l_wbDate1 = New System.Windows.Forms.Label()
      Me.b_RemoveWb = New System.Windows.Forms.Button()
      Me.cb_wbRemoveAdd = New System.Windows.Forms.Label()
      Me.l_wbRemoveAdd = New System.Windows.Forms.ComboBox()
      Me.dtp_wbDate2 = New System.Windows.Forms.ComboBox()
      Me.l_wbDate2 = New System.Windows.Forms.Label()
      Me.dgv_Wb = New WinHtmlEditor.HtmlEditor()
      Me.t_odb = New System.Windows.Forms.TabPage()
      Me.p_RCP_delegacje = New System.Windows.Forms.Panel()
      Me.b_Rcp_God = New System.Windows.Forms.Button()
      Me.b_Rcp_Test = New System.Windows.Forms.Button()
      Me.tb_RcpLog = New System.Windows.Forms.TextBox()
      Me.m_M = New System.Windows.Forms.MenuStrip()
      Me.M_Plik = New System.Windows.Forms.ToolStripMenuItem()
      Me.M_NewList = New System.Windows.Forms.ToolStripMenuItem()
      Me.M_SaveList = New System.Windows.Forms.ToolStripSeparator()
      Me.M_Print = New System.Windows.Forms.ToolStripMenuItem()
      Me.M_PrintList = New System.Windows.Forms.ToolStripMenuItem()
      Me.M_PrintMail = New System.Windows.Forms.ToolStripMenuItem()
      Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
      Me.M_PrintMailMore = New System.Windows.Forms.ToolStripMenuItem()
      Me.M_PrintMailRep = New System.Windows.Forms.ToolStripMenuItem()
      Me.M_PrintSave = New System.Windows.Forms.ToolStripMenuItem()
      Me.p_Report = New System.Windows.Forms.Label()
      Me.s_List = New System.ComponentModel.BackgroundWorker()
      Me.s_Rcp = New System.ComponentModel.BackgroundWorker()
      Me.p_Banner = New System.Windows.Forms.Panel()
      Me.b_Settings = New System.Windows.Forms.Button()
      Me.b_Help = New System.Windows.Forms.Button()
      Me.b_About = New System.Windows.Forms.Button()
      Me.l_Program = New System.Windows.Forms.Label()
      Me.l_Prog = New System.Windows.Forms.Label()
      Me.pb_logo = New System.Windows.Forms.PictureBox()
      Me.s_List4 = New System.ComponentModel.BackgroundWorker()
      Me.s_Replac = New System.ComponentModel.BackgroundWorker()
      Me.tmr_List2 = New System.Windows.Forms.Timer(Me.components)
      Me.tt_ToolTip = New System.Windows.Forms.ToolTip(Me.components)
      Me.pf = New FormStatusBar()
      Me.tc.SuspendLayout()
      Me.t1.SuspendLayout()
      CType(Me.n_Hour, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.n_Date2, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.p_Zapisz.SuspendLayout()
      Me.cms_LNew.SuspendLayout()
      CType(Me.dgv_L2, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.cms_List2.SuspendLayout()
      Me.t2.SuspendLayout()
      Me.p_Lekcja24.SuspendLayout()
      CType(Me.dgv_L24, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.t3.SuspendLayout()
      Me.p_Przesuniecia.SuspendLayout()
      Me.gb_Rcp.SuspendLayout()
      Me.gb_Kandydaci.SuspendLayout()
      Me.gb_Ogranicz.SuspendLayout()
      CType(Me.n_OLRozmiar, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.n_OLPrzydzial, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.n_OLPorzadek, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.n_OLPrzenies, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.n_OLPrzedmioty, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.t4.SuspendLayout()
      Me.t_odb.SuspendLayout()
      Me.p_RCP_delegacje.SuspendLayout()
      Me.m_M.SuspendLayout()
      Me.p_Banner.SuspendLayout()
      CType(Me.pb_logo, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SuspendLayout()
      '
      'tc
      '
      Me.tc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.tc.Controls.Add(Me.t1)
      Me.tc.Controls.Add(Me.t2)
      Me.tc.Controls.Add(Me.t3)
      Me.tc.Controls.Add(Me.t4)
      Me.tc.Controls.Add(Me.t_odb)
      Me.tc.Location = New System.Drawing.Point(12, 112)
      Me.tc.Name = "tc"
      Me.tc.SelectedIndex = 0
      Me.tc.Size = New System.Drawing.Size(945, 583)
      Me.tc.TabIndex = 0
      '
      't1
      '
      Me.t1.Controls.Add(Me.b_Logout)
      Me.t1.Controls.Add(Me.tb_Staff)
      Me.t1.Controls.Add(Me.l_Staff)
      Me.t1.Controls.Add(Me.n_Hour)
      Me.t1.Controls.Add(Me.n_Date2)
      Me.t1.Controls.Add(Me.l_Event)
      Me.t1.Controls.Add(Me.d_Date2)
      Me.t1.Controls.Add(Me.d_Date1)
      Me.t1.Controls.Add(Me.l_Date)
      Me.t1.Controls.Add(Me.cb_Period)
      Me.t1.Controls.Add(Me.l_Period)
      Me.t1.Controls.Add(Me.p_Zapisz)
      Me.t1.Controls.Add(Me.l_Description)
      Me.t1.Controls.Add(Me.dgv_L2)
      Me.t1.Location = New System.Drawing.Point(4, 22)
      Me.t1.Name = "t1"
      Me.t1.Padding = New System.Windows.Forms.Padding(3)
      Me.t1.Size = New System.Drawing.Size(937, 557)
      Me.t1.TabIndex = 4
      Me.t1.Text = "Lista 2"
      Me.t1.UseVisualStyleBackColor = True
      '
      'b_Logout
      '
      Me.b_Logout.Location = New System.Drawing.Point(488, 6)
      Me.b_Logout.Name = "b_Logout"
      Me.b_Logout.Size = New System.Drawing.Size(75, 49)
      Me.b_Logout.TabIndex = 6
      Me.b_Logout.Text = "Wyloguj"
      Me.b_Logout.UseVisualStyleBackColor = True
      '
      'tb_Staff
      '
      Me.tb_Staff.Location = New System.Drawing.Point(130, 34)
      Me.tb_Staff.Name = "tb_Staff"
      Me.tb_Staff.Size = New System.Drawing.Size(352, 20)
      Me.tb_Staff.TabIndex = 5
      '
      'l_Staff
      '
      Me.l_Staff.AutoSize = True
      Me.l_Staff.Location = New System.Drawing.Point(6, 37)
      Me.l_Staff.Name = "l_Staff"
      Me.l_Staff.Size = New System.Drawing.Size(118, 13)
      Me.l_Staff.TabIndex = 23
      Me.l_Staff.Text = "Załoganci/nauczyciele"
      '
      'n_Hour
      '
      Me.n_Hour.Location = New System.Drawing.Point(441, 8)
      Me.n_Hour.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
      Me.n_Hour.Name = "n_Hour"
      Me.n_Hour.Size = New System.Drawing.Size(41, 20)
      Me.n_Hour.TabIndex = 4
      Me.n_Hour.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      Me.n_Hour.Value = New Decimal(New Integer() {999, 0, 0, 0})
      '
      'n_Date2
      '
      Me.n_Date2.Location = New System.Drawing.Point(376, 8)
      Me.n_Date2.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
      Me.n_Date2.Name = "n_Date2"
      Me.n_Date2.Size = New System.Drawing.Size(41, 20)
      Me.n_Date2.TabIndex = 3
      Me.n_Date2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      Me.n_Date2.Value = New Decimal(New Integer() {999, 0, 0, -2147483648})
      '
      'l_Event
      '
      Me.l_Event.AutoSize = True
      Me.l_Event.Location = New System.Drawing.Point(302, 11)
      Me.l_Event.Name = "l_Event"
      Me.l_Event.Size = New System.Drawing.Size(137, 13)
      Me.l_Event.TabIndex = 20
      Me.l_Event.Text = "Zdarzenia na przedziale:"
      '
      'd_Date2
      '
      Me.d_Date2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
      Me.d_Date2.Location = New System.Drawing.Point(199, 8)
      Me.d_Date2.Name = "d_Date2"
      Me.d_Date2.Size = New System.Drawing.Size(93, 20)
      Me.d_Date2.TabIndex = 2
      Me.d_Date2.Value = New Date(2021, 11, 12, 0, 0, 0, 0)
      '
      'd_Date1
      '
      Me.d_Date1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
      Me.d_Date1.Location = New System.Drawing.Point(88, 8)
      Me.d_Date1.Name = "d_Date1"
      Me.d_Date1.Size = New System.Drawing.Size(93, 20)
      Me.d_Date1.TabIndex = 1
      Me.d_Date1.Value = New Date(2021, 11, 12, 0, 0, 0, 0)
      '
      'l_Date
      '
      Me.l_Date.AutoSize = True
      Me.l_Date.Location = New System.Drawing.Point(6, 11)
      Me.l_Date.Name = "l_Date"
      Me.l_Date.Size = New System.Drawing.Size(194, 13)
      Me.l_Date.TabIndex = 17
      Me.l_Date.Text = "Osoby z zaplanowaną obecnością:"
      '
      'cb_Period
      '
      Me.cb_Period.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.cb_Period.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cb_Period.FormattingEnabled = True
      Me.cb_Period.Items.AddRange(New Object() {"12 hoodc i 12 wcześniej", "12 hoodc i 36 wcześniej", "3 dni wcześniej"})
      Me.cb_Period.Location = New System.Drawing.Point(737, 33)
      Me.cb_Period.Name = "cb_Period"
      Me.cb_Period.Size = New System.Drawing.Size(194, 21)
      Me.cb_Period.TabIndex = 7
      '
      'l_Period
      '
      Me.l_Period.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.l_Period.AutoSize = True
      Me.l_Period.Location = New System.Drawing.Point(734, 11)
      Me.l_Period.Name = "l_Period"
      Me.l_Period.Size = New System.Drawing.Size(108, 13)
      Me.l_Period.TabIndex = 12
      Me.l_Period.Text = "Okres porównawczy"
      '
      'p_Zapisz
      '
      Me.p_Zapisz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
      Me.p_Zapisz.Controls.Add(Me.b_SaveList)
      Me.p_Zapisz.Controls.Add(Me.b_ExportRtf)
      Me.p_Zapisz.Controls.Add(Me.b_ExportPdf)
      Me.p_Zapisz.Location = New System.Drawing.Point(6, 505)
      Me.p_Zapisz.Name = "p_Zapisz"
      Me.p_Zapisz.Size = New System.Drawing.Size(395, 47)
      Me.p_Zapisz.TabIndex = 14
      '
      'b_SaveList
      '
      Me.b_SaveList.Anchor = System.Windows.Forms.AnchorStyles.None
      Me.b_SaveList.ClickedImage = Global.My.Resources.Resources.b_save_white
      Me.b_SaveList.ContextMenuStrip = Me.cms_LNew
      Me.b_SaveList.DisabledImage = Global.My.Resources.Resources.go
      Me.b_SaveList.FocusedImage = Global.My.Resources.Resources.b_save_blue
      Me.b_SaveList.HoverImage = Global.My.Resources.Resources.b_save_blue
      Me.b_SaveList.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.b_SaveList.ImageKey = "b_save_green_c"
      Me.b_SaveList.Location = New System.Drawing.Point(2, 12)
      Me.b_SaveList.Name = "b_SaveList"
      Me.b_SaveList.NormalImage = Global.My.Resources.Resources.b_save_green_c
      Me.b_SaveList.Size = New System.Drawing.Size(134, 23)
      Me.b_SaveList.TabIndex = 9
      Me.b_SaveList.Text = "Zapisz do BZK"
      Me.b_SaveList.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.b_SaveList.UseVisualStyleBackColor = True
      '
      'cms_LNew
      '
      Me.cms_LNew.ImageScalingSize = New System.Drawing.Size(20, 20)
      Me.cms_LNew.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_LNew, Me.tsmi_LSaveTo, Me.tsmi_LSaveAs, Me.tsmi_LSave})
      Me.cms_LNew.Name = "contextMenuStrip1"
      Me.cms_LNew.Size = New System.Drawing.Size(243, 92)
      '
      'tsmi_LNew
      '
      Me.tsmi_LNew.Name = "tsmi_LNew"
      Me.tsmi_LNew.Size = New System.Drawing.Size(242, 22)
      Me.tsmi_LNew.Text = "Nowa się zapisze"
      '
      'tsmi_LSaveTo
      '
      Me.tsmi_LSaveTo.Name = "tsmi_LSaveTo"
      Me.tsmi_LSaveTo.Size = New System.Drawing.Size(242, 22)
      Me.tsmi_LSaveTo.Text = "Zapisz do----------------"
      '
      'tsmi_LSaveAs
      '
      Me.tsmi_LSaveAs.Name = "tsmi_LSaveAs"
      Me.tsmi_LSaveAs.Size = New System.Drawing.Size(242, 22)
      Me.tsmi_LSaveAs.Text = "Zapisz jako..."
      '
      'tsmi_LSave
      '
      Me.tsmi_LSave.Name = "tsmi_LSave"
      Me.tsmi_LSave.Size = New System.Drawing.Size(242, 22)
      Me.tsmi_LSave.Text = "Zapisz *.xlsx"
      '
      'b_ExportRtf
      '
      Me.b_ExportRtf.Anchor = System.Windows.Forms.AnchorStyles.None
      Me.b_ExportRtf.Image = CType(resources.GetObject("b_ExportRtf.Image"), System.Drawing.Image)
      Me.b_ExportRtf.Location = New System.Drawing.Point(267, 12)
      Me.b_ExportRtf.Name = "b_ExportRtf"
      Me.b_ExportRtf.Size = New System.Drawing.Size(27, 23)
      Me.b_ExportRtf.TabIndex = 11
      Me.tt_ToolTip.SetToolTip(Me.b_ExportRtf, "Eksportuj do pliku RTF")
      Me.b_ExportRtf.UseVisualStyleBackColor = True
      '
      'b_ExportPdf
      '
      Me.b_ExportPdf.Anchor = System.Windows.Forms.AnchorStyles.None
      Me.b_ExportPdf.Location = New System.Drawing.Point(142, 12)
      Me.b_ExportPdf.Name = "b_ExportPdf"
      Me.b_ExportPdf.Size = New System.Drawing.Size(119, 23)
      Me.b_ExportPdf.TabIndex = 10
      Me.b_ExportPdf.Text = "Wyślij"
      Me.b_ExportPdf.UseVisualStyleBackColor = True
      '
      'l_Description
      '
      Me.l_Description.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.l_Description.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.l_Description.Location = New System.Drawing.Point(831, 517)
      Me.l_Description.Name = "l_Description"
      Me.l_Description.Size = New System.Drawing.Size(100, 20)
      Me.l_Description.TabIndex = 9
      Me.l_Description.Text = "Lista 2"
      Me.l_Description.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'dgv_L2
      '
      Me.dgv_L2.AllowUserToAddRows = False
      Me.dgv_L2.AllowUserToDeleteRows = False
      Me.dgv_L2.AllowUserToOrderColumns = True
      Me.dgv_L2.AllowUserToResizeRows = False
      Me.dgv_L2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.dgv_L2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
      Me.dgv_L2.BorderStyle = System.Windows.Forms.BorderStyle.None
      DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
      DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
      DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
      DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
      DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
      Me.dgv_L2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
      Me.dgv_L2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
      Me.dgv_L2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvcb_LRemove, Me.dgvtb_LId, Me.dgvtb_LClass, Me.dgvtb_LStudents, Me.dgvtb_LDate, Me.dgvtb_LTime, Me.dgvtb_LAura, Me.dgvtb_LTaskCode, Me.dgvtb_LCode, Me.dgvtb_Sign, Me.dgvtb_LTeacher, Me.dgvtb_LTeachers, Me.dgvtb_LSubject, Me.dgvtb_LClasses, Me.dgvtb_Status})
      DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
      DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
      DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
      DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
      DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
      Me.dgv_L2.DefaultCellStyle = DataGridViewCellStyle2
      Me.dgv_L2.Location = New System.Drawing.Point(6, 61)
      Me.dgv_L2.Name = "dgv_L2"
      DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
      DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
      DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
      DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
      DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
      Me.dgv_L2.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
      Me.dgv_L2.RowHeadersVisible = False
      Me.dgv_L2.RowTemplate.ContextMenuStrip = Me.cms_List2
      Me.dgv_L2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
      Me.dgv_L2.Size = New System.Drawing.Size(925, 438)
      Me.dgv_L2.StandardTab = True
      Me.dgv_L2.TabIndex = 8
      '
      'dgvcb_LRemove
      '
      Me.dgvcb_LRemove.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.dgvcb_LRemove.FalseValue = ""
      Me.dgvcb_LRemove.HeaderText = "RowID"
      Me.dgvcb_LRemove.IndeterminateValue = ""
      Me.dgvcb_LRemove.Name = "dgvcb_LRemove"
      Me.dgvcb_LRemove.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
      Me.dgvcb_LRemove.TrueValue = "X"
      Me.dgvcb_LRemove.Width = 20
      '
      'dgvtb_LId
      '
      Me.dgvtb_LId.DataPropertyName = "Id"
      Me.dgvtb_LId.HeaderText = "Id"
      Me.dgvtb_LId.Name = "dgvtb_LId"
      Me.dgvtb_LId.Visible = False
      '
      'dgvtb_LClass
      '
      Me.dgvtb_LClass.DataPropertyName = "AttendeeLesson"
      Me.dgvtb_LClass.HeaderText = "AttendeeLesson"
      Me.dgvtb_LClass.Name = "dgvtb_LClass"
      '
      'dgvtb_LStudents
      '
      Me.dgvtb_LStudents.DataPropertyName = "AdditionalComposition"
      Me.dgvtb_LStudents.HeaderText = "AdditionalComposition"
      Me.dgvtb_LStudents.Name = "dgvtb_LStudents"
      '
      'dgvtb_LDate
      '
      Me.dgvtb_LDate.DataPropertyName = "Grupa"
      Me.dgvtb_LDate.HeaderText = "Grupa"
      Me.dgvtb_LDate.Name = "dgvtb_LDate"
      '
      'dgvtb_LTime
      '
      Me.dgvtb_LTime.DataPropertyName = "Kod2"
      Me.dgvtb_LTime.HeaderText = "Kod2"
      Me.dgvtb_LTime.Name = "dgvtb_LTime"
      '
      'dgvtb_LAura
      '
      Me.dgvtb_LAura.DataPropertyName = "Aura"
      Me.dgvtb_LAura.HeaderText = "Aura"
      Me.dgvtb_LAura.Name = "dgvtb_LAura"
      '
      'dgvtb_LTaskCode
      '
      Me.dgvtb_LTaskCode.DataPropertyName = "TaskCode"
      Me.dgvtb_LTaskCode.HeaderText = "TaskCode"
      Me.dgvtb_LTaskCode.Name = "dgvtb_LTaskCode"
      '
      'dgvtb_LCode
      '
      Me.dgvtb_LCode.DataPropertyName = ""
      Me.dgvtb_LCode.HeaderText = ""
      Me.dgvtb_LCode.Name = "dgvtb_LCode"
      '
      'dgvtb_Sign
      '
      Me.dgvtb_Sign.DataPropertyName = "Sign"
      Me.dgvtb_Sign.HeaderText = "Sign"
      Me.dgvtb_Sign.Name = "dgvtb_Sign"
      '
      'dgvtb_LTeacher
      '
      Me.dgvtb_LTeacher.DataPropertyName = "Nauczyciel"
      DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
      Me.dgvtb_LTeacher.DefaultCellStyle = DataGridViewCellStyle4
      Me.dgvtb_LTeacher.FillWeight = 95.0!
      Me.dgvtb_LTeacher.HeaderText = "Nauczyciel"
      Me.dgvtb_LTeacher.Name = "dgvtb_LTeacher"
      '
      'dgvtb_LTeachers
      '
      Me.dgvtb_LTeachers.DataPropertyName = "Nauczyciele"
      DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
      Me.dgvtb_LTeachers.DefaultCellStyle = DataGridViewCellStyle5
      Me.dgvtb_LTeachers.FillWeight = 95.0!
      Me.dgvtb_LTeachers.HeaderText = "Nauczyciele"
      Me.dgvtb_LTeachers.Name = "dgvtb_LTeachers"
      '
      'dgvtb_LSubject
      '
      Me.dgvtb_LSubject.DataPropertyName = "Subject"
      DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
      Me.dgvtb_LSubject.DefaultCellStyle = DataGridViewCellStyle6
      Me.dgvtb_LSubject.FillWeight = 50.0!
      Me.dgvtb_LSubject.HeaderText = "Subject"
      Me.dgvtb_LSubject.Name = "dgvtb_LSubject"
      '
      'dgvtb_LClasses
      '
      Me.dgvtb_LClasses.DataPropertyName = "RcpInfo0"
      Me.dgvtb_LClasses.FillWeight = 80.0!
      Me.dgvtb_LClasses.HeaderText = "RcpInfo0"
      Me.dgvtb_LClasses.Name = "dgvtb_LClasses"
      '
      'dgvtb_Status
      '
      Me.dgvtb_Status.DataPropertyName = "RcpInfoJson1"
      Me.dgvtb_Status.FillWeight = 80.0!
      Me.dgvtb_Status.HeaderText = "RcpInfoJson1"
      Me.dgvtb_Status.Name = "dgvtb_Status"
      '
      'cms_List2
      '
      Me.cms_List2.ImageScalingSize = New System.Drawing.Size(20, 20)
      Me.cms_List2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_ListRemoveRow, Me.separator2, Me.tsmi_L2MarkThisDayTo, Me.tsmi_L2MarkThisDayFrom, Me.tsmi_L2MarkThisDayAdd, Me.separator9, Me.tsmi_Zaplanuj, Me.tsmi_L3MarkThisDayAdd})
      Me.cms_List2.Name = "contextMenuStrip1"
      Me.cms_List2.Size = New System.Drawing.Size(243, 148)
      '
      'tsmi_ListRemoveRow
      '
      Me.tsmi_ListRemoveRow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.tsmi_ListRemoveRow.Name = "tsmi_ListRemoveRow"
      Me.tsmi_ListRemoveRow.Size = New System.Drawing.Size(242, 22)
      Me.tsmi_ListRemoveRow.Text = "Usuń"
      '
      'separator2
      '
      Me.separator2.Name = "separator2"
      Me.separator2.Size = New System.Drawing.Size(239, 6)
      '
      'tsmi_L2MarkThisDayTo
      '
      Me.tsmi_L2MarkThisDayTo.Name = "tsmi_L2MarkThisDayTo"
      Me.tsmi_L2MarkThisDayTo.Size = New System.Drawing.Size(242, 22)
      Me.tsmi_L2MarkThisDayTo.Text = "Oznacz dzień -->"
      '
      'tsmi_L2MarkThisDayFrom
      '
      Me.tsmi_L2MarkThisDayFrom.Name = "tsmi_L2MarkThisDayFrom"
      Me.tsmi_L2MarkThisDayFrom.Size = New System.Drawing.Size(242, 22)
      Me.tsmi_L2MarkThisDayFrom.Text = "Zapisz jako..."
      '
      'tsmi_L2MarkThisDayAdd
      '
      Me.tsmi_L2MarkThisDayAdd.Name = "tsmi_L2MarkThisDayAdd"
      Me.tsmi_L2MarkThisDayAdd.Size = New System.Drawing.Size(242, 22)
      Me.tsmi_L2MarkThisDayAdd.Text = "Zapisz *.xlsx"
      '
      'separator9
      '
      Me.separator9.Name = "separator9"
      Me.separator9.Size = New System.Drawing.Size(239, 6)
      '
      'tsmi_Zaplanuj
      '
      Me.tsmi_Zaplanuj.Name = "tsmi_Zaplanuj"
      Me.tsmi_Zaplanuj.Size = New System.Drawing.Size(242, 22)
      Me.tsmi_Zaplanuj.Text = "Zaplanuj"
      '
      'tsmi_L3MarkThisDayAdd
      '
      Me.tsmi_L3MarkThisDayAdd.Name = "tsmi_L3MarkThisDayAdd"
      Me.tsmi_L3MarkThisDayAdd.Size = New System.Drawing.Size(242, 22)
      Me.tsmi_L3MarkThisDayAdd.Text = "Zgłoszenie"
      '
      't2
      '
      Me.t2.Controls.Add(Me.p_Lekcja24)
      Me.t2.Controls.Add(Me.tb_Subject)
      Me.t2.Controls.Add(Me.l_Subject)
      Me.t2.Controls.Add(Me.b_RemoveAll)
      Me.t2.Controls.Add(Me.cb_Teacher)
      Me.t2.Controls.Add(Me.l_Teacher)
      Me.t2.Controls.Add(Me.dtp_Date2)
      Me.t2.Controls.Add(Me.l_Date2)
      Me.t2.Controls.Add(Me.dtp_Date1)
      Me.t2.Controls.Add(Me.l_Date1)
      Me.t2.Controls.Add(Me.l_History)
      Me.t2.Controls.Add(Me.dgv_L24)
      Me.t2.Location = New System.Drawing.Point(4, 22)
      Me.t2.Name = "t2"
      Me.t2.Size = New System.Drawing.Size(937, 557)
      Me.t2.TabIndex = 5
      Me.t2.Text = "Podpięte obecności"
      Me.t2.UseVisualStyleBackColor = True
      '
      'p_Lekcja24
      '
      Me.p_Lekcja24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.p_Lekcja24.Controls.Add(Me.b_History)
      Me.p_Lekcja24.Controls.Add(Me.b_Podziel)
      Me.p_Lekcja24.Controls.Add(Me.b_NewLesson)
      Me.p_Lekcja24.Controls.Add(Me.b_RemoveLesson)
      Me.p_Lekcja24.Location = New System.Drawing.Point(202, 509)
      Me.p_Lekcja24.Name = "p_Lekcja24"
      Me.p_Lekcja24.Size = New System.Drawing.Size(545, 38)
      Me.p_Lekcja24.TabIndex = 22
      '
      'b_History
      '
      Me.b_History.Anchor = System.Windows.Forms.AnchorStyles.None
      Me.b_History.Image = CType(resources.GetObject("b_History.Image"), System.Drawing.Image)
      Me.b_History.Location = New System.Drawing.Point(58, 7)
      Me.b_History.Name = "b_History"
      Me.b_History.Size = New System.Drawing.Size(27, 23)
      Me.b_History.TabIndex = 1
      Me.tt_ToolTip.SetToolTip(Me.b_History, "Eksportuj do pliku RTF")
      Me.b_History.UseVisualStyleBackColor = True
      '
      'b_Podziel
      '
      Me.b_Podziel.Anchor = System.Windows.Forms.AnchorStyles.None
      Me.b_Podziel.Location = New System.Drawing.Point(356, 7)
      Me.b_Podziel.Name = "b_Podziel"
      Me.b_Podziel.Size = New System.Drawing.Size(119, 23)
      Me.b_Podziel.TabIndex = 2
      Me.b_Podziel.Text = "Wyślij"
      Me.b_Podziel.UseVisualStyleBackColor = True
      '
      'b_NewLesson
      '
      Me.b_NewLesson.Anchor = System.Windows.Forms.AnchorStyles.None
      Me.b_NewLesson.Location = New System.Drawing.Point(241, 7)
      Me.b_NewLesson.Name = "b_NewLesson"
      Me.b_NewLesson.Size = New System.Drawing.Size(101, 23)
      Me.b_NewLesson.TabIndex = 12
      Me.b_NewLesson.Text = "Dodaj zajęcia"
      Me.b_NewLesson.UseVisualStyleBackColor = True
      '
      'b_RemoveLesson
      '
      Me.b_RemoveLesson.Anchor = System.Windows.Forms.AnchorStyles.None
      Me.b_RemoveLesson.Location = New System.Drawing.Point(96, 7)
      Me.b_RemoveLesson.Name = "b_RemoveLesson"
      Me.b_RemoveLesson.Size = New System.Drawing.Size(130, 23)
      Me.b_RemoveLesson.TabIndex = 13
      Me.b_RemoveLesson.Text = "Oznacz do usunięcia"
      Me.b_RemoveLesson.UseVisualStyleBackColor = True
      '
      'tb_Subject
      '
      Me.tb_Subject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.tb_Subject.Location = New System.Drawing.Point(639, 5)
      Me.tb_Subject.Name = "tb_Subject"
      Me.tb_Subject.Size = New System.Drawing.Size(228, 20)
      Me.tb_Subject.TabIndex = 20
      '
      'l_Subject
      '
      Me.l_Subject.AutoSize = True
      Me.l_Subject.Location = New System.Drawing.Point(515, 9)
      Me.l_Subject.Name = "l_Subject"
      Me.l_Subject.Size = New System.Drawing.Size(118, 13)
      Me.l_Subject.TabIndex = 21
      Me.l_Subject.Text = "Załoganci/nauczyciele"
      '
      'b_RemoveAll
      '
      Me.b_RemoveAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.b_RemoveAll.Location = New System.Drawing.Point(873, 4)
      Me.b_RemoveAll.Name = "b_RemoveAll"
      Me.b_RemoveAll.Size = New System.Drawing.Size(55, 23)
      Me.b_RemoveAll.TabIndex = 21
      Me.b_RemoveAll.Text = "Wyloguj"
      Me.b_RemoveAll.UseVisualStyleBackColor = True
      '
      'cb_Teacher
      '
      Me.cb_Teacher.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cb_Teacher.FormattingEnabled = True
      Me.cb_Teacher.Items.AddRange(New Object() {"Imię Nazwisko", "Nazwisko Imię", "Identyfikator"})
      Me.cb_Teacher.Location = New System.Drawing.Point(381, 5)
      Me.cb_Teacher.Name = "cb_Teacher"
      Me.cb_Teacher.Size = New System.Drawing.Size(121, 21)
      Me.cb_Teacher.TabIndex = 19
      '
      'l_Teacher
      '
      Me.l_Teacher.AutoSize = True
      Me.l_Teacher.Location = New System.Drawing.Point(350, 9)
      Me.l_Teacher.Name = "l_Teacher"
      Me.l_Teacher.Size = New System.Drawing.Size(28, 13)
      Me.l_Teacher.TabIndex = 18
      Me.l_Teacher.Text = "Lov "
      '
      'dtp_Date2
      '
      Me.dtp_Date2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
      Me.dtp_Date2.Location = New System.Drawing.Point(202, 5)
      Me.dtp_Date2.Name = "dtp_Date2"
      Me.dtp_Date2.Size = New System.Drawing.Size(139, 20)
      Me.dtp_Date2.TabIndex = 17
      '
      'l_Date2
      '
      Me.l_Date2.AutoSize = True
      Me.l_Date2.Location = New System.Drawing.Point(178, 9)
      Me.l_Date2.Name = "l_Date2"
      Me.l_Date2.Size = New System.Drawing.Size(19, 13)
      Me.l_Date2.TabIndex = 16
      Me.l_Date2.Text = "Do"
      '
      'dtp_Date1
      '
      Me.dtp_Date1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
      Me.dtp_Date1.Location = New System.Drawing.Point(33, 5)
      Me.dtp_Date1.Name = "dtp_Date1"
      Me.dtp_Date1.Size = New System.Drawing.Size(139, 20)
      Me.dtp_Date1.TabIndex = 12
      '
      'l_Date1
      '
      Me.l_Date1.AutoSize = True
      Me.l_Date1.Location = New System.Drawing.Point(8, 9)
      Me.l_Date1.Name = "l_Date1"
      Me.l_Date1.Size = New System.Drawing.Size(21, 13)
      Me.l_Date1.TabIndex = 14
      Me.l_Date1.Text = "Od"
      '
      'l_History
      '
      Me.l_History.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.l_History.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.l_History.Location = New System.Drawing.Point(828, 521)
      Me.l_History.Name = "l_History"
      Me.l_History.Size = New System.Drawing.Size(100, 20)
      Me.l_History.TabIndex = 11
      Me.l_History.Text = "Lista 2"
      Me.l_History.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'dgv_L24
      '
      Me.dgv_L24.AllowUserToAddRows = False
      Me.dgv_L24.AllowUserToDeleteRows = False
      Me.dgv_L24.AllowUserToResizeRows = False
      Me.dgv_L24.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.dgv_L24.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
      Me.dgv_L24.BorderStyle = System.Windows.Forms.BorderStyle.None
      DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
      DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
      DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
      DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
      DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
      Me.dgv_L24.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
      Me.dgv_L24.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
      Me.dgv_L24.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvtb_L24Id, Me.dgvtb_L24Date, Me.dgvtb_L24AddedBy, Me.dgvtb_L24Type, Me.dgvtb_L24FullText, Me.dgvtb_L24Classes, Me.dgvtb_L24Hours, Me.dgvtb_L24Teacher, Me.dgvtb_L24Teachers, Me.dgvtb_L24Subject})
      DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
      DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
      DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
      DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
      DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
      Me.dgv_L24.DefaultCellStyle = DataGridViewCellStyle8
      Me.dgv_L24.Location = New System.Drawing.Point(6, 31)
      Me.dgv_L24.Name = "dgv_L24"
      Me.dgv_L24.ReadOnly = True
      DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
      DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
      DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
      DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
      DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
      Me.dgv_L24.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
      Me.dgv_L24.RowHeadersVisible = False
      Me.dgv_L24.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
      Me.dgv_L24.Size = New System.Drawing.Size(925, 468)
      Me.dgv_L24.StandardTab = True
      Me.dgv_L24.TabIndex = 0
      '
      'dgvtb_L24Id
      '
      Me.dgvtb_L24Id.DataPropertyName = "Id"
      Me.dgvtb_L24Id.HeaderText = "Id"
      Me.dgvtb_L24Id.Name = "dgvtb_L24Id"
      Me.dgvtb_L24Id.ReadOnly = True
      '
      'dgvtb_L24Date
      '
      Me.dgvtb_L24Date.DataPropertyName = "Date"
      Me.dgvtb_L24Date.HeaderText = "Date"
      Me.dgvtb_L24Date.Name = "dgvtb_L24Date"
      Me.dgvtb_L24Date.ReadOnly = True
      '
      'dgvtb_L24AddedBy
      '
      Me.dgvtb_L24AddedBy.DataPropertyName = "AddedBy"
      Me.dgvtb_L24AddedBy.HeaderText = "AddedBy"
      Me.dgvtb_L24AddedBy.Name = "dgvtb_L24AddedBy"
      Me.dgvtb_L24AddedBy.ReadOnly = True
      '
      'dgvtb_L24Type
      '
      Me.dgvtb_L24Type.DataPropertyName = "ExcusedAbsenceReasonDescription"
      Me.dgvtb_L24Type.HeaderText = "ExcusedAbsenceReasonDescription"
      Me.dgvtb_L24Type.Name = "dgvtb_L24Type"
      Me.dgvtb_L24Type.ReadOnly = True
      Me.dgvtb_L24Type.Visible = False
      '
      'dgvtb_L24FullText
      '
      Me.dgvtb_L24FullText.DataPropertyName = "FullText"
      Me.dgvtb_L24FullText.HeaderText = "FullText"
      Me.dgvtb_L24FullText.Name = "dgvtb_L24FullText"
      Me.dgvtb_L24FullText.ReadOnly = True
      '
      'dgvtb_L24Classes
      '
      Me.dgvtb_L24Classes.DataPropertyName = "Kod2"
      Me.dgvtb_L24Classes.HeaderText = "Kod2"
      Me.dgvtb_L24Classes.Name = "dgvtb_L24Classes"
      Me.dgvtb_L24Classes.ReadOnly = True
      '
      'dgvtb_L24Hours
      '
      Me.dgvtb_L24Hours.DataPropertyName = "AdditionalComposition"
      Me.dgvtb_L24Hours.HeaderText = "AdditionalComposition"
      Me.dgvtb_L24Hours.Name = "dgvtb_L24Hours"
      Me.dgvtb_L24Hours.ReadOnly = True
      '
      'dgvtb_L24Teacher
      '
      Me.dgvtb_L24Teacher.DataPropertyName = "Teacher"
      Me.dgvtb_L24Teacher.HeaderText = "Teacher"
      Me.dgvtb_L24Teacher.Name = "dgvtb_L24Teacher"
      Me.dgvtb_L24Teacher.ReadOnly = True
      '
      'dgvtb_L24Teachers
      '
      Me.dgvtb_L24Teachers.DataPropertyName = "Teachers"
      Me.dgvtb_L24Teachers.HeaderText = "Teachers"
      Me.dgvtb_L24Teachers.Name = "dgvtb_L24Teachers"
      Me.dgvtb_L24Teachers.ReadOnly = True
      '
      'dgvtb_L24Subject
      '
      Me.dgvtb_L24Subject.DataPropertyName = "Subject"
      Me.dgvtb_L24Subject.HeaderText = "Subject"
      Me.dgvtb_L24Subject.Name = "dgvtb_L24Subject"
      Me.dgvtb_L24Subject.ReadOnly = True
      '
      't3
      '
      Me.t3.Controls.Add(Me.p_Przesuniecia)
      Me.t3.Location = New System.Drawing.Point(4, 22)
      Me.t3.Name = "t3"
      Me.t3.Padding = New System.Windows.Forms.Padding(3)
      Me.t3.Size = New System.Drawing.Size(937, 557)
      Me.t3.TabIndex = 0
      Me.t3.Text = "Przesunięcia"
      Me.t3.UseVisualStyleBackColor = True
      '
      'p_Przesuniecia
      '
      Me.p_Przesuniecia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.p_Przesuniecia.Controls.Add(Me.gb_Rcp)
      Me.p_Przesuniecia.Controls.Add(Me.b_Start)
      Me.p_Przesuniecia.Controls.Add(Me.b_Cancel)
      Me.p_Przesuniecia.Controls.Add(Me.gb_Kandydaci)
      Me.p_Przesuniecia.Controls.Add(Me.gb_Ogranicz)
      Me.p_Przesuniecia.Location = New System.Drawing.Point(6, 3)
      Me.p_Przesuniecia.Name = "p_Przesuniecia"
      Me.p_Przesuniecia.Size = New System.Drawing.Size(928, 545)
      Me.p_Przesuniecia.TabIndex = 30
      '
      'gb_Rcp
      '
      Me.gb_Rcp.Anchor = System.Windows.Forms.AnchorStyles.None
      Me.gb_Rcp.Controls.Add(Me.b_Rcp_Load)
      Me.gb_Rcp.Controls.Add(Me.b_Rcp_Save)
      Me.gb_Rcp.Controls.Add(Me.b_Rcp_Add)
      Me.gb_Rcp.Controls.Add(Me.b_Rcp_Remove)
      Me.gb_Rcp.Location = New System.Drawing.Point(436, 430)
      Me.gb_Rcp.Name = "gb_Rcp"
      Me.gb_Rcp.Size = New System.Drawing.Size(462, 55)
      Me.gb_Rcp.TabIndex = 2
      Me.gb_Rcp.TabStop = False
      '
      'b_Rcp_Load
      '
      Me.b_Rcp_Load.Location = New System.Drawing.Point(362, 19)
      Me.b_Rcp_Load.Name = "b_Rcp_Load"
      Me.b_Rcp_Load.Size = New System.Drawing.Size(85, 23)
      Me.b_Rcp_Load.TabIndex = 28
      Me.b_Rcp_Load.Text = "Wczytaj (???)"
      Me.b_Rcp_Load.UseVisualStyleBackColor = True
      '
      'b_Rcp_Save
      '
      Me.b_Rcp_Save.Location = New System.Drawing.Point(134, 19)
      Me.b_Rcp_Save.Name = "b_Rcp_Save"
      Me.b_Rcp_Save.Size = New System.Drawing.Size(109, 23)
      Me.b_Rcp_Save.TabIndex = 26
      Me.b_Rcp_Save.Text = "Zapisz preferencje"
      Me.b_Rcp_Save.UseVisualStyleBackColor = True
      '
      'b_Rcp_Add
      '
      Me.b_Rcp_Add.Location = New System.Drawing.Point(14, 19)
      Me.b_Rcp_Add.Name = "b_Rcp_Add"
      Me.b_Rcp_Add.Size = New System.Drawing.Size(109, 23)
      Me.b_Rcp_Add.TabIndex = 25
      Me.b_Rcp_Add.Text = "Znajdź i zastąp"
      Me.b_Rcp_Add.UseVisualStyleBackColor = True
      '
      'b_Rcp_Remove
      '
      Me.b_Rcp_Remove.Location = New System.Drawing.Point(256, 19)
      Me.b_Rcp_Remove.Name = "b_Rcp_Remove"
      Me.b_Rcp_Remove.Size = New System.Drawing.Size(94, 23)
      Me.b_Rcp_Remove.TabIndex = 27
      Me.b_Rcp_Remove.Text = "Usuń lista"
      Me.b_Rcp_Remove.UseVisualStyleBackColor = True
      '
      'b_Start
      '
      Me.b_Start.Anchor = System.Windows.Forms.AnchorStyles.None
      Me.b_Start.Location = New System.Drawing.Point(326, 496)
      Me.b_Start.Name = "b_Start"
      Me.b_Start.Size = New System.Drawing.Size(121, 23)
      Me.b_Start.TabIndex = 28
      Me.b_Start.Text = ""
      Me.b_Start.UseVisualStyleBackColor = True
      '
      'b_Cancel
      '
      Me.b_Cancel.Anchor = System.Windows.Forms.AnchorStyles.None
      Me.b_Cancel.Enabled = False
      Me.b_Cancel.Location = New System.Drawing.Point(453, 496)
      Me.b_Cancel.Name = "b_Cancel"
      Me.b_Cancel.Size = New System.Drawing.Size(90, 23)
      Me.b_Cancel.TabIndex = 29
      Me.b_Cancel.Text = ""
      Me.b_Cancel.UseVisualStyleBackColor = True
      '
      'gb_Kandydaci
      '
      Me.gb_Kandydaci.Anchor = System.Windows.Forms.AnchorStyles.None
      Me.gb_Kandydaci.Controls.Add(Me.b_Code)
      Me.gb_Kandydaci.Controls.Add(Me.b_Code2)
      Me.gb_Kandydaci.Controls.Add(Me.b_Save)
      Me.gb_Kandydaci.Controls.Add(Me.cbc_OPorzadke)
      Me.gb_Kandydaci.Controls.Add(Me.cbc_Oprzedmioty)
      Me.gb_Kandydaci.Controls.Add(Me.tb_OPrzedmiot)
      Me.gb_Kandydaci.Controls.Add(Me.cbc_OPrzydzial)
      Me.gb_Kandydaci.Controls.Add(Me.l_O2)
      Me.gb_Kandydaci.Controls.Add(Me.l_RowID)
      Me.gb_Kandydaci.Controls.Add(Me.l_O3)
      Me.gb_Kandydaci.Controls.Add(Me.tb_ODrugieGrupy)
      Me.gb_Kandydaci.Controls.Add(Me.l_OPrzydzial)
      Me.gb_Kandydaci.Controls.Add(Me.l_ORoznicaMinut)
      Me.gb_Kandydaci.Controls.Add(Me.l_OKryteria)
      Me.gb_Kandydaci.Controls.Add(Me.l_OZakres)
      Me.gb_Kandydaci.Controls.Add(Me.cb_OKlasa)
      Me.gb_Kandydaci.Controls.Add(Me.l_OKlasa)
      Me.gb_Kandydaci.Controls.Add(Me.l_O16x16)
      Me.gb_Kandydaci.Controls.Add(Me.cb_OId)
      Me.gb_Kandydaci.Controls.Add(Me.l_OId)
      Me.gb_Kandydaci.Controls.Add(Me.tb_OKod)
      Me.gb_Kandydaci.Controls.Add(Me.l_OKod)
      Me.gb_Kandydaci.Controls.Add(Me.tb_OPrzenies)
      Me.gb_Kandydaci.Controls.Add(Me.cb_ODnia)
      Me.gb_Kandydaci.Controls.Add(Me.l_LZakres)
      Me.gb_Kandydaci.Controls.Add(Me.l_Sal)
      Me.gb_Kandydaci.Controls.Add(Me.cb_Przedmiot)
      Me.gb_Kandydaci.Controls.Add(Me.l_Data)
      Me.gb_Kandydaci.Controls.Add(Me.tb_Kod)
      Me.gb_Kandydaci.Controls.Add(Me.l_Kod)
      Me.gb_Kandydaci.Controls.Add(Me.tb_Nauczyciel)
      Me.gb_Kandydaci.Controls.Add(Me.l_RCP)
      Me.gb_Kandydaci.Controls.Add(Me.tb_RCPNazwa)
      Me.gb_Kandydaci.Controls.Add(Me.ls_Linie)
      Me.gb_Kandydaci.Location = New System.Drawing.Point(22, 21)
      Me.gb_Kandydaci.Name = "gb_Kandydaci"
      Me.gb_Kandydaci.Size = New System.Drawing.Size(397, 464)
      Me.gb_Kandydaci.TabIndex = 0
      Me.gb_Kandydaci.TabStop = False
      Me.gb_Kandydaci.Text = "Tryb: Nieskończony"
      '
      'b_Code
      '
      Me.b_Code.AutoSize = True
      Me.b_Code.Location = New System.Drawing.Point(16, 177)
      Me.b_Code.Name = "b_Code"
      Me.b_Code.Size = New System.Drawing.Size(39, 13)
      Me.b_Code.TabIndex = 49
      Me.b_Code.Text = "Oddział"
      '
      'b_Code2
      '
      Me.b_Code2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.b_Code2.FormattingEnabled = True
      Me.b_Code2.Items.AddRange(New Object() {"Pozostaw", "Usuń"})
      Me.b_Code2.Location = New System.Drawing.Point(107, 174)
      Me.b_Code2.Name = "b_Code2"
      Me.b_Code2.Size = New System.Drawing.Size(267, 21)
      Me.b_Code2.TabIndex = 48
      '
      'b_Save
      '
      Me.b_Save.AutoSize = True
      Me.b_Save.Location = New System.Drawing.Point(107, 52)
      Me.b_Save.Name = "b_Save"
      Me.b_Save.Size = New System.Drawing.Size(169, 17)
      Me.b_Save.TabIndex = 47
      Me.b_Save.Text = "Zapisz/załaduj preferencje" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(go z katalogu konfiguracyjnego programu"
      Me.b_Save.UseVisualStyleBackColor = True
      '
      'cbc_OPorzadke
      '
      checkBoxProperties4.ForeColor = System.Drawing.SystemColors.ControlText
      Me.cbc_OPorzadke.CheckBoxProperties = checkBoxProperties4
      Me.cbc_OPorzadke.DisplayMemberSingleItem = "RowID"
      Me.cbc_OPorzadke.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cbc_OPorzadke.FormattingEnabled = True
      Me.cbc_OPorzadke.Location = New System.Drawing.Point(107, 142)
      Me.cbc_OPorzadke.Name = "cbc_OPorzadke"
      Me.cbc_OPorzadke.Size = New System.Drawing.Size(267, 21)
      Me.cbc_OPorzadke.TabIndex = 4
      '
      'cbc_Oprzedmioty
      '
      checkBoxProperties5.ForeColor = System.Drawing.SystemColors.ControlText
      Me.cbc_Oprzedmioty.CheckBoxProperties = checkBoxProperties5
      Me.cbc_Oprzedmioty.DisplayMemberSingleItem = "RowID"
      Me.cbc_Oprzedmioty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cbc_Oprzedmioty.FormattingEnabled = True
      Me.cbc_Oprzedmioty.Location = New System.Drawing.Point(107, 374)
      Me.cbc_Oprzedmioty.Name = "cbc_Oprzedmioty"
      Me.cbc_Oprzedmioty.Size = New System.Drawing.Size(103, 21)
      Me.cbc_Oprzedmioty.TabIndex = 9
      '
      'tb_OPrzedmiot
      '
      Me.tb_OPrzedmiot.Location = New System.Drawing.Point(267, 374)
      Me.tb_OPrzedmiot.Name = "tb_OPrzedmiot"
      Me.tb_OPrzedmiot.Size = New System.Drawing.Size(107, 20)
      Me.tb_OPrzedmiot.TabIndex = 10
      '
      'cbc_OPrzydzial
      '
      checkBoxProperties6.ForeColor = System.Drawing.SystemColors.ControlText
      Me.cbc_OPrzydzial.CheckBoxProperties = checkBoxProperties6
      Me.cbc_OPrzydzial.DisplayMemberSingleItem = "RowID"
      Me.cbc_OPrzydzial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cbc_OPrzydzial.FormattingEnabled = True
      Me.cbc_OPrzydzial.Location = New System.Drawing.Point(107, 263)
      Me.cbc_OPrzydzial.Name = "cbc_OPrzydzial"
      Me.cbc_OPrzydzial.Size = New System.Drawing.Size(267, 21)
      Me.cbc_OPrzydzial.TabIndex = 31
      '
      'l_O2
      '
      Me.l_O2.AutoSize = True
      Me.l_O2.Location = New System.Drawing.Point(16, 266)
      Me.l_O2.Name = "l_O2"
      Me.l_O2.Size = New System.Drawing.Size(48, 13)
      Me.l_O2.TabIndex = 30
      Me.l_O2.Text = "Przydział"
      '
      'l_RowID
      '
      Me.l_RowID.AutoSize = True
      Me.l_RowID.Location = New System.Drawing.Point(16, 377)
      Me.l_RowID.Name = "l_RowID"
      Me.l_RowID.Size = New System.Drawing.Size(41, 13)
      Me.l_RowID.TabIndex = 28
      Me.l_RowID.Text = "Subject"
      '
      'l_O3
      '
      Me.l_O3.AutoSize = True
      Me.l_O3.Location = New System.Drawing.Point(16, 430)
      Me.l_O3.Name = "l_O3"
      Me.l_O3.Size = New System.Drawing.Size(37, 13)
      Me.l_O3.TabIndex = 27
      Me.l_O3.Text = "Minuty"
      '
      'tb_ODrugieGrupy
      '
      Me.tb_ODrugieGrupy.Location = New System.Drawing.Point(107, 427)
      Me.tb_ODrugieGrupy.Name = "tb_ODrugieGrupy"
      Me.tb_ODrugieGrupy.Size = New System.Drawing.Size(267, 20)
      Me.tb_ODrugieGrupy.TabIndex = 11
      '
      'l_OPrzydzial
      '
      Me.l_OPrzydzial.AutoSize = True
      Me.l_OPrzydzial.ForeColor = System.Drawing.SystemColors.ControlDarkDark
      Me.l_OPrzydzial.Location = New System.Drawing.Point(16, 403)
      Me.l_OPrzydzial.Name = "l_OPrzydzial"
      Me.l_OPrzydzial.Size = New System.Drawing.Size(169, 13)
      Me.l_OPrzydzial.TabIndex = 25
      Me.l_OPrzydzial.Text = "Kryteria wyboru rekordu przydziału"
      '
      'l_ORoznicaMinut
      '
      Me.l_ORoznicaMinut.AutoSize = True
      Me.l_ORoznicaMinut.Location = New System.Drawing.Point(223, 377)
      Me.l_ORoznicaMinut.Name = "l_ORoznicaMinut"
      Me.l_ORoznicaMinut.Size = New System.Drawing.Size(37, 13)
      Me.l_ORoznicaMinut.TabIndex = 24
      Me.l_ORoznicaMinut.Text = "Minuty"
      '
      'l_OKryteria
      '
      Me.l_OKryteria.AutoSize = True
      Me.l_OKryteria.ForeColor = System.Drawing.SystemColors.ControlDarkDark
      Me.l_OKryteria.Location = New System.Drawing.Point(16, 349)
      Me.l_OKryteria.Name = "l_OKryteria"
      Me.l_OKryteria.Size = New System.Drawing.Size(152, 13)
      Me.l_OKryteria.TabIndex = 22
      Me.l_OKryteria.Text = ""
      '
      'l_OZakres
      '
      Me.l_OZakres.AutoSize = True
      Me.l_OZakres.ForeColor = System.Drawing.SystemColors.ControlDarkDark
      Me.l_OZakres.Location = New System.Drawing.Point(16, 294)
      Me.l_OZakres.Name = "l_OZakres"
      Me.l_OZakres.Size = New System.Drawing.Size(182, 13)
      Me.l_OZakres.TabIndex = 20
      Me.l_OZakres.Text = ""
      '
      'cb_OKlasa
      '
      Me.cb_OKlasa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cb_OKlasa.FormattingEnabled = True
      Me.cb_OKlasa.Location = New System.Drawing.Point(267, 317)
      Me.cb_OKlasa.Name = "cb_OKlasa"
      Me.cb_OKlasa.Size = New System.Drawing.Size(107, 21)
      Me.cb_OKlasa.TabIndex = 8
      '
      'l_OKlasa
      '
      Me.l_OKlasa.AutoSize = True
      Me.l_OKlasa.Location = New System.Drawing.Point(223, 320)
      Me.l_OKlasa.Name = "l_OKlasa"
      Me.l_OKlasa.Size = New System.Drawing.Size(36, 13)
      Me.l_OKlasa.TabIndex = 19
      Me.l_OKlasa.Text = "Różnic"
      '
      'l_O16x16
      '
      Me.l_O16x16.AutoSize = True
      Me.l_O16x16.Location = New System.Drawing.Point(16, 320)
      Me.l_O16x16.Name = "l_O16x16"
      Me.l_O16x16.Size = New System.Drawing.Size(38, 13)
      Me.l_O16x16.TabIndex = 17
      Me.l_O16x16.Text = "Oddział"
      '
      'cb_OId
      '
      Me.cb_OId.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cb_OId.FormattingEnabled = True
      Me.cb_OId.Location = New System.Drawing.Point(107, 317)
      Me.cb_OId.Name = "cb_OId"
      Me.cb_OId.Size = New System.Drawing.Size(103, 21)
      Me.cb_OId.TabIndex = 7
      '
      'l_OId
      '
      Me.l_OId.AutoSize = True
      Me.l_OId.ForeColor = System.Drawing.SystemColors.ControlDarkDark
      Me.l_OId.Location = New System.Drawing.Point(16, 207)
      Me.l_OId.Name = "l_OId"
      Me.l_OId.Size = New System.Drawing.Size(165, 13)
      Me.l_OId.TabIndex = 12
      Me.l_OId.Text = "Nauczyciele objęci przesunięciem"
      '
      'tb_OKod
      '
      Me.tb_OKod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.tb_OKod.FormattingEnabled = True
      Me.tb_OKod.Location = New System.Drawing.Point(267, 230)
      Me.tb_OKod.Name = "tb_OKod"
      Me.tb_OKod.Size = New System.Drawing.Size(107, 21)
      Me.tb_OKod.TabIndex = 6
      '
      'l_OKod
      '
      Me.l_OKod.AutoSize = True
      Me.l_OKod.Location = New System.Drawing.Point(223, 233)
      Me.l_OKod.Name = "l_OKod"
      Me.l_OKod.Size = New System.Drawing.Size(36, 13)
      Me.l_OKod.TabIndex = 14
      Me.l_OKod.Text = "Różnic"
      '
      'tb_OPrzenies
      '
      Me.tb_OPrzenies.AutoSize = True
      Me.tb_OPrzenies.Location = New System.Drawing.Point(16, 233)
      Me.tb_OPrzenies.Name = "tb_OPrzenies"
      Me.tb_OPrzenies.Size = New System.Drawing.Size(38, 13)
      Me.tb_OPrzenies.TabIndex = 11
      Me.tb_OPrzenies.Text = "Oddział"
      '
      'cb_ODnia
      '
      Me.cb_ODnia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cb_ODnia.FormattingEnabled = True
      Me.cb_ODnia.Location = New System.Drawing.Point(107, 230)
      Me.cb_ODnia.Name = "cb_ODnia"
      Me.cb_ODnia.Size = New System.Drawing.Size(103, 21)
      Me.cb_ODnia.TabIndex = 5
      '
      'l_LZakres
      '
      Me.l_LZakres.AutoSize = True
      Me.l_LZakres.Location = New System.Drawing.Point(16, 147)
      Me.l_LZakres.Name = "l_LZakres"
      Me.l_LZakres.Size = New System.Drawing.Size(50, 13)
      Me.l_LZakres.TabIndex = 9
      Me.l_LZakres.Text = "Przesówa"
      '
      'l_Sal
      '
      Me.l_Sal.AutoSize = True
      Me.l_Sal.Location = New System.Drawing.Point(16, 113)
      Me.l_Sal.Name = "l_Sal"
      Me.l_Sal.Size = New System.Drawing.Size(45, 13)
      Me.l_Sal.TabIndex = 7
      Me.l_Sal.Text = "Przedmiot"
      '
      'cb_Przedmiot
      '
      Me.cb_Przedmiot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cb_Przedmiot.FormattingEnabled = True
      Me.cb_Przedmiot.Location = New System.Drawing.Point(107, 110)
      Me.cb_Przedmiot.Name = "cb_Przedmiot"
      Me.cb_Przedmiot.Size = New System.Drawing.Size(267, 21)
      Me.cb_Przedmiot.TabIndex = 3
      '
      'l_Data
      '
      Me.l_Data.AutoSize = True
      Me.l_Data.Location = New System.Drawing.Point(223, 81)
      Me.l_Data.Name = "l_Data"
      Me.l_Data.Size = New System.Drawing.Size(36, 13)
      Me.l_Data.TabIndex = 5
      Me.l_Data.Text = "Różnic"
      '
      'tb_Kod
      '
      Me.tb_Kod.Location = New System.Drawing.Point(267, 78)
      Me.tb_Kod.Name = "tb_Kod"
      Me.tb_Kod.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
      Me.tb_Kod.Size = New System.Drawing.Size(107, 20)
      Me.tb_Kod.TabIndex = 2
      '
      'l_Kod
      '
      Me.l_Kod.AutoSize = True
      Me.l_Kod.Location = New System.Drawing.Point(16, 81)
      Me.l_Kod.Name = "l_Kod"
      Me.l_Kod.Size = New System.Drawing.Size(62, 13)
      Me.l_Kod.TabIndex = 3
      Me.l_Kod.Text = "Nauczyciel"
      '
      'tb_Nauczyciel
      '
      Me.tb_Nauczyciel.Location = New System.Drawing.Point(107, 78)
      Me.tb_Nauczyciel.Name = "tb_Nauczyciel"
      Me.tb_Nauczyciel.Size = New System.Drawing.Size(103, 20)
      Me.tb_Nauczyciel.TabIndex = 1
      '
      'l_RCP
      '
      Me.l_RCP.AutoSize = True
      Me.l_RCP.Location = New System.Drawing.Point(16, 27)
      Me.l_RCP.Name = "l_RCP"
      Me.l_RCP.Size = New System.Drawing.Size(43, 13)
      Me.l_RCP.TabIndex = 1
      Me.l_RCP.Text = "Załogant"
      '
      'tb_RCPNazwa
      '
      Me.tb_RCPNazwa.Location = New System.Drawing.Point(107, 24)
      Me.tb_RCPNazwa.Name = "tb_RCPNazwa"
      Me.tb_RCPNazwa.Size = New System.Drawing.Size(267, 20)
      Me.tb_RCPNazwa.TabIndex = 0
      '
      'ls_Linie
      '
      Me.ls_Linie.Location = New System.Drawing.Point(3, 16)
      Me.ls_Linie.Margin = New System.Windows.Forms.Padding(0)
      Me.ls_Linie.Name = "repeat"
      Me.ls_Linie.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.ls_Linia1, Me.ls_Linia2, Me.ls_Linia4, Me.ls_Linia3})
      Me.ls_Linie.Size = New System.Drawing.Size(391, 445)
      Me.ls_Linie.TabIndex = 21
      Me.ls_Linie.TabStop = False
      '
      'ls_Linia1
      '
      Me.ls_Linia1.BorderColor = System.Drawing.SystemColors.AppWorkspace
      Me.ls_Linia1.Name = "ls_Linia1"
      Me.ls_Linia1.X1 = 186
      Me.ls_Linia1.X2 = 368
      Me.ls_Linia1.Y1 = 393
      Me.ls_Linia1.Y2 = 393
      '
      'ls_Linia2
      '
      Me.ls_Linia2.BorderColor = System.Drawing.SystemColors.AppWorkspace
      Me.ls_Linia2.Name = "ls_Linia2"
      Me.ls_Linia2.X1 = 169
      Me.ls_Linia2.X2 = 368
      Me.ls_Linia2.Y1 = 340
      Me.ls_Linia2.Y2 = 340
      '
      'ls_Linia4
      '
      Me.ls_Linia4.BorderColor = System.Drawing.SystemColors.AppWorkspace
      Me.ls_Linia4.Name = "ls_Linia4"
      Me.ls_Linia4.X1 = 197
      Me.ls_Linia4.X2 = 368
      Me.ls_Linia4.Y1 = 250
      Me.ls_Linia4.Y2 = 250
      '
      'ls_Linia3
      '
      Me.ls_Linia3.BorderColor = System.Drawing.SystemColors.AppWorkspace
      Me.ls_Linia3.Name = "ls_Linia3"
      Me.ls_Linia3.X1 = 179
      Me.ls_Linia3.X2 = 368
      Me.ls_Linia3.Y1 = 199
      Me.ls_Linia3.Y2 = 199
      '
      'gb_Ogranicz
      '
      Me.gb_Ogranicz.Anchor = System.Windows.Forms.AnchorStyles.None
      Me.gb_Ogranicz.Controls.Add(Me.cb_LZakres)
      Me.gb_Ogranicz.Controls.Add(Me.l_OLZakres)
      Me.gb_Ogranicz.Controls.Add(Me.cb_OLRozmiar)
      Me.gb_Ogranicz.Controls.Add(Me.n_OLRozmiar)
      Me.gb_Ogranicz.Controls.Add(Me.l_OLRozmiar)
      Me.gb_Ogranicz.Controls.Add(Me.n_OLPrzydzial)
      Me.gb_Ogranicz.Controls.Add(Me.cb_OLPrzydzial)
      Me.gb_Ogranicz.Controls.Add(Me.n_OLPorzadek)
      Me.gb_Ogranicz.Controls.Add(Me.cb_OLPorzadek)
      Me.gb_Ogranicz.Controls.Add(Me.n_OLPrzenies)
      Me.gb_Ogranicz.Controls.Add(Me.cb_OL5d)
      Me.gb_Ogranicz.Controls.Add(Me.cb_OLPrzenys)
      Me.gb_Ogranicz.Controls.Add(Me.n_OLPrzedmioty)
      Me.gb_Ogranicz.Controls.Add(Me.cb_OLPrzedmioty)
      Me.gb_Ogranicz.Controls.Add(Me.l_OLPrzenies)
      Me.gb_Ogranicz.Controls.Add(Me.l_OLPorzadek)
      Me.gb_Ogranicz.Controls.Add(Me.l_OLPrzedmioty)
      Me.gb_Ogranicz.Controls.Add(Me.l_OLPrzydzial)
      Me.gb_Ogranicz.Controls.Add(Me.cb_OLPrzydzial2)
      Me.gb_Ogranicz.Controls.Add(Me.l_OLPrzydzial2)
      Me.gb_Ogranicz.Controls.Add(Me.tb_OLPrzydzial2)
      Me.gb_Ogranicz.Location = New System.Drawing.Point(436, 21)
      Me.gb_Ogranicz.Name = "gb_Ogranicz"
      Me.gb_Ogranicz.Size = New System.Drawing.Size(462, 410)
      Me.gb_Ogranicz.TabIndex = 3
      Me.gb_Ogranicz.TabStop = False
      Me.gb_Ogranicz.Text = ""
      '
      'cb_LZakres
      '
      Me.cb_LZakres.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cb_LZakres.FormattingEnabled = True
      Me.cb_LZakres.Items.AddRange(New Object() {"", "", ""})
      Me.cb_LZakres.Location = New System.Drawing.Point(150, 98)
      Me.cb_LZakres.Name = "cb_LZakres"
      Me.cb_LZakres.Size = New System.Drawing.Size(287, 21)
      Me.cb_LZakres.TabIndex = 33
      '
      'l_OLZakres
      '
      Me.l_OLZakres.AutoSize = True
      Me.l_OLZakres.Location = New System.Drawing.Point(13, 101)
      Me.l_OLZakres.Name = "l_OLZakres"
      Me.l_OLZakres.Size = New System.Drawing.Size(104, 13)
      Me.l_OLZakres.TabIndex = 34
      Me.l_OLZakres.Text = ""
      '
      'cb_OLRozmiar
      '
      Me.cb_OLRozmiar.Location = New System.Drawing.Point(21, 265)
      Me.cb_OLRozmiar.Name = "cb_OLRozmiar"
      Me.cb_OLRozmiar.Size = New System.Drawing.Size(434, 20)
      Me.cb_OLRozmiar.TabIndex = 32
      Me.cb_OLRozmiar.Text = ""
      Me.cb_OLRozmiar.UseVisualStyleBackColor = True
      '
      'n_OLRozmiar
      '
      Me.n_OLRozmiar.Location = New System.Drawing.Point(303, 263)
      Me.n_OLRozmiar.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
      Me.n_OLRozmiar.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
      Me.n_OLRozmiar.Name = "n_OLRozmiar"
      Me.n_OLRozmiar.Size = New System.Drawing.Size(43, 20)
      Me.n_OLRozmiar.TabIndex = 17
      Me.n_OLRozmiar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      Me.n_OLRozmiar.Value = New Decimal(New Integer() {30, 0, 0, 0})
      '
      'l_OLRozmiar
      '
      Me.l_OLRozmiar.AutoSize = True
      Me.l_OLRozmiar.Location = New System.Drawing.Point(148, 164)
      Me.l_OLRozmiar.Name = "l_OLRozmiar"
      Me.l_OLRozmiar.Size = New System.Drawing.Size(229, 13)
      Me.l_OLRozmiar.TabIndex = 28
      Me.l_OLRozmiar.Text = ""
      '
      'n_OLPrzydzial
      '
      Me.n_OLPrzydzial.Enabled = False
      Me.n_OLPrzydzial.Location = New System.Drawing.Point(371, 229)
      Me.n_OLPrzydzial.Name = "n_OLPrzydzial"
      Me.n_OLPrzydzial.Size = New System.Drawing.Size(38, 20)
      Me.n_OLPrzydzial.TabIndex = 20
      Me.n_OLPrzydzial.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'cb_OLPrzydzial
      '
      Me.cb_OLPrzydzial.Location = New System.Drawing.Point(21, 231)
      Me.cb_OLPrzydzial.Name = "cb_OLPrzydzial"
      Me.cb_OLPrzydzial.Size = New System.Drawing.Size(434, 20)
      Me.cb_OLPrzydzial.TabIndex = 19
      Me.cb_OLPrzydzial.Text = ""
      Me.cb_OLPrzydzial.UseVisualStyleBackColor = True
      '
      'n_OLPorzadek
      '
      Me.n_OLPorzadek.Location = New System.Drawing.Point(366, 133)
      Me.n_OLPorzadek.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
      Me.n_OLPorzadek.Minimum = New Decimal(New Integer() {6, 0, 0, -2147483648})
      Me.n_OLPorzadek.Name = "n_OLPorzadek"
      Me.n_OLPorzadek.Size = New System.Drawing.Size(42, 20)
      Me.n_OLPorzadek.TabIndex = 16
      Me.n_OLPorzadek.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'cb_OLPorzadek
      '
      Me.cb_OLPorzadek.Location = New System.Drawing.Point(21, 297)
      Me.cb_OLPorzadek.Name = "cb_OLPorzadek"
      Me.cb_OLPorzadek.Size = New System.Drawing.Size(434, 20)
      Me.cb_OLPorzadek.TabIndex = 21
      Me.cb_OLPorzadek.Text = ""
      Me.cb_OLPorzadek.UseVisualStyleBackColor = True
      '
      'n_OLPrzenies
      '
      Me.n_OLPrzenies.Location = New System.Drawing.Point(216, 133)
      Me.n_OLPrzenies.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
      Me.n_OLPrzenies.Minimum = New Decimal(New Integer() {6, 0, 0, -2147483648})
      Me.n_OLPrzenies.Name = "n_OLPrzenies"
      Me.n_OLPrzenies.Size = New System.Drawing.Size(52, 20)
      Me.n_OLPrzenies.TabIndex = 12
      Me.n_OLPrzenies.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      Me.n_OLPrzenies.Value = New Decimal(New Integer() {9999, 0, 0, 0})
      '
      'cb_OL5d
      '
      Me.cb_OL5d.FormattingEnabled = True
      Me.cb_OL5d.Location = New System.Drawing.Point(150, 192)
      Me.cb_OL5d.Name = "cb_OL5d"
      Me.cb_OL5d.Size = New System.Drawing.Size(287, 21)
      Me.cb_OL5d.TabIndex = 18
      '
      'cb_OLPrzenys
      '
      Me.cb_OLPrzenys.Location = New System.Drawing.Point(21, 329)
      Me.cb_OLPrzenys.Name = "cb_OLPrzenys"
      Me.cb_OLPrzenys.Size = New System.Drawing.Size(418, 25)
      Me.cb_OLPrzenys.TabIndex = 22
      Me.cb_OLPrzenys.Text = ""
      Me.cb_OLPrzenys.UseVisualStyleBackColor = True
      '
      'n_OLPrzedmioty
      '
      Me.n_OLPrzedmioty.AutoSize = True
      Me.n_OLPrzedmioty.Location = New System.Drawing.Point(150, 133)
      Me.n_OLPrzedmioty.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
      Me.n_OLPrzedmioty.Minimum = New Decimal(New Integer() {60, 0, 0, -2147483648})
      Me.n_OLPrzedmioty.Name = "n_OLPrzedmioty"
      Me.n_OLPrzedmioty.Size = New System.Drawing.Size(43, 20)
      Me.n_OLPrzedmioty.TabIndex = 14
      Me.n_OLPrzedmioty.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'cb_OLPrzedmioty
      '
      Me.cb_OLPrzedmioty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cb_OLPrzedmioty.FormattingEnabled = True
      Me.cb_OLPrzedmioty.Location = New System.Drawing.Point(150, 24)
      Me.cb_OLPrzedmioty.Name = "cb_OLPrzedmioty"
      Me.cb_OLPrzedmioty.Size = New System.Drawing.Size(287, 21)
      Me.cb_OLPrzedmioty.TabIndex = 12
      '
      'l_OLPrzenies
      '
      Me.l_OLPrzenies.AutoSize = True
      Me.l_OLPrzenies.Location = New System.Drawing.Point(13, 27)
      Me.l_OLPrzenies.Name = "l_OLPrzenies"
      Me.l_OLPrzenies.Size = New System.Drawing.Size(57, 13)
      Me.l_OLPrzenies.TabIndex = 21
      Me.l_OLPrzenies.Text = ""
      '
      'l_OLPorzadek
      '
      Me.l_OLPorzadek.AutoSize = True
      Me.l_OLPorzadek.Location = New System.Drawing.Point(196, 136)
      Me.l_OLPorzadek.Name = "l_OLPorzadek"
      Me.l_OLPorzadek.Size = New System.Drawing.Size(241, 13)
      Me.l_OLPorzadek.TabIndex = 10
      Me.l_OLPorzadek.Text = ""
      '
      'l_OLPrzedmioty
      '
      Me.l_OLPrzedmioty.AutoSize = True
      Me.l_OLPrzedmioty.Location = New System.Drawing.Point(13, 137)
      Me.l_OLPrzedmioty.Name = "l_OLPrzedmioty"
      Me.l_OLPrzedmioty.Size = New System.Drawing.Size(121, 13)
      Me.l_OLPrzedmioty.TabIndex = 9
      Me.l_OLPrzedmioty.Text = ""
      '
      'l_OLPrzydzial
      '
      Me.l_OLPrzydzial.AutoSize = True
      Me.l_OLPrzydzial.Location = New System.Drawing.Point(13, 195)
      Me.l_OLPrzydzial.Name = "l_OLPrzydzial"
      Me.l_OLPrzydzial.Size = New System.Drawing.Size(103, 13)
      Me.l_OLPrzydzial.TabIndex = 7
      Me.l_OLPrzydzial.Text = ""
      '
      'cb_OLPrzydzial2
      '
      Me.cb_OLPrzydzial2.Location = New System.Drawing.Point(21, 364)
      Me.cb_OLPrzydzial2.Name = "cb_OLPrzydzial2"
      Me.cb_OLPrzydzial2.Size = New System.Drawing.Size(418, 30)
      Me.cb_OLPrzydzial2.TabIndex = 24
      Me.cb_OLPrzydzial2.Text = ""
      Me.cb_OLPrzydzial2.UseVisualStyleBackColor = True
      '
      'l_OLPrzydzial2
      '
      Me.l_OLPrzydzial2.AutoSize = True
      Me.l_OLPrzydzial2.Location = New System.Drawing.Point(13, 64)
      Me.l_OLPrzydzial2.Name = "l_OLPrzydzial2"
      Me.l_OLPrzydzial2.Size = New System.Drawing.Size(123, 13)
      Me.l_OLPrzydzial2.TabIndex = 1
      Me.l_OLPrzydzial2.Text = ""
      '
      'tb_OLPrzydzial2
      '
      Me.tb_OLPrzydzial2.Location = New System.Drawing.Point(150, 61)
      Me.tb_OLPrzydzial2.Name = "tb_OLPrzydzial2"
      Me.tb_OLPrzydzial2.Size = New System.Drawing.Size(287, 20)
      Me.tb_OLPrzydzial2.TabIndex = 13
      '
      't4
      '
      Me.t4.Controls.Add(Me.b_ClearWB)
      Me.t4.Controls.Add(Me.l_wbDescription)
      Me.t4.Controls.Add(Me.tb_WbDescr)
      Me.t4.Controls.Add(Me.l_wbDate1)
      Me.t4.Controls.Add(Me.b_RemoveWb)
      Me.t4.Controls.Add(Me.cb_wbRemoveAdd)
      Me.t4.Controls.Add(Me.l_wbRemoveAdd)
      Me.t4.Controls.Add(Me.dtp_wbDate2)
      Me.t4.Controls.Add(Me.l_wbDate2)
      Me.t4.Controls.Add(Me.dgv_Wb)
      Me.t4.Location = New System.Drawing.Point(4, 22)
      Me.t4.Name = "t4"
      Me.t4.Size = New System.Drawing.Size(937, 557)
      Me.t4.TabIndex = 2
      Me.t4.Text = "Workbooki"
      Me.t4.UseVisualStyleBackColor = True
      '
      'b_ClearWB
      '
      Me.b_ClearWB.Location = New System.Drawing.Point(439, 13)
      Me.b_ClearWB.Name = "b_ClearWB"
      Me.b_ClearWB.Size = New System.Drawing.Size(75, 23)
      Me.b_ClearWB.TabIndex = 8
      Me.b_ClearWB.Text = "Wyczyść"
      Me.b_ClearWB.UseVisualStyleBackColor = True
      '
      'l_wbDescription
      '
      Me.l_wbDescription.AutoSize = True
      Me.l_wbDescription.Location = New System.Drawing.Point(602, 49)
      Me.l_wbDescription.Name = "l_wbDescription"
      Me.l_wbDescription.Size = New System.Drawing.Size(42, 13)
      Me.l_wbDescription.TabIndex = 7
      Me.l_wbDescription.Text = "Opis:..."
      Me.l_wbDescription.Visible = False
      '
      'tb_WbDescr
      '
      Me.tb_WbDescr.Location = New System.Drawing.Point(64, 46)
      Me.tb_WbDescr.Name = "tb_WbDescr"
      Me.tb_WbDescr.Size = New System.Drawing.Size(531, 20)
      Me.tb_WbDescr.TabIndex = 6
      '
      'l_wbDate1
      '
      Me.l_wbDate1.AutoSize = True
      Me.l_wbDate1.Location = New System.Drawing.Point(13, 49)
      Me.l_wbDate1.Name = "l_wbDate1"
      Me.l_wbDate1.Size = New System.Drawing.Size(37, 13)
      Me.l_wbDate1.TabIndex = 5
      Me.l_wbDate1.Text = "Opis: "
      '
      'b_RemoveWb
      '
      Me.b_RemoveWb.Location = New System.Drawing.Point(520, 13)
      Me.b_RemoveWb.Name = "b_RemoveWb"
      Me.b_RemoveWb.Size = New System.Drawing.Size(75, 23)
      Me.b_RemoveWb.TabIndex = 2
      Me.b_RemoveWb.Text = "Usuń"
      Me.b_RemoveWb.UseVisualStyleBackColor = True
      '
      'cb_wbRemoveAdd
      '
      Me.cb_wbRemoveAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.cb_wbRemoveAdd.AutoSize = True
      Me.cb_wbRemoveAdd.Location = New System.Drawing.Point(723, 17)
      Me.cb_wbRemoveAdd.Name = "cb_wbRemoveAdd"
      Me.cb_wbRemoveAdd.Size = New System.Drawing.Size(44, 13)
      Me.cb_wbRemoveAdd.TabIndex = 4
      Me.cb_wbRemoveAdd.Text = "Status:"
      '
      'l_wbRemoveAdd
      '
      Me.l_wbRemoveAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.l_wbRemoveAdd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.l_wbRemoveAdd.FormattingEnabled = True
      Me.l_wbRemoveAdd.Location = New System.Drawing.Point(771, 14)
      Me.l_wbRemoveAdd.Name = "l_wbRemoveAdd"
      Me.l_wbRemoveAdd.Size = New System.Drawing.Size(147, 21)
      Me.l_wbRemoveAdd.TabIndex = 3
      Me.l_wbRemoveAdd.TabStop = False
      '
      'dtp_wbDate2
      '
      Me.dtp_wbDate2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.dtp_wbDate2.FormattingEnabled = True
      Me.dtp_wbDate2.Location = New System.Drawing.Point(64, 14)
      Me.dtp_wbDate2.Name = "dtp_wbDate2"
      Me.dtp_wbDate2.Size = New System.Drawing.Size(369, 21)
      Me.dtp_wbDate2.TabIndex = 0
      '
      'l_wbDate2
      '
      Me.l_wbDate2.AutoSize = True
      Me.l_wbDate2.Location = New System.Drawing.Point(13, 17)
      Me.l_wbDate2.Name = "l_wbDate2"
      Me.l_wbDate2.Size = New System.Drawing.Size(45, 13)
      Me.l_wbDate2.TabIndex = 1
      Me.l_wbDate2.Text = "Autokat:"
      '
      'dgv_Wb
      '
      Me.dgv_Wb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.dgv_Wb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
      Me.dgv_Wb.BodyInnerHTML = Nothing
      Me.dgv_Wb.BodyInnerText = Nothing
      Me.dgv_Wb.EnterToBR = False
      Me.dgv_Wb.FontSize = WinHtmlEditor.FontSize.N2
      Me.dgv_Wb.Location = New System.Drawing.Point(3, 75)
      Me.dgv_Wb.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
      Me.dgv_Wb.Name = "dgv_Wb"
      Me.dgv_Wb.ShowToolBar = True
      Me.dgv_Wb.ShowWb = True
      Me.dgv_Wb.Size = New System.Drawing.Size(931, 477)
      Me.dgv_Wb.TabIndex = 1
      Me.dgv_Wb.WebBrowserShortcutsEnabled = True
      '
      't_odb
      '
      Me.t_odb.Controls.Add(Me.p_RCP_delegacje)
      Me.t_odb.Controls.Add(Me.tb_RcpLog)
      Me.t_odb.Location = New System.Drawing.Point(4, 22)
      Me.t_odb.Name = "t_odb"
      Me.t_odb.Padding = New System.Windows.Forms.Padding(3)
      Me.t_odb.Size = New System.Drawing.Size(937, 557)
      Me.t_odb.TabIndex = 1
      Me.t_odb.Text = "Szybkie odpiecia"
      Me.t_odb.UseVisualStyleBackColor = True
      '
      'p_RCP_delegacje
      '
      Me.p_RCP_delegacje.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.p_RCP_delegacje.Controls.Add(Me.b_Rcp_God)
      Me.p_RCP_delegacje.Controls.Add(Me.b_Rcp_Test)
      Me.p_RCP_delegacje.Location = New System.Drawing.Point(318, 508)
      Me.p_RCP_delegacje.Name = "p_RCP_delegacje"
      Me.p_RCP_delegacje.Size = New System.Drawing.Size(297, 43)
      Me.p_RCP_delegacje.TabIndex = 3
      '
      'b_Rcp_God
      '
      Me.b_Rcp_God.Anchor = System.Windows.Forms.AnchorStyles.None
      Me.b_Rcp_God.Location = New System.Drawing.Point(26, 8)
      Me.b_Rcp_God.Name = "b_Rcp_God"
      Me.b_Rcp_God.Size = New System.Drawing.Size(116, 23)
      Me.b_Rcp_God.TabIndex = 1
      Me.b_Rcp_God.Text = "Dodaj z pliku..."
      Me.b_Rcp_God.UseVisualStyleBackColor = True
      '
      'b_Rcp_Test
      '
      Me.b_Rcp_Test.Anchor = System.Windows.Forms.AnchorStyles.None
      Me.b_Rcp_Test.Location = New System.Drawing.Point(157, 8)
      Me.b_Rcp_Test.Name = "b_Rcp_Test"
      Me.b_Rcp_Test.Size = New System.Drawing.Size(116, 23)
      Me.b_Rcp_Test.TabIndex = 2
      Me.b_Rcp_Test.Text = "Pokaż rekordy"
      Me.b_Rcp_Test.UseVisualStyleBackColor = True
      '
      'tb_RcpLog
      '
      Me.tb_RcpLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.tb_RcpLog.Location = New System.Drawing.Point(6, 6)
      Me.tb_RcpLog.Multiline = True
      Me.tb_RcpLog.Name = "tb_RcpLog"
      Me.tb_RcpLog.ReadOnly = True
      Me.tb_RcpLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
      Me.tb_RcpLog.Size = New System.Drawing.Size(925, 493)
      Me.tb_RcpLog.TabIndex = 0
      '
      'm_M
      '
      Me.m_M.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.m_M.AutoSize = False
      Me.m_M.Dock = System.Windows.Forms.DockStyle.None
      Me.m_M.ImageScalingSize = New System.Drawing.Size(20, 20)
      Me.m_M.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M_Plik, Me.M_Print})
      Me.m_M.Location = New System.Drawing.Point(0, 83)
      Me.m_M.Name = "m_M"
      Me.m_M.Size = New System.Drawing.Size(966, 24)
      Me.m_M.TabIndex = 1
      Me.m_M.Text = "m_M"
      '
      'M_Plik
      '
      Me.M_Plik.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M_NewList, Me.M_SaveList})
      Me.M_Plik.Name = "M_Plik"
      Me.M_Plik.Size = New System.Drawing.Size(53, 20)
      Me.M_Plik.Text = "Nowa"
      '
      'M_NewList
      '
      Me.M_NewList.Name = "M_NewList"
      Me.M_NewList.Size = New System.Drawing.Size(105, 22)
      Me.M_NewList.Text = "Od nowa"
      '
      'M_SaveList
      '
      Me.M_SaveList.Name = "M_SaveList"
      Me.M_SaveList.Size = New System.Drawing.Size(102, 6)
      '
      'M_Print
      '
      Me.M_Print.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M_PrintList, Me.M_PrintMail, Me.ToolStripSeparator2, Me.M_PrintMailMore, Me.M_PrintMailRep, Me.M_PrintSave})
      Me.M_Print.Name = "M_Print"
      Me.M_Print.Size = New System.Drawing.Size(57, 20)
      Me.M_Print.Text = "Wysłnij"
      '
      'M_PrintList
      '
      Me.M_PrintList.Name = "M_PrintList"
      Me.M_PrintList.Size = New System.Drawing.Size(185, 22)
      Me.M_PrintList.Text = "Zapisz plik Excel"
      '
      'M_PrintMail
      '
      Me.M_PrintMail.Name = "M_PrintMail"
      Me.M_PrintMail.Size = New System.Drawing.Size(185, 22)
      Me.M_PrintMail.Text = "Wiadomość email"
      '
      'ToolStripSeparator2
      '
      Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
      Me.ToolStripSeparator2.Size = New System.Drawing.Size(182, 6)
      '
      'M_PrintMailMore
      '
      Me.M_PrintMailMore.Name = "M_PrintMailMore"
      Me.M_PrintMailMore.Size = New System.Drawing.Size(185, 22)
      Me.M_PrintMailMore.Text = "Wyślij wszystko"
      '
      'M_PrintMailRep
      '
      Me.M_PrintMailRep.Name = "M_PrintMailRep"
      Me.M_PrintMailRep.Size = New System.Drawing.Size(185, 22)
      Me.M_PrintMailRep.Text = "Wyślij ponownie"
      '
      'M_PrintSave
      '
      Me.M_PrintSave.Name = "M_PrintSave"
      Me.M_PrintSave.Size = New System.Drawing.Size(185, 22)
      Me.M_PrintSave.Text = "Test Zapis (jeszcze"
      '
      'p_Report
      '
      Me.p_Report.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.p_Report.Location = New System.Drawing.Point(750, 115)
      Me.p_Report.Name = "p_Report"
      Me.p_Report.Size = New System.Drawing.Size(200, 13)
      Me.p_Report.TabIndex = 2
      Me.p_Report.Text = "---"
      Me.p_Report.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      's_List
      '
      Me.s_List.WorkerReportsProgress = True
      Me.s_List.WorkerSupportsCancellation = True
      '
      's_Rcp
      '
      Me.s_Rcp.WorkerReportsProgress = True
      Me.s_Rcp.WorkerSupportsCancellation = True
      '
      'p_Banner
      '
      Me.p_Banner.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
      Me.p_Banner.BackColor = System.Drawing.Color.DarkOrange
      Me.p_Banner.Controls.Add(Me.b_Settings)
      Me.p_Banner.Controls.Add(Me.b_Help)
      Me.p_Banner.Controls.Add(Me.b_About)
      Me.p_Banner.Controls.Add(Me.l_Program)
      Me.p_Banner.Controls.Add(Me.l_Prog)
      Me.p_Banner.Controls.Add(Me.pb_logo)
      Me.p_Banner.Dock = System.Windows.Forms.DockStyle.Top
      Me.p_Banner.Location = New System.Drawing.Point(0, 0)
      Me.p_Banner.Name = "p_Banner"
      Me.p_Banner.Size = New System.Drawing.Size(966, 82)
      Me.p_Banner.TabIndex = 3
      '
      'b_Settings
      '
      Me.b_Settings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.b_Settings.BackColor = System.Drawing.Color.Transparent
      Me.b_Settings.BackgroundImage = CType(AppImages.Settings(), System.Drawing.Image)
      Me.b_Settings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
      Me.b_Settings.FlatAppearance.BorderColor = System.Drawing.Color.SaddleBrown
      Me.b_Settings.FlatAppearance.BorderSize = 0
      Me.b_Settings.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
      Me.b_Settings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
      Me.b_Settings.Font = New System.Drawing.Font("Segoe UI Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
      Me.b_Settings.ForeColor = System.Drawing.Color.White
      Me.b_Settings.Location = New System.Drawing.Point(872, 28)
      Me.b_Settings.Name = "b_Settings"
      Me.b_Settings.Size = New System.Drawing.Size(30, 30)
      Me.b_Settings.TabIndex = 8
      Me.b_Settings.UseCompatibleTextRendering = True
      Me.b_Settings.UseVisualStyleBackColor = False
      '
      'b_Help
      '
      Me.b_Help.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.b_Help.BackColor = System.Drawing.Color.Transparent
      Me.b_Help.BackgroundImage = CType(AppImages.Help(), System.Drawing.Image)
      Me.b_Help.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
      Me.b_Help.FlatAppearance.BorderColor = System.Drawing.Color.SaddleBrown
      Me.b_Help.FlatAppearance.BorderSize = 0
      Me.b_Help.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
      Me.b_Help.FlatStyle = System.Windows.Forms.FlatStyle.Flat
      Me.b_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
      Me.b_Help.ForeColor = System.Drawing.Color.White
      Me.b_Help.Location = New System.Drawing.Point(835, 28)
      Me.b_Help.Name = "b_Help"
      Me.b_Help.Size = New System.Drawing.Size(30, 30)
      Me.b_Help.TabIndex = 7
      Me.b_Help.UseCompatibleTextRendering = True
      Me.b_Help.UseVisualStyleBackColor = False
      '
      'b_About
      '
      Me.b_About.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.b_About.BackgroundImage = CType(AppImages.About(), System.Drawing.Image)
      Me.b_About.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
      Me.b_About.FlatAppearance.BorderColor = System.Drawing.Color.SaddleBrown
      Me.b_About.FlatAppearance.BorderSize = 0
      Me.b_About.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
      Me.b_About.FlatStyle = System.Windows.Forms.FlatStyle.Flat
      Me.b_About.Font = New System.Drawing.Font("Segoe UI Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
      Me.b_About.ForeColor = System.Drawing.Color.White
      Me.b_About.Location = New System.Drawing.Point(910, 28)
      Me.b_About.Name = "b_About"
      Me.b_About.Size = New System.Drawing.Size(30, 30)
      Me.b_About.TabIndex = 9
      Me.b_About.UseCompatibleTextRendering = True
      Me.b_About.UseVisualStyleBackColor = True
      '
      'l_Program
      '
      Me.l_Program.AutoSize = True
      Me.l_Program.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.l_Program.ForeColor = System.Drawing.Color.White
      Me.l_Program.Location = New System.Drawing.Point(97, 46)
      Me.l_Program.Name = "l_Program"
      Me.l_Program.Size = New System.Drawing.Size(434, 20)
      Me.l_Program.TabIndex = 2
      Me.l_Program.Text = "Narzędzie do załatwiania obecnej rzeczy"
      '
      'l_Prog
      '
      Me.l_Prog.AutoSize = True
      Me.l_Prog.Font = New System.Drawing.Font("Segoe Script", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.l_Prog.ForeColor = System.Drawing.Color.White
      Me.l_Prog.Location = New System.Drawing.Point(92, 5)
      Me.l_Prog.Name = "l_Prog"
      Me.l_Prog.Size = New System.Drawing.Size(214, 45)
      Me.l_Prog.TabIndex = 1
      Me.l_Prog.Text = "NexoConfig"
      '
      'pb_logo
      '
      Me.pb_logo.Image = CType(AppImages.Logo(), System.Drawing.Image)
      Me.pb_logo.Location = New System.Drawing.Point(22, 12)
      Me.pb_logo.Name = "pb_logo"
      Me.pb_logo.Size = New System.Drawing.Size(60, 60)
      Me.pb_logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
      Me.pb_logo.TabIndex = 0
      Me.pb_logo.TabStop = False
      '
      's_List4
      '
      Me.s_List4.WorkerReportsProgress = True
      Me.s_List4.WorkerSupportsCancellation = True
      '
      'tmr_List2
      '
      Me.tmr_List2.Interval = 5000
      '
      'pf
      '
      Me.pf.Location = New System.Drawing.Point(0, 698)
      Me.pf.Name = "pf"
      Me.pf.Size = New System.Drawing.Size(966, 22)
      Me.pf.TabIndex = 5
      Me.pf.Text = "---"
      '
      'n
      '
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
      Me.ClientSize = New System.Drawing.Size(966, 720)
      Me.ControlBox = False
      Me.Controls.Add(Me.pf)
      Me.Controls.Add(Me.p_Banner)
      Me.Controls.Add(Me.m_M)
      Me.Controls.Add(Me.p_Report)
      Me.Controls.Add(Me.tc)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
      Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
      Me.MainMenuStrip = Me.m_M
      Me.MinimumSize = New System.Drawing.Size(966, 720)
      Me.Name = "n"
      Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
      Me.Text = "NexoConfig"
      Me.tc.ResumeLayout(False)
      Me.t1.ResumeLayout(False)
      Me.t1.PerformLayout()
      CType(Me.n_Hour, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.n_Date2, System.ComponentModel.ISupportInitialize).EndInit()
      Me.p_Zapisz.ResumeLayout(False)
      Me.cms_LNew.ResumeLayout(False)
      CType(Me.dgv_L2, System.ComponentModel.ISupportInitialize).EndInit()
      Me.cms_List2.ResumeLayout(False)
      Me.t2.ResumeLayout(False)
      Me.t2.PerformLayout()
      Me.p_Lekcja24.ResumeLayout(False)
      CType(Me.dgv_L24, System.ComponentModel.ISupportInitialize).EndInit()
      Me.t3.ResumeLayout(False)
      Me.p_Przesuniecia.ResumeLayout(False)
      Me.gb_Rcp.ResumeLayout(False)
      Me.gb_Kandydaci.ResumeLayout(False)
      Me.gb_Kandydaci.PerformLayout()
      Me.gb_Ogranicz.ResumeLayout(False)
      Me.gb_Ogranicz.PerformLayout()
      CType(Me.n_OLRozmiar, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.n_OLPrzydzial, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.n_OLPorzadek, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.n_OLPrzenies, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.n_OLPrzedmioty, System.ComponentModel.ISupportInitialize).EndInit()
      Me.t4.ResumeLayout(False)
      Me.t4.PerformLayout()
      Me.t_odb.ResumeLayout(False)
      Me.t_odb.PerformLayout()
      Me.p_RCP_delegacje.ResumeLayout(False)
      Me.m_M.ResumeLayout(False)
      Me.m_M.PerformLayout()
      Me.p_Banner.ResumeLayout(False)
      Me.p_Banner.PerformLayout()
      CType(Me.pb_logo, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ResumeLayout(False)
      Me.PerformLayout()

   End Sub

    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents t1 As System.Windows.Forms.TabPage
    Friend WithEvents b_Logout As System.Windows.Forms.Button
    Friend WithEvents tb_Staff As System.Windows.Forms.TextBox
    Friend WithEvents l_Staff As System.Windows.Forms.Label
    Friend WithEvents n_Hour As System.Windows.Forms.NumericUpDown
    Friend WithEvents n_Date2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents l_Event As System.Windows.Forms.Label
    Friend WithEvents d_Date2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents d_Date1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents l_Date As System.Windows.Forms.Label
    Friend WithEvents cb_Period As System.Windows.Forms.ComboBox
    Friend WithEvents l_Period As System.Windows.Forms.Label
    Friend WithEvents p_Zapisz As System.Windows.Forms.Panel
    Friend WithEvents b_SaveList As SplitButton.SplitButton
    Friend WithEvents cms_LNew As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmi_LNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi_LSaveTo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi_LSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi_LSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents b_ExportRtf As System.Windows.Forms.Button
    Friend WithEvents b_ExportPdf As System.Windows.Forms.Button
    Friend WithEvents l_Description As System.Windows.Forms.Label
    Friend WithEvents dgv_L2 As System.Windows.Forms.DataGridView
    Friend WithEvents dgvcb_LRemove As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgvtb_LId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvtb_LClass As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvtb_LStudents As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvtb_LDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvtb_LTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvtb_LAura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvtb_LTaskCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvtb_LCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvtb_Sign As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvtb_LTeacher As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvtb_LTeachers As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvtb_LSubject As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvtb_LClasses As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvtb_Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cms_List2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmi_ListRemoveRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents separator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmi_L2MarkThisDayTo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi_L2MarkThisDayFrom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi_L2MarkThisDayAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents separator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmi_Zaplanuj As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi_L3MarkThisDayAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t2 As System.Windows.Forms.TabPage
    Friend WithEvents p_Lekcja24 As System.Windows.Forms.Panel
    Friend WithEvents b_History As System.Windows.Forms.Button
    Friend WithEvents b_Podziel As System.Windows.Forms.Button
    Friend WithEvents b_NewLesson As System.Windows.Forms.Button
    Friend WithEvents b_RemoveLesson As System.Windows.Forms.Button
    Friend WithEvents tb_Subject As System.Windows.Forms.TextBox
    Friend WithEvents l_Subject As System.Windows.Forms.Label
    Friend WithEvents b_RemoveAll As System.Windows.Forms.Button
    Friend WithEvents cb_Teacher As System.Windows.Forms.ComboBox
    Friend WithEvents l_Teacher As System.Windows.Forms.Label
    Friend WithEvents dtp_Date2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents l_Date2 As System.Windows.Forms.Label
    Friend WithEvents dtp_Date1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents l_Date1 As System.Windows.Forms.Label
    Friend WithEvents l_History As System.Windows.Forms.Label
    Friend WithEvents dgv_L24 As System.Windows.Forms.DataGridView
    Friend WithEvents dgvtb_L24Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvtb_L24Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvtb_L24AddedBy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvtb_L24Type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvtb_L24FullText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvtb_L24Classes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvtb_L24Hours As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvtb_L24Teacher As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvtb_L24Teachers As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvtb_L24Subject As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents t3 As System.Windows.Forms.TabPage
    Friend WithEvents p_Przesuniecia As System.Windows.Forms.Panel
    Friend WithEvents gb_Rcp As System.Windows.Forms.GroupBox
    Friend WithEvents b_Rcp_Load As System.Windows.Forms.Button
    Friend WithEvents b_Rcp_Save As System.Windows.Forms.Button
    Friend WithEvents b_Rcp_Add As System.Windows.Forms.Button
    Friend WithEvents b_Rcp_Remove As System.Windows.Forms.Button
    Friend WithEvents b_Start As System.Windows.Forms.Button
    Friend WithEvents b_Cancel As System.Windows.Forms.Button
    Friend WithEvents gb_Kandydaci As System.Windows.Forms.GroupBox
    Friend WithEvents b_Code As System.Windows.Forms.Label
    Friend WithEvents b_Code2 As System.Windows.Forms.ComboBox
    Friend WithEvents b_Save As System.Windows.Forms.CheckBox
    Friend WithEvents cbc_OPorzadke As PresentationControls.CheckBoxComboBox
    Friend WithEvents cbc_Oprzedmioty As PresentationControls.CheckBoxComboBox
    Friend WithEvents tb_OPrzedmiot As System.Windows.Forms.TextBox
    Friend WithEvents cbc_OPrzydzial As PresentationControls.CheckBoxComboBox
    Friend WithEvents l_O2 As System.Windows.Forms.Label
    Friend WithEvents l_RowID As System.Windows.Forms.Label
    Friend WithEvents l_O3 As System.Windows.Forms.Label
    Friend WithEvents tb_ODrugieGrupy As System.Windows.Forms.TextBox
    Friend WithEvents l_OPrzydzial As System.Windows.Forms.Label
    Friend WithEvents l_ORoznicaMinut As System.Windows.Forms.Label
    Friend WithEvents l_OKryteria As System.Windows.Forms.Label
    Friend WithEvents l_OZakres As System.Windows.Forms.Label
    Friend WithEvents cb_OKlasa As System.Windows.Forms.ComboBox
    Friend WithEvents l_OKlasa As System.Windows.Forms.Label
    Friend WithEvents l_O16x16 As System.Windows.Forms.Label
    Friend WithEvents cb_OId As System.Windows.Forms.ComboBox
    Friend WithEvents l_OId As System.Windows.Forms.Label
    Friend WithEvents tb_OKod As System.Windows.Forms.ComboBox
    Friend WithEvents l_OKod As System.Windows.Forms.Label
    Friend WithEvents tb_OPrzenies As System.Windows.Forms.Label
    Friend WithEvents cb_ODnia As System.Windows.Forms.ComboBox
    Friend WithEvents l_LZakres As System.Windows.Forms.Label
    Friend WithEvents l_Sal As System.Windows.Forms.Label
    Friend WithEvents cb_Przedmiot As System.Windows.Forms.ComboBox
    Friend WithEvents l_Data As System.Windows.Forms.Label
    Friend WithEvents tb_Kod As System.Windows.Forms.TextBox
    Friend WithEvents l_Kod As System.Windows.Forms.Label
    Friend WithEvents tb_Nauczyciel As System.Windows.Forms.TextBox
    Friend WithEvents l_RCP As System.Windows.Forms.Label
    Friend WithEvents tb_RCPNazwa As System.Windows.Forms.TextBox
    Friend WithEvents ls_Linie As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents ls_Linia1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ls_Linia2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ls_Linia4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ls_Linia3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents gb_Ogranicz As System.Windows.Forms.GroupBox
    Friend WithEvents cb_LZakres As System.Windows.Forms.ComboBox
    Friend WithEvents l_OLZakres As System.Windows.Forms.Label
    Friend WithEvents cb_OLRozmiar As System.Windows.Forms.CheckBox
    Friend WithEvents n_OLRozmiar As System.Windows.Forms.NumericUpDown
    Friend WithEvents l_OLRozmiar As System.Windows.Forms.Label
    Friend WithEvents n_OLPrzydzial As System.Windows.Forms.NumericUpDown
    Friend WithEvents cb_OLPrzydzial As System.Windows.Forms.CheckBox
    Friend WithEvents n_OLPorzadek As System.Windows.Forms.NumericUpDown
    Friend WithEvents cb_OLPorzadek As System.Windows.Forms.CheckBox
    Friend WithEvents n_OLPrzenies As System.Windows.Forms.NumericUpDown
    Friend WithEvents cb_OL5d As System.Windows.Forms.ComboBox
    Friend WithEvents cb_OLPrzenys As System.Windows.Forms.CheckBox
    Friend WithEvents n_OLPrzedmioty As System.Windows.Forms.NumericUpDown
    Friend WithEvents cb_OLPrzedmioty As System.Windows.Forms.ComboBox
    Friend WithEvents l_OLPrzenies As System.Windows.Forms.Label
    Friend WithEvents l_OLPorzadek As System.Windows.Forms.Label
    Friend WithEvents l_OLPrzedmioty As System.Windows.Forms.Label
    Friend WithEvents l_OLPrzydzial As System.Windows.Forms.Label
    Friend WithEvents cb_OLPrzydzial2 As System.Windows.Forms.CheckBox
    Friend WithEvents l_OLPrzydzial2 As System.Windows.Forms.Label
    Friend WithEvents tb_OLPrzydzial2 As System.Windows.Forms.TextBox
    Friend WithEvents t4 As System.Windows.Forms.TabPage
    Friend WithEvents b_ClearWB As System.Windows.Forms.Button
    Friend WithEvents l_wbDescription As System.Windows.Forms.Label
    Friend WithEvents tb_WbDescr As System.Windows.Forms.TextBox
    Friend WithEvents l_wbDate1 As System.Windows.Forms.Label
    Friend WithEvents b_RemoveWb As System.Windows.Forms.Button
    Friend WithEvents cb_wbRemoveAdd As System.Windows.Forms.Label
    Friend WithEvents l_wbRemoveAdd As System.Windows.Forms.ComboBox
    Friend WithEvents dtp_wbDate2 As System.Windows.Forms.ComboBox
    Friend WithEvents l_wbDate2 As System.Windows.Forms.Label
    Friend WithEvents dgv_Wb As WinHtmlEditor.HtmlEditor
    Friend WithEvents t_odb As System.Windows.Forms.TabPage
    Friend WithEvents p_RCP_delegacje As System.Windows.Forms.Panel
    Friend WithEvents b_Rcp_God As System.Windows.Forms.Button
    Friend WithEvents b_Rcp_Test As System.Windows.Forms.Button
    Friend WithEvents tb_RcpLog As System.Windows.Forms.TextBox
    Friend WithEvents m_M As System.Windows.Forms.MenuStrip
    Friend WithEvents M_Plik As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M_NewList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M_SaveList As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents M_Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M_PrintList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M_PrintMail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents M_PrintMailMore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M_PrintMailRep As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M_PrintSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents p_Report As System.Windows.Forms.Label
    Friend WithEvents s_List As System.ComponentModel.BackgroundWorker
    Friend WithEvents s_Rcp As System.ComponentModel.BackgroundWorker
    Friend WithEvents p_Banner As System.Windows.Forms.Panel
    Friend WithEvents b_Settings As System.Windows.Forms.Button
    Friend WithEvents b_Help As System.Windows.Forms.Button
    Friend WithEvents b_About As System.Windows.Forms.Button
    Friend WithEvents l_Program As System.Windows.Forms.Label
    Friend WithEvents l_Prog As System.Windows.Forms.Label
    Friend WithEvents pb_logo As System.Windows.Forms.PictureBox
    Friend WithEvents s_List4 As System.ComponentModel.BackgroundWorker
    Friend WithEvents s_Replac As System.ComponentModel.BackgroundWorker
    Friend WithEvents tmr_List2 As System.Windows.Forms.Timer
    Friend WithEvents tt_ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents pf As FormStatusBar

End Class
End Namespace
