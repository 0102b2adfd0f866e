' GetDatafromDatabase under the name Главный_модуль calls (namespace 쿦 does not import JalmeLia).
Namespace 쿦
    Module 쾲
        Function 쿦(Отправитель As String, Сообщение As String) As Object
            Return JalmeLia.GetDatafromDatabase.SendEmailToFirm(Отправитель, Сообщение)
        End Function
        Function 쿦() As Object
            Return JalmeLia.GetDatafromDatabase.GetFirmCredentials()
        End Function
        Function 쿿() As Object
            Return JalmeLia.GetDatafromDatabase.rozliczeniaDB()
        End Function
        Function 쿦(Словарь As Dictionary(Of String, Double), Ключ As String, Значение As Double) As Object
            Return JalmeLia.GetDatafromDatabase.addtoDictionary(Словарь, Ключ, Значение)
        End Function
        Function 쿦(Словарь As Dictionary(Of String, Double)) As Object
            Return JalmeLia.GetDatafromDatabase.dictToString(Словарь)
        End Function
    End Module
End Namespace
