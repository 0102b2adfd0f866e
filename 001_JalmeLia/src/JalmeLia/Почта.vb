Imports System.IO
Namespace JalmeLia
    ''' <summary>
    ''' First route: sends one e-mail over SMTP with the configuration's settings (host, port, sender, password), and
    ''' keeps the run's output lines (Строки_вывода), written to the output file by Записать_вывод() at the end of a send run.
    ''' </summary>
    Module Почта
        Public Строки_вывода As New List(Of String)
        Friend Const Файл_вывода As String = "output.txt"

        ''' <summary>Returns {Информация.쿒, ""} when the server took the message, else {Информация.쾧, error text}.</summary>
        Function Отправить(Адрес As String, Идентификатор As String, Тема As String, Текст As String, Копия As String) As String()
            Try
                Dim Письмо As New MimeKit.MimeMessage()
                Письмо.From.Add(MimeKit.MailboxAddress.Parse(Конфигурация(Информация.쿿쾻)))
                Письмо.To.Add(MimeKit.MailboxAddress.Parse(Адрес))
                If Копия.Length > 0 Then Письмо.Cc.Add(MimeKit.MailboxAddress.Parse(Копия))
                Письмо.Headers.Add("X-Id", Идентификатор)
                Письмо.Subject = Тема
                Письмо.Body = New MimeKit.TextPart("html") With {.Text = Текст}
                Using Клиент As New Classes.SmtpClientClass()
                    Клиент.Connect(Конфигурация(Информация.쿿쾚), CInt(Конфигурация(Информация.쿿쾱)), MailKit.Security.SecureSocketOptions.Auto)
                    If Клиент.Capabilities.HasFlag(MailKit.Net.Smtp.SmtpCapabilities.Authentication) Then Клиент.Authenticate(Конфигурация(Информация.쿿쾻), Конфигурация(Информация.쿿쿞))
                    Клиент.Send(Письмо)
                    Клиент.Disconnect(True)
                End Using
                Return New String() {Информация.쿒, Информация.쿙}
            Catch Ошибка As Exception
                Return New String() {Информация.쾧, Ошибка.Message}
            End Try
        End Function

        Sub Записать_вывод()
            File.WriteAllLines(Работа_с_БД.Папка_конфигурации + Файл_вывода, Строки_вывода)
        End Sub
    End Module
End Namespace
