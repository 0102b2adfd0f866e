' Help window that shows RTF files from a help folder next to the path given by Tools.ExePath. On
' load it shows the default help file. Selecting a topic shows the file whose name comes from
' Tools.ToFileName applied to the topic text. If a file is missing, the current content stays as
' it is.
Imports System.IO

Namespace JalmeLia_Config
Public Class InfoHelp

	Private Sub InfoHelp_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		If e.KeyCode = Keys.Escape Then Me.Close()
	End Sub

	Private Sub InfoHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' New Uri(...).LocalPath turns Tools.ExePath into a file-system path before the folder
		' name is appended.
		If File.Exists(New Uri(Tools.ExePath).LocalPath & "\내시각아이콘 HelpFiles\내시각아이콘 도움말.rtf") Then
			Me.HelpContent.LoadFile(New Uri(Tools.ExePath).LocalPath & "\내시각아이콘 HelpFiles\내시각아이콘 도움말.rtf")
		End If
	End Sub

	Private Sub HelpTopics_ItemSelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles HelpTopics.ItemSelectionChanged
		Try
			' The event fires on deselection as well, so a count of zero is ignored.
			If (Me.HelpTopics.SelectedItems.Count = 1) Then
				Dim 선택파일명 As String = Tools.ToFileName(Me.HelpTopics.SelectedItems(0).Text)
				If File.Exists(New Uri(Tools.ExePath).LocalPath & "\내시각아이콘 HelpFiles\" & 선택파일명 & ".rtf") Then
					Me.HelpContent.LoadFile(New Uri(Tools.ExePath).LocalPath & "\내시각아이콘 HelpFiles\" & 선택파일명 & ".rtf")
				End If

			End If
		Catch ex As Exception
			' A file that exists but fails to load shows this message instead of throwing.
			MsgBox("파일 손상⏰", MsgBoxStyle.Critical)
		End Try
	End Sub

	Private Sub HelpTopics_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpTopics.SelectedIndexChanged

	End Sub

End Class
End Namespace
