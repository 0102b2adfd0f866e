' Settings form for the SMS sender. On load, the stored sender, API URL and account values fill
' the form only when the doc.Text.호텔예약 setting equals doc.Text.홈택스. Saving writes that marker and
' all four values, persists them with Tools.Store.Save(False), then closes the form. Opening the
' sender drop-down rebuilds its list through SmsHelper.GetSenderNames, using whatever account and
' URL text is currently typed in.
Namespace JalmeLia_Config
Public Class Config
	Private Sub Config_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' On Error Resume Next skips any failed setting read, so the form still opens with the
		' remaining fields filled.
		On Error Resume Next
		If (Tools.Settings(doc.Text.호텔예약) = doc.Text.홈택스) Then
			Me.selSmsSender.Text = Tools.Settings(doc.Text.SMS발송사)
			Me.txtApiURL.Text = Tools.Settings(doc.Text.API)
			Me.txtSmsUsername.Text = Tools.Settings(doc.Text.계정아이디)
			Me.txtSmsPassword.Text = Tools.Settings(doc.Text.계정비밀번호)

		End If
		' This fallback runs whether or not settings were loaded, so an empty or whitespace-only
		' URL always becomes doc.Text.기본API.
		If (Me.txtApiURL.Text.Trim.Length = 0) Then
			Me.txtApiURL.Text = doc.Text.기본API
		End If
	End Sub

	Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
		On Error Resume Next
		' Writing the marker is what makes the next load take the branch that fills the form.
		Tools.Settings(doc.Text.호텔예약) = doc.Text.홈택스
		Tools.Settings(doc.Text.API) = Me.txtApiURL.Text
		Tools.Settings(doc.Text.SMS발송사) = Me.selSmsSender.Text
		Tools.Settings(doc.Text.계정아이디) = Me.txtSmsUsername.Text
		Tools.Settings(doc.Text.계정비밀번호) = Me.txtSmsPassword.Text
		Tools.Store.Save(False)

		Me.Close()

	End Sub

	Private Sub selSmsSender_SelectedIndexChanged(sender As Object, e As EventArgs) Handles selSmsSender.SelectedIndexChanged

	End Sub

	Private Sub selSmsSender_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selSmsSender.DropDown
		' The typed text is kept before binding because setting DataSource replaces the items; the
		' next line restores it only if the new list still contains it.
		Dim DropDown As String = Me.selSmsSender.Text : Me.selSmsSender.DataSource = SmsHelper.GetSenderNames(Me.txtSmsUsername.Text, Me.txtSmsPassword.Text, Me.txtApiURL.Text)
		If Me.selSmsSender.Items.Contains(DropDown) Then Me.selSmsSender.Text = DropDown
	End Sub

	Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
		Process.Start(doc.Text.닐슨)
	End Sub

	Private Sub Config_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
		If e.KeyCode = Keys.Escape Then Me.Close()
	End Sub

	Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
		Me.Close()
	End Sub
End Class
End Namespace
