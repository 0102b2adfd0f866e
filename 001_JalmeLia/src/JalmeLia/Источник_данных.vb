Namespace JalmeLia
    ''' <summary>
    ''' Loads the rows to send (the listing query, first line of the listing-queries file), all of them or those whose
    ''' number is in a list, and tells whether a number was already sent on a route.
    ''' </summary>
    Public Class Источник_данных
        ''' <summary>The flag is False at every call; no other form of the data is read.</summary>
        Public Function Загрузить(Флаг As Boolean) As DataTable
            Dim Таблица As New DataTable()
            Using Адаптер As New SqlClient.SqlDataAdapter(Запросы_листинга.Прочитать()(0), JalmeLia.Connections.EntityConnection())
                Адаптер.Fill(Таблица)
            End Using
            Return Таблица
        End Function

        ''' <summary>The rows whose number is in the text, numbers separated by Информация.쿿쾤.</summary>
        Public Function Загрузить(Номера As String, Флаг As Boolean) As DataTable
            Dim Список As String() = Номера.Split(Информация.쿿쾤.ToCharArray()).Select(Function(Номер) Номер.Trim).ToArray()
            Dim Таблица As DataTable = Загрузить(Флаг)
            For Each Строка As DataRow In Таблица.Select()
                If Not Список.Contains(CStr(Строка(Информация.쿗쿪))) Then Строка.Delete()
            Next
            Таблица.AcceptChanges()
            Return Таблица
        End Function

        ''' <summary>True when the number was sent (status Информация.쿒) on the route within the configured days.</summary>
        Public Shared Function Уже_отправлено(Номер As String, Маршрут As String) As Boolean
            Return CInt(Конфигурация_и_БД.Выполнить("SELECT COUNT(*) FROM SendLog WHERE Number = @n AND Route = @r AND Status = @s AND SentAt >= @t",
                                    "@n", Номер, "@r", Маршрут, "@s", Информация.쿒, "@t", DateTime.Now.AddDays(-CDbl(Конфигурация(Информация.쿧쿿))))) > 0
        End Function
    End Class
End Namespace
