Namespace 쿦
    ''' <summary>
    ''' The report e-mail of the last send run: the output lines 쿖.쿦() wrote, as a message (shown, not sent).
    ''' </summary>
    Public Class 쾪
        ''' <summary>The argument is the mode's Boolean text (True by the time Main calls this).</summary>
        Public Function 쿗(Флаг As String) As String
            Dim Файл As String = Работа_с_БД.쿆 + 쿖.Файл_вывода
            Dim Письмо As New MimeKit.MimeMessage()
            Письмо.Subject = Файл
            Письмо.Body = New MimeKit.TextPart("plain") With {.Text = If(IO.File.Exists(Файл), IO.File.ReadAllText(Файл), Информация.쿙)}
            Return Письмо.ToString()
        End Function
    End Class
End Namespace
