Namespace 쿦
    ''' <summary>The second HTTP SMS gateway: the same settings and reply, the message sent as a form post.</summary>
    Module 쿙
        Function 쿦(Номер As String) As String
            Return 쿯.쿦(Номер)
        End Function

        Function 쿦(Номер As String, Текст As String) As String()
            Return 쿯.Отправить(Номер, Текст, True)
        End Function

        Function 쿦(Код As Object) As String
            Return 쿯.쿦(Код)
        End Function
    End Module
End Namespace
