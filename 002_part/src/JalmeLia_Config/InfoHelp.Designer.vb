Namespace JalmeLia_Config
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InfoHelp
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
		Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup(Global.My.Resources.Resources_HelpTopics.ListViewGroup1.Header, System.Windows.Forms.HorizontalAlignment.Left)
		Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup(Global.My.Resources.Resources_HelpTopics.ListViewGroup2.Header, System.Windows.Forms.HorizontalAlignment.Left)
		Dim ListViewGroup3 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup(Global.My.Resources.Resources_HelpTopics.ListViewGroup3.Header, System.Windows.Forms.HorizontalAlignment.Left)
		Dim id사진내시각아이콘_By_코드로_번지 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(Global.My.Resources.Resources_HelpTopics.id사진내시각아이콘_By_코드로_번지.Text)
		Dim id카카오스토리배경전환 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(Global.My.Resources.Resources_HelpTopics.id카카오스토리배경전환.Text)
		Dim id카카오스토리댓글 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(Global.My.Resources.Resources_HelpTopics.id카카오스토리댓글.Text)
		Dim id판매량_발행권_By_Channel As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(Global.My.Resources.Resources_HelpTopics.id판매량_발행권_By_Channel.Text)
		Dim id추천골뱅이 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(Global.My.Resources.Resources_HelpTopics.id추천골뱅이.Text)
		Dim id통계국세청 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(Global.My.Resources.Resources_HelpTopics.id통계국세청.Text)
		Dim id부동산 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(Global.My.Resources.Resources_HelpTopics.id부동산.Text)
		Dim id출고지시서 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(Global.My.Resources.Resources_HelpTopics.id출고지시서.Text)
		Dim id무료엑셀 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(Global.My.Resources.Resources_HelpTopics.id무료엑셀.Text)
		Dim id문의사항 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(Global.My.Resources.Resources_HelpTopics.id문의사항.Text)
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InfoHelp))
		Me.HelpTopics = New System.Windows.Forms.ListView()
		Me.HelpContent = New System.Windows.Forms.RichTextBox()
		Me.SuspendLayout()
		'
		'HelpTopics
		'
		Me.HelpTopics.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.HelpTopics.FullRowSelect = True
		ListViewGroup1.Header = Global.My.Resources.Resources_HelpTopics.ListViewGroup1.Header
		ListViewGroup1.Name = Global.My.Resources.Resources_HelpTopics.ListViewGroup1.Name
		ListViewGroup2.Header = Global.My.Resources.Resources_HelpTopics.ListViewGroup2.Header
		ListViewGroup2.Name = Global.My.Resources.Resources_HelpTopics.ListViewGroup2.Name
		ListViewGroup3.Header = Global.My.Resources.Resources_HelpTopics.ListViewGroup3.Header
		ListViewGroup3.Name = Global.My.Resources.Resources_HelpTopics.ListViewGroup3.Name
		Me.HelpTopics.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2, ListViewGroup3})
		Me.HelpTopics.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
		id사진내시각아이콘_By_코드로_번지.Group = ListViewGroup1
		id카카오스토리배경전환.Group = ListViewGroup2
		id카카오스토리댓글.Group = ListViewGroup1
		id판매량_발행권_By_Channel.Group = ListViewGroup1
		id추천골뱅이.Group = ListViewGroup1
		id통계국세청.Group = ListViewGroup2
		id부동산.Group = ListViewGroup3
		id출고지시서.Group = ListViewGroup3
		id무료엑셀.Group = ListViewGroup1
		id문의사항.Group = ListViewGroup3
		Me.HelpTopics.Items.AddRange(New System.Windows.Forms.ListViewItem() {id사진내시각아이콘_By_코드로_번지, id카카오스토리배경전환, id카카오스토리댓글, id판매량_발행권_By_Channel, id추천골뱅이, id통계국세청, id부동산, id출고지시서, id무료엑셀, id문의사항})
		Me.HelpTopics.Location = New System.Drawing.Point(12, 12)
		Me.HelpTopics.MultiSelect = False
		Me.HelpTopics.Name = Global.My.Resources.Resources_HelpTopics.HelpTopics.Name
		Me.HelpTopics.Size = New System.Drawing.Size(256, 576)
		Me.HelpTopics.TabIndex = 0
		Me.HelpTopics.TileSize = New System.Drawing.Size(250, 30)
		Me.HelpTopics.UseCompatibleStateImageBehavior = False
		Me.HelpTopics.View = System.Windows.Forms.View.Tile
		'
		'HelpContent
		'
		Me.HelpContent.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me.HelpContent.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.HelpContent.Location = New System.Drawing.Point(286, 12)
		Me.HelpContent.Name = Global.My.Resources.Resources_HelpTopics.HelpContent.Name
		Me.HelpContent.ReadOnly = True
		Me.HelpContent.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
		Me.HelpContent.Size = New System.Drawing.Size(624, 576)
		Me.HelpContent.TabIndex = 1
		Me.HelpContent.Text = Global.My.Resources.Resources_HelpTopics.HelpContent.Text
		'
		'InfoHelp
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.ControlLightLight
		Me.ClientSize = New System.Drawing.Size(922, 600)
		Me.Controls.Add(Me.HelpContent)
		Me.Controls.Add(Me.HelpTopics)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = Global.My.Resources.Resources_HelpTopics.InfoHelp.Name
		Me.Text = Global.My.Resources.Resources_HelpTopics.HelpTopics.Text
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents HelpTopics As System.Windows.Forms.ListView
	Friend WithEvents HelpContent As System.Windows.Forms.RichTextBox
End Class
End Namespace
