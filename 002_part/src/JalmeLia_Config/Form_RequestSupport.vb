' Collects a support request from four required text fields and posts it as multipart form data to
' a remote endpoint, along with machine and OS details and values built from the settings. When
' the attach box is checked, it first stages copies of the program's data, settings and licence
' files in a folder, zips that folder and then deletes it. The zip is then read back and added as
' a file part. The reply body decides whether the form closes or shows an error.
Imports System.Net
Imports System.Net.Http

Namespace JalmeLia_Config
Public Class Form_RequestSupport
    Private Async Sub SendBtn_Click(sender As Object, e As EventArgs) Handles btnSendRequest.Click

        ' Any empty field stops the send before the cursor changes or any file work happens.
        If txtName.Text.Length = 0 Or txtEmail.Text.Length = 0 Or txtPhone.Text.Length = 0 Or txtMessage.Text.Length = 0 Then
            MsgBox(헅.돊뎝, MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The wait cursor is reset after the Try block, so it is restored on success, on failure
        ' and after any caught exception.
        Cursor = Cursors.WaitCursor

        Try

            '---- Załączanie danych programu                    
            If chkAttachServiceData.Checked = True Then

                '-- Jeżeli istnieje folder, to go usuń - by zrobić miejsce na nowe dane                         
                If IO.Directory.Exists(Tools.Paths.DataFolder & 헅.돊뎤) = True Then
                    ' Removing the old folder and zip first matters because File.Copy here does
                    ' not overwrite and ZipFile.CreateFromDirectory throws if the target zip
                    ' already exists.
                    IO.Directory.Delete(Tools.Paths.DataFolder & 헅.돊뎤, True)
                End If

                '-- Jeżeli istnieje plik .zip - usuń go 
                If IO.File.Exists(Tools.Paths.DataFolder & 헅.돊덗) = True Then
                    IO.File.Delete(Tools.Paths.DataFolder & 헅.돊덗)
                End If

                IO.Directory.CreateDirectory(Tools.Paths.DataFolder & 헅.돊뎤)

                '-- Skopiuj dane
                IO.File.Copy(Tools.Paths.DataFolder & 헅.덨뎒, Tools.Paths.DataFolder & 헅.돊뎜)

                IO.File.Copy(Tools.Paths.SettingsFile, Tools.Paths.DataFolder & 헅.돊돀)
                IO.File.Copy(Tools.Paths.LicenceFile, Tools.Paths.DataFolder & 헅.돊덕)

                '-- Stwórz archiwum .zip - folder z danymi
                IO.Compression.ZipFile.CreateFromDirectory(Tools.Paths.DataFolder & 헅.돊뎤, Tools.Paths.DataFolder & 헅.돊덗, IO.Compression.CompressionLevel.Optimal, False)

                '-- Usuń folder z danymi
                IO.Directory.Delete(Tools.Paths.DataFolder & 헅.돊뎤, True)

            End If
            '----

            Dim Status As String
            ' Status keeps this default unless the server answers with a success code, so a failed
            ' request ends up in the error branch showing this default text.
            Status = 헅.뎋

            Using client As New HttpClient


                Using formData = New MultipartFormDataContent

                    formData.Add(New StringContent(txtName.Text), 헅.뎮뎋)
                    formData.Add(New StringContent(txtEmail.Text), 헅.덡돀)
                    formData.Add(New StringContent(txtPhone.Text), 헅.돉덺)
                    formData.Add(New StringContent(txtMessage.Text), 헅.뎮뎄)

                    formData.Add(New StringContent(헅.뎍덹), 헅.뎍덺)
                    ' Four settings values are passed through Tools.덒 and sent as one field.
                    formData.Add(New StringContent(Tools.덒(Tools.Settings(헅.덻더), Tools.Settings(헅.덻덥), Tools.Settings(헅.돉뎘), Tools.Settings(헅.덻덝))), 헅.돊뎟)

                    formData.Add(New StringContent(Tools.뎮더.뎾), 헅.돊덾)
                    formData.Add(New StringContent(Tools.뎮더.뎐), 헅.돊더)
                    formData.Add(New StringContent(Tools.뎮더.뎻), 헅.돊덝)
                    formData.Add(New StringContent(Dns.GetHostName), 헅.돊덥)
                    formData.Add(New StringContent(My.Computer.Info.OSFullName & 헅.덡뎮 & My.Computer.Info.OSVersion & 헅.덡뎮 & If(Environment.Is64BitOperatingSystem = True, 헅.덨더, 헅.덨덾)), 헅.돊덿)

                    If chkAttachServiceData.Checked = True Then
                        ' The whole zip is read into memory and sent as a file part with its own
                        ' field and file name.
                        formData.Add(New ByteArrayContent(IO.File.ReadAllBytes(Tools.Paths.DataFolder & 헅.돊덗)), 헅.돊뎪, 헅.돊뎰)
                    End If

                    Dim response = Await client.PostAsync(헅.돊뎒, formData)

                    ' The request counts as accepted only when the reply body exactly matches the
                    ' expected constant; any other body is shown to the user after the error
                    ' prefix.
                    If response.IsSuccessStatusCode = True Then
                        Status = Await response.Content.ReadAsStringAsync
                    End If


                    '-- Poinformuj o wyniku
                    If Status = 헅.덙 Then
                        MsgBox(헅.돊덫, MsgBoxStyle.Information)
                        Me.Close()
                    Else
                        MsgBox(헅.돊돆 & Status, MsgBoxStyle.Exclamation)
                    End If
                    '--

                End Using

            End Using

        Catch ex As Exception
            ' Errors from file staging, zipping or the HTTP call all end here, with the exception
            ' message appended.
            MsgBox(헅.돊덤 & ex.Message)
        End Try

        Cursor = Cursors.Default

    End Sub

    Private Sub KeyDown_Event(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        ' Escape closes the form without sending.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

    End Sub

    Private Sub Loading_Event(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
End Namespace
