Imports System.IO
Namespace JalmeLia
    ''' <summary>
    ''' The listing-queries file (one SQL query a line; the first is the listing the send modes load) and the
    ''' send history table SendLog that Конфигурация_и_БД.Проверить_БД() creates.
    ''' </summary>
    Module Запросы_листинга
        Function Прочитать() As List(Of String)
            Return File.ReadAllLines(Работа_с_БД.Файл_запросов).Where(Function(Строка) Строка.Trim.Length > 0).ToList()
        End Function

        ''' <summary>Rewrites the file, each query found among the keys taking the value.</summary>
        Sub Обновить(Изменения As Dictionary(Of String, String))
            Dim Строки As String() = File.ReadAllLines(Работа_с_БД.Файл_запросов)
            For i As Integer = 0 To Строки.Length - 1
                If Изменения.ContainsKey(Строки(i)) Then Строки(i) = Изменения(Строки(i))
            Next
            File.WriteAllLines(Работа_с_БД.Файл_запросов, Строки)
        End Sub

        ''' <summary>Records one send of the row on the route with its result and its days past the due date.</summary>
        Sub Записать_отправку(Маршрут As String, Строка As DataRow, Результат As String())
            Конфигурация_и_БД.Выполнить("INSERT INTO SendLog (Number, Route, Status, Info, Amount, Amount2, SentAt, Host, Delay) VALUES (@n, @r, @s, @i, @a, @b, @t, @h, @d)",
                         "@n", CStr(Строка(Информация.쿗쿪)), "@r", Маршрут, "@s", Результат(0), "@i", If(Результат.Length > 1, Результат(1), Информация.쿙),
                         "@a", Строка(Информация.쿗쾔), "@b", Строка(Информация.쿗쿭), "@t", DateTime.Now, "@h", Сервер, "@d", (DateTime.Now - DateTime.Parse(Строка(Информация.쿗쾱))).Days)
        End Sub
    End Module
End Namespace
