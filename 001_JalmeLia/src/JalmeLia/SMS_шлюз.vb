Imports System.Web
Namespace JalmeLia
    ''' <summary>
    ''' Listing-query variables ("{key}" of a configuration key), and the two HTTP SMS gateways (settings SmsUrl,
    ''' SmsUser, SmsPassword, SmsSender; the request of 002's SmsHelper.SendSms, GET SmsUrl/send?username=...; reply
    ''' "OK:id:parts" or "ERR:code" split on ":"). Phone numbers are checked and written as Tracker.Comunicator does for the modem.
    ''' </summary>
    Module SMS_шлюз
        Function Заменить_переменные(Запросы As List(Of String)) As Dictionary(Of String, String)
            Dim Изменения As New Dictionary(Of String, String)
            For Each Запрос As String In Запросы
                Dim Новый As String = Запрос
                For Each Пара As KeyValuePair(Of String, String) In Конфигурация
                    Новый = Новый.Replace("{" & Пара.Key & "}", Пара.Value)
                Next
                If Новый <> Запрос AndAlso Not Изменения.ContainsKey(Запрос) Then Изменения.Add(Запрос, Новый)
            Next
            Return Изменения
        End Function

        Function Полный_номер(Номер As String) As String
            Return CStr(Tracker.Comunicator.NumerCalaLista(Номер))
        End Function

        Function Номер_верен(Номер As String) As Boolean
            Return CBool(Tracker.Comunicator.PoprawnyNumer(Номер))
        End Function

        Function Отправить(Номер As String, Текст As String) As String()
            Return Отправить(Номер, Текст, False)
        End Function

        ''' <summary>The gateway's error code is its description.</summary>
        Function Описание_ошибки(Код As Object) As String
            Return CStr(Код)
        End Function

        ''' <summary>Sends as a query string (GET SmsUrl/send) or, for the second gateway, as a form post to SmsUrl.</summary>
        Friend Function Отправить(Номер As String, Текст As String, Форма As Boolean) As String()
            Try
                Dim Параметры As String = "username=" & HttpUtility.UrlEncode(Конфигурация(Информация.쿗쾼)) & "&password=" & HttpUtility.UrlEncode(Конфигурация(Информация.쿗퀆)) &
                    "&from=" & HttpUtility.UrlEncode(Конфигурация(Информация.쿗쿘)) & "&to=" & HttpUtility.UrlEncode(Номер) & "&message=" & HttpUtility.UrlEncode(Текст) & "&format=txt"
                Using Клиент As New Net.WebClient() With {.Encoding = Text.Encoding.UTF8}
                    Dim Ответ As String
                    If Форма Then
                        Клиент.Headers(Net.HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
                        Ответ = Клиент.UploadString(Конфигурация(Информация.쿗쿄), Параметры)
                    Else
                        Ответ = Клиент.DownloadString(Конфигурация(Информация.쿗쿄) & "/send?" & Параметры)
                    End If
                    Return Ответ.Trim.Split(":"c)
                End Using
            Catch Ошибка As Exception
                Return New String() {Информация.쾧, Ошибка.Message}
            End Try
        End Function
    End Module
End Namespace
