Imports System.Net

Namespace JalmeLia_Config
Public Class Aktualizacja
    Dim tempFilePath As String = a.o.뎋()
    Sub New()

        ' To jest wymagane przez projektanta.
        InitializeComponent()

        ' Dodaj wszelkie inicjowanie po wywołaniu funkcji InitializeComponent().

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnOpenUpdateLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenUpdateLink.Click
        Try
            If Tools.뎮더.뎍덻.Contains(a.o.뎮뎖()) Then
                tempFilePath = System.IO.Path.GetTempPath + Guid.NewGuid.ToString + a.o.뎮뎖()
                Dim file As New WebClient
                AddHandler file.DownloadProgressChanged, AddressOf Client_DownloadProgressChanged
                AddHandler file.DownloadFileCompleted, AddressOf Client_DownloadFileCompleted
                file.DownloadFileAsync(New Uri(Tools.뎮더.뎍덻), tempFilePath)
                btnOpenUpdateLink.Visible = False
                ProgressBar.Visible = True
                Me.Cursor = Cursors.WaitCursor
            Else
                System.Diagnostics.Process.Start(Tools.뎮더.뎍덻)
            End If
        Catch ex As Exception
            MsgBox(a.o.뎮뎅() + ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Client_DownloadProgressChanged(ByVal sender As System.Object, ByVal e As System.Net.DownloadProgressChangedEventArgs)
        Dim bytesReceived As Double = e.BytesReceived
        Dim totalBytes As Double = e.TotalBytesToReceive
        If totalBytes <= 0 Then Return
        Dim percentage As Double = bytesReceived / totalBytes * 100
        ProgressBar.Value = CInt(Math.Truncate(percentage))
    End Sub

    Private Sub Client_DownloadFileCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        btnOpenUpdateLink.Visible = True
        ProgressBar.Visible = False
        Me.Cursor = Cursors.Default
        If e.Cancelled OrElse e.Error IsNot Nothing Then
            If e.Error IsNot Nothing Then
                MsgBox(a.o.뎮뎅() + e.Error.Message, MsgBoxStyle.Critical)
            End If
            Try
                If System.IO.File.Exists(tempFilePath) Then System.IO.File.Delete(tempFilePath)
            Catch
            End Try
            Return
        End If
        Call System.Diagnostics.Process.Start(tempFilePath)
        Call Application.Exit()
    End Sub

    Function RandomNumber(ByVal minValue As Integer, ByVal maxValue As Integer) As Object
        Call Randomize()
        Return CInt(Int((maxValue - minValue + 1) * Rnd() + minValue))
    End Function

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtCurrentVersion.Text = Tools.GetVersion()
        Dim randomValue As Integer = RandomNumber(1, 100)
        webVersionHistory.Navigate(a.o.뎮덹() & randomValue)
        webVersionHistory.Refresh(WebBrowserRefreshOption.Completely)
        If Tools.뎮더.뎍돉 = True Then
            lblMessage.Text = a.o.뎮뎊() + Tools.뎮더.뎍덷 + a.o.뎮덵()
            lblMessage.ForeColor = Color.OrangeRed
        Else
            btnOpenUpdateLink.Enabled = False
        End If
    End Sub

    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

End Class
End Namespace
