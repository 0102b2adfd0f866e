Namespace JalmeLia
    ''' <summary>The second HTTP SMS gateway: the same settings and reply, the message sent as a form post.</summary>
    Module SMS_шлюз_форма
        Function Полный_номер(Номер As String) As String
            Return SMS_шлюз.Полный_номер(Номер)
        End Function

        Function Отправить(Номер As String, Текст As String) As String()
            Return SMS_шлюз.Отправить(Номер, Текст, True)
        End Function

        Function Описание_ошибки(Код As Object) As String
            Return SMS_шлюз.Описание_ошибки(Код)
        End Function
    End Module
End Namespace
