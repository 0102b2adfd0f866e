Namespace JalmeLia
    ''' <summary>
    ''' The report e-mail of the last send run: the output lines Почта.Записать_вывод() wrote, as a message (shown, not sent).
    ''' </summary>
    Public Class Отчет
        ''' <summary>The argument is the mode's Boolean text (True by the time Main calls this).</summary>
        Public Function Сформировать(Флаг As String) As String
            Dim Файл As String = Работа_с_БД.Папка_конфигурации + Почта.Файл_вывода
            Dim Письмо As New MimeKit.MimeMessage()
            Письмо.Subject = Файл
            Письмо.Body = New MimeKit.TextPart("plain") With {.Text = If(IO.File.Exists(Файл), IO.File.ReadAllText(Файл), Информация.쿙)}
            Return Письмо.ToString()
        End Function
    End Class
End Namespace
