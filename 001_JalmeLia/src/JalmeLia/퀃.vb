Namespace JalmeLia
    ''' <summary>
    ''' Licence check of the console runner: 쿿 asks the licence service (setting LicenceUrl) about this machine,
    ''' 쾍 tells whether it answered that the licence is active (a reply starting "OK:"). Failures leave it inactive.
    ''' </summary>
    Public Class 퀃
        Private Активна As Boolean = False

        Public Sub 쿿()
            Try
                Using Клиент As New Net.WebClient()
                    Dim Ответ As Byte() = Клиент.UploadValues(My.Settings.LicenceUrl, New Specialized.NameValueCollection From {{"host", Сервер}})
                    Активна = Text.Encoding.UTF8.GetString(Ответ).Split(":"c)(0) = Информация.쿒
                End Using
            Catch
                Активна = False
            End Try
        End Sub

        Public Function 쾍() As Boolean
            Return Активна
        End Function
    End Class
End Namespace
