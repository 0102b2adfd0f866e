' Runs a console job that prints version and usage when given fewer than two arguments, and
' otherwise picks a mode from its first argument: print a report text, rewrite listing queries in
' the database, or send e-mail and SMS notices built from a loaded data set. For a send run, Main
' loads configuration through Работа_с_БД and rewrites the shared entry
' Конфигурация(Информация.쿧쾨) from the mode. It then turns the settings into two route flags and
' passes the DataTable from Шифрование.Загрузить to one of two builders. Формирование_по_накладным
' groups rows by one column and sends one notice per group, while Формирование_по_ГТД sends one
' notice per row. Both builders fill templates through Шаблоны with Сборка_Листинг, add result
' lines to Почта.Строки_вывода and record sends through Запросы_листинга.Записать_отправку.
' Запись_в_журнал appends to a log file in the configuration folder, and Очистка_журнала trims it
' to its last 1000 lines after each send run.
Imports System.IO
Imports System.Reflection

Namespace JalmeLia
    Module Главный_модуль

        ''' <summary>
        ''' Filled from GetDatafromDatabase.rozliczeniaDB only in the send modes, before either builder runs. Both builders merge
        ''' it into every template call, so calling a builder before that point passes Nothing.
        ''' </summary>
        Private Сборка_Листинг As Dictionary(Of String, String)
        ''' <summary>
        ''' Shared settings read by key in Main and in both builders. The Dictionary indexer throws
        ''' KeyNotFoundException for a missing key, so every key read below must be present when it
        ''' is read. Values are strings and are converted implicitly wherever they are used as
        ''' Boolean or number, e.g. "3" compared with an Integer counter.
        ''' </summary>
        Public Конфигурация As New Dictionary(Of String, String)
        ''' <summary>
        ''' Used only by the preview mode, which prints the result of Сформировать to the console
        ''' and runs nothing else.
        ''' </summary>
        Public Письмо_Отчет As New Отчет
        ''' <summary>
        ''' Supplies configuration loading, the database check and the configuration name written to
        ''' the log. It also supplies Папка_конфигурации, which Запись_в_журнал and Очистка_журнала
        ''' put in front of the log file name.
        ''' </summary>
        Public Работа_с_БД As New Конфигурация_и_БД
        Public Лицензия As New 퀃
        ''' <summary>
        ''' Set to True in Main when Лицензия.쾍() returns False. It then adds one usage line when
        ''' arguments are missing. In send modes it forces the Информация.쿧쿴 log entry even when
        ''' Конфигурация(Информация.쾩) converts to False.
        ''' </summary>
        Public Отладка As Boolean = False
        ''' <summary>
        ''' Read once from Environment.MachineName when the module is initialized.
        ''' </summary>
        Public Сервер As String = Environment.MachineName
        ''' <summary>
        ''' Set to True in Main only when a third argument is given. In Формирование_по_накладным it
        ''' turns off the age filter controlled by Конфигурация(Информация.쿿쾳). In
        ''' Формирование_по_ГТД it lets every row pass the threshold test, so a manual run processes
        ''' all rows.
        ''' </summary>
        Public Ручное_выполнение As Boolean = False
        ''' <summary>
        ''' Set to True together with Ручное_выполнение when Main receives a third argument.
        ''' </summary>
        Public Автоматизированный_запуск_приложения As Boolean = False
        ''' <summary>
        ''' Its Загрузить result is held as Object and read by late binding for one log entry. It is
        ''' then cast with DirectCast to DataTable for the builders, so any other result type fails
        ''' there with InvalidCastException.
        ''' </summary>
        Private Шифрование As New Источник_данных

        ' Глобальный обработчик ошибок (необработанных исключений) в консольном приложении 02.12.2019
        Sub Глобальный_обработчик_ошибок(Отправитель As Object, Аргументы As UnhandledExceptionEventArgs)
            ' ExceptionObject is typed Object and is converted to Exception implicitly here.
            Dim Ошибка As Exception = Аргументы.ExceptionObject
            ' The handler only reports the error and exits; it writes nothing to the log file
            ' through Запись_в_журнал.
            GetDatafromDatabase.SendEmailToFirm(Ошибка.Message, Ошибка.StackTrace)
            ' The process ends with exit code 1, so the schedule sees the run failed. The error
            ' reaches GetDatafromDatabase.SendEmailToFirm with its message and stack trace, but the step that deletes the input
            ' file never runs.
            Environment.Exit(1)
        End Sub

        ''' <summary>
        ''' Expects Аргументы(0) as the mode and Аргументы(1) as either the preview flag or the
        ''' configuration search pattern. An optional Аргументы(2) names an input file or carries
        ''' the data text itself; it marks the run as manual and automated, and the file is deleted
        ''' once a send run finishes.
        ''' </summary>
        Sub Main(ByVal Аргументы As String())

            ' Глобальный обработчик ошибок и исключений
            AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf Глобальный_обработчик_ошибок

            ' Typed Object so the loaded set can be read by name through CallByName before it is
            ' cast to DataTable for the builders.
            Dim Набор_данных As Object
            ' Both route flags start True and are cleared only by the checks after
            ' Конфигурация(Информация.쿧쾨) has been rewritten, each with its own log message. The
            ' first route is cleared when that value is Информация.쿧쾳, Информация.쿧쿜 or
            ' Информация.쿧쾡 and any of Информация.쿿쾚, Информация.쿿쾱, Информация.쿿쾻 or
            ' Информация.쿿쿞 is empty.
            Dim Первый_маршрут As Boolean = True
            ' The second route is cleared when the value is Информация.쿧쾳, Информация.쿧쿟 or
            ' Информация.쿧쿲 and one of these holds: Конфигурация(Информация.쿧쿋) equals
            ' Информация.쿙; it equals Информация.쿧쿨 while any of Информация.쿗쿄, Информация.쿗쾼 or
            ' Информация.쿗퀆 is empty; or it equals Информация.쿧쾩 while Информация.쿧쿹 is empty. A
            ' builder takes a route only while its flag is still True.
            Dim Второй_маршрут As Boolean = True

            '--------------------------------------------------------------------------------------------------------------------
            ' Контроль наличия лицензии на использование приложения 12.09.2019
            '--------------------------------------------------------------------------------------------------------------------
            Лицензия.쿿()
            ' Only a False result matters here: it switches on Отладка before any argument is
            ' examined.
            If Лицензия.쾍() = False Then Отладка = True
            '--------------------------------------------------------------------------------------------------------------------

            If Аргументы.Length < 2 Then
                ' Отображение номера версии приложения 15.02.2019
                Console.WriteLine(Информация.쿧쾰 + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString)
                Console.WriteLine(Информация.쿧쿤)
                Console.WriteLine(Информация.쿙)
                '-------------------------------------------------------------------------------------------------------------------
                ' Отображение сведений по синтаксису командной строки 07.01.2019
                '-------------------------------------------------------------------------------------------------------------------
                Console.WriteLine(Информация.쿧쾒 + Path.GetFileName(Diagnostics.Process.GetCurrentProcess.MainModule.FileName) + Информация.쿧퀁)
                If Отладка = True Then Console.WriteLine(Информация.쿧쾞)
            ElseIf Аргументы.Length >= 2 Then

                ' AndAlso makes CBool run only in the preview mode. Аргументы(1) must convert to
                ' Boolean, such as "True", "False" or a number, or CBool throws
                ' InvalidCastException. When it converts to False, the preview is skipped and the
                ' mode checks below are tried with the same arguments.
                If (Аргументы(0) = Информация.쿧쾐) AndAlso CBool(Аргументы(1)) Then
                    ' Отображение сведений по эл. письму (без отправки) 27.02.2020
                    Console.WriteLine(Письмо_Отчет.Сформировать(Аргументы(1).ToString))
                    ' Returning here ends the run before any configuration is loaded, so the
                    ' preview writes no log entry.
                    Return
                End If

                ' Работа_с_БД.Загрузить_конфигурацию must return True before the integrity test.
                ' The order matters: the test runs first, then listing queries are read, rewritten
                ' by SMS_шлюз.Заменить_переменные, and written back through Запросы_листинга.Обновить.
                If (Аргументы(0) = Информация.쿧쿮) AndAlso (Работа_с_БД.Загрузить_конфигурацию(Аргументы(1).ToString)) Then
                    '-------------------------------------------------------------------------------------------------------------------
                    ' Тестирование целостности БД и создание новых объектов БД при конвертации 24.02.2020
                    '-------------------------------------------------------------------------------------------------------------------
                    Работа_с_БД.Проверить_БД()
                    Console.WriteLine(Информация.쿧쾓)
                    ' Формирование сборки листинга на основе запросов БД
                    Запись_в_журнал(Информация.쿧쿈 + Работа_с_БД.Имя_конфигурации)
                    ' Запросы_листинга.Прочитать reads the queries here and Запросы_листинга.Обновить
                    ' writes them back below; each step depends on the previous one's output.
                    Dim Запросы As List(Of String) = Запросы_листинга.Прочитать()
                    Console.WriteLine(Информация.쿗쿣)
                    '------------------------------------------------------------------------------------------------------------------------------------
                    ' Заменяем переменные в запросах листинга, полученных из файла запросов к-рые относятся к объектам БД 23.09.2020
                    '------------------------------------------------------------------------------------------------------------------------------------
                    Dim Изменения As Dictionary(Of String, String) = SMS_шлюз.Заменить_переменные(Запросы)
                    Console.WriteLine(Информация.쿧쾊)
                    ' Обновляем файл запросов по сформированным изменениям в запросах листинга 23.02.2020
                    Запросы_листинга.Обновить(Изменения)
                    ' This mode does not return after its final log entry, so Main goes on to test
                    ' the send modes with the same Аргументы(0). It also never calls
                    ' Очистка_журнала.
                    Console.WriteLine(Информация.쿧쾓)
                    ' Завершающая запись в журнал событий 26.02.2020
                    Запись_в_журнал(Информация.쿧쾇)
                End If

                ' All three send modes share one path and differ only in how
                ' Конфигурация(Информация.쿧쾨) is rewritten below. Работа_с_БД.Загрузить_конфигурацию receives the
                ' second argument and must return True.
                If (Аргументы(0) = Информация.쿧퀂 Or Аргументы(0) = Информация.쿧쾕 Or Аргументы(0) = Информация.쿧쾠) AndAlso (Работа_с_БД.Загрузить_конфигурацию(Аргументы(1).ToString)) Then
                    '------------------------------------------------------------------------------------------------------------------------------
                    ' Запуск приложения через Task Scheduler in Microsoft Windows
                    ' Аргументы(0) - Режим запуска
                    ' Аргументы(1) - Дополнительный паттерн поиска конфигурационного файла вначале запуска
                    ' Аргументы(2) - Загружаемый файл манифеста или инвойса
                    '--------------------------------------------------------------------------------------------------------------------------------
                    Работа_с_БД.Проверить_БД()
                    Сборка_Листинг = GetDatafromDatabase.rozliczeniaDB()
                    Dim Версия_SQL As String = GetDatafromDatabase.GetFirmCredentials()
                    ' The version is tested only when its text differs from Информация.쿙, and only
                    ' the part before the first dot is converted with CInt. "10.50.6000" gives 10
                    ' and logs the Информация.쿧쾿 entry, while "15.0.2000" gives 15 and logs
                    ' nothing. A first part that is not numeric makes CInt throw.
                    If Версия_SQL <> Информация.쿙 Then
                        ' Проверка версии SQL сервера на возможную несовместимость при обновлении БД 09.09.2019
                        If CInt(Версия_SQL.Split(New Char() {"."c})(0)) < 11 Then Запись_в_журнал(Информация.쿧쾿)
                    End If
                    ' Обработка Тэгов 22.01.2019
                    If (Аргументы(0) = Информация.쿧쾕) And Конфигурация(Информация.쿧쾨).Contains(Информация.쿧쿕) Then
                        Конфигурация(Информация.쿧쾨) = Информация.쿧쾡
                    ElseIf (Аргументы(0) = Информация.쿧쾕) And Not Конфигурация(Информация.쿧쾨).Contains(Информация.쿧쿕) Then
                        Конфигурация(Информация.쿧쾨) = Информация.쿧쿜
                    End If
                    ' With the block above, this rewrites Конфигурация(Информация.쿧쾨) by mode.
                    ' Информация.쿧쾕 yields Информация.쿧쾡 when the old value contains Информация.쿧쿕
                    ' and Информация.쿧쿜 otherwise; Информация.쿧쾠 yields Информация.쿧쿲 or
                    ' Информация.쿧쿟 the same way; Информация.쿧퀂 keeps the loaded value. The values
                    ' Информация.쿧쾵, Информация.쿧쾡 and Информация.쿧쿲 go to
                    ' Формирование_по_накладным and all others to Формирование_по_ГТД. For
                    ' example, Информация.쿧쾕 with the tag gives Информация.쿧쾡: grouped builder,
                    ' first route only.
                    If (Аргументы(0) = Информация.쿧쾠) And Конфигурация(Информация.쿧쾨).Contains(Информация.쿧쿕) Then
                        Конфигурация(Информация.쿧쾨) = Информация.쿧쿲
                    ElseIf (Аргументы(0) = Информация.쿧쾠) And Not Конфигурация(Информация.쿧쾨).Contains(Информация.쿧쿕) Then
                        Конфигурация(Информация.쿧쾨) = Информация.쿧쿟
                    End If
                    '
                    Запись_в_журнал(Информация.쿧쿫 + Работа_с_БД.Имя_конфигурации)
                    '
                    If CBool(Конфигурация(Информация.쾩)) Or (Отладка = True) Then Запись_в_журнал(Информация.쿧쿴)
                    Запись_в_журнал(Информация.쿧쿎 + Конфигурация(Информация.쿧쾨))
                    '
                    If Аргументы.Length = 3 Then
                        ' The argument is treated as a file path only when it lacks Информация.쿿쾤
                        ' and the file exists. Otherwise the argument text itself is handed to
                        ' Шифрование.Загрузить.
                        If Not Аргументы(2).Contains(Информация.쿿쾤) AndAlso File.Exists(Аргументы(2)) Then
                            Набор_данных = Шифрование.Загрузить(File.ReadAllText(Аргументы(2)), False)
                        Else
                            Набор_данных = Шифрование.Загрузить(Аргументы(2).ToString, False)
                        End If
                        Автоматизированный_запуск_приложения = True
                        Ручное_выполнение = True
                        Запись_в_журнал(Информация.쿧쾬 & CallByName(CallByName(Набор_данных, Информация.쿧쾑, CallType.Get), Информация.쿧쿑, CallType.Get))
                    Else
                        Набор_данных = Шифрование.Загрузить(False)
                    End If
                    '
                    ' Проверка наличия и задания параметров запуска программного задания для передачи данных 10.06.2019
                    If (Конфигурация(Информация.쿧쾨) = Информация.쿧쾳 Or Конфигурация(Информация.쿧쾨) = Информация.쿧쿜 Or Конфигурация(Информация.쿧쾨) = Информация.쿧쾡) And (Конфигурация(Информация.쿿쾚).Length = 0 Or Конфигурация(Информация.쿿쾱).Length = 0 Or Конфигурация(Информация.쿿쾻).Length = 0 Or Конфигурация(Информация.쿿쿞).Length = 0) Then
                        Запись_в_журнал(Информация.쿧쾈)
                        Первый_маршрут = False
                    End If
                    '
                    If (Конфигурация(Информация.쿧쾨) = Информация.쿧쾳 Or Конфигурация(Информация.쿧쾨) = Информация.쿧쿟 Or Конфигурация(Информация.쿧쾨) = Информация.쿧쿲) And (Конфигурация(Информация.쿧쿋) = Информация.쿙) Then
                        Запись_в_журнал(Информация.쿧쿘)
                        Второй_маршрут = False
                    End If
                    '
                    If (Конфигурация(Информация.쿧쾨) = Информация.쿧쾳 Or Конфигурация(Информация.쿧쾨) = Информация.쿧쿟 Or Конфигурация(Информация.쿧쾨) = Информация.쿧쿲) And (Конфигурация(Информация.쿧쿋) = Информация.쿧쿨) And (Конфигурация(Информация.쿗쿄).Length = 0 Or Конфигурация(Информация.쿗쾼).Length = 0 Or Конфигурация(Информация.쿗퀆).Length = 0) Then
                        Запись_в_журнал(Информация.쿧쿏)
                        Второй_маршрут = False
                    End If
                    '
                    If (Конфигурация(Информация.쿧쾨) = Информация.쿧쾳 Or Конфигурация(Информация.쿧쾨) = Информация.쿧쿟 Or Конфигурация(Информация.쿧쾨) = Информация.쿧쿲) And (Конфигурация(Информация.쿧쿋) = Информация.쿧쾩) And (Конфигурация(Информация.쿧쿹).Length = 0) Then
                        Запись_в_журнал(Информация.쿧쾏)
                        Второй_маршрут = False
                    End If
                    '
                    If (Конфигурация(Информация.쿧쾨) = Информация.쿧쾵) Or (Конфигурация(Информация.쿧쾨) = Информация.쿧쾡) Or (Конфигурация(Информация.쿧쾨) = Информация.쿧쿲) Then
                        Формирование_по_накладным(DirectCast(Набор_данных, DataTable), Первый_маршрут, Второй_маршрут)
                    Else
                        Формирование_по_ГТД(DirectCast(Набор_данных, DataTable), Первый_маршрут, Второй_маршрут)
                    End If
                    Почта.Записать_вывод()
                    ' Завершающая запись в журнал событий 23.02.2020
                    Запись_в_журнал(Информация.쿧쾇)
                    Очистка_журнала()
                    '
                    ' Удаление из временной папки файла манифеста или инвойса в случае успешной операции импорта в БД 27.04.2018
                    If Аргументы.Length >= 3 AndAlso File.Exists(Аргументы(2).ToString) Then File.Delete(Аргументы(2))
                    '
                End If

            End If

        End Sub

        ' Формирование набора строк для Output-файла в границах текущей ГТД 19.09.2019
        ' Поменяем местами перебор по манифестам перебором по накладным 27.02.2020
        Sub Формирование_по_накладным(Таблица As DataTable, Первый_маршрут As Boolean, Второй_маршрут As Boolean)
            ' Keeps the first row seen for each value of column Информация.쿧쿉 as the group's
            ' representative; later rows with that value are skipped here and found again by the
            ' inner scan below. The value serves as an Integer key, so it must convert to Integer.
            ' Rows keyed 5, 5, 7 form two groups, represented by the first row with 5 and the row
            ' with 7.
            Dim MySortedTable = New Dictionary(Of Integer, DataRow)
            For Each MyRow As DataRow In Таблица.Rows
                If Not MySortedTable.ContainsKey(MyRow.Item(Информация.쿧쿉)) Then
                    MySortedTable.Add(MyRow.Item(Информация.쿧쿉), MyRow)
                End If
            Next
            ' Prints the number of groups; each group then prints its running number i, counted
            ' from 1.
            Console.WriteLine(MySortedTable.Count)
            Dim i As Integer = 1
            ' Counts only e-mails handed to Почта.Отправить on the first route; SMS and tracker
            ' sends on the second route do not raise it.
            Dim Отправлено As Integer = 0
            For Each row As KeyValuePair(Of Integer, DataRow) In MySortedTable
                Console.WriteLine(i)
                '-----------------------------------------------------------------------------------------------------------------
                ' Проверка наличия и задания по задержке между записью отправляемых xml-файлов в папку процесса 26.02.2020
                '-----------------------------------------------------------------------------------------------------------------
                If Конфигурация(Информация.쿧쿖) AndAlso Отправлено = Конфигурация(Информация.쿧쿯) Then
                    Запись_в_журнал(Информация.쿧쿁)
                    ' Reached when Конфигурация(Информация.쿧쿖) converts to True and Отправлено
                    ' equals Конфигурация(Информация.쿧쿯). With a limit of "3" the check fires
                    ' before the fourth e-mail, and with "0" before the first group. Exit Sub
                    ' leaves the whole builder, so the remaining groups are skipped, while Main
                    ' still writes the Почта output and the final log entries.
                    Exit Sub
                End If
                ' The pause comes before every group, the first included, and lasts
                ' Конфигурация(Информация.쿧쾗) seconds; "2" gives Thread.Sleep(2000).
                If Конфигурация(Информация.쿧쿢) Then
                    Threading.Thread.Sleep(CInt(Конфигурация(Информация.쿧쾗)) * 1000)
                End If
                i += 1
                ' Accumulators are created fresh for each group. Every used row adds one filled
                ' template to each of the four blocks, named Информация.쿔쿓 plus a marker plus
                ' Информация.쿔쿺, so the four blocks always hold the same number of entries.
                Dim Блок_1 As New List(Of String)
                Dim Блок_2 As New List(Of String)
                Dim Блок_3 As New List(Of String)
                Dim Блок_4 As New List(Of String)
                ' Collects column Информация.쿗쿪 of each used row. Joined with Информация.쿿쾤, it
                ' becomes both a template variable and the new Информация.쿗쿪 of the representative
                ' row; an empty list means nothing is sent for the group.
                Dim Номера_накладных As New List(Of String)
                Dim Коды As New List(Of Integer)
                Dim Вес_1 As Double = 0
                Dim Вес_2 As Double = 0
                Dim Веса_по_группам As New Dictionary(Of String, Double)
                Dim Переменные As New Dictionary(Of String, String)
                Dim Тема, Текст_письма, Текст_SMS As String
                ' Starts empty and is replaced only by a send result.
                Dim Результат() As String = {}
                ' Identifier, e-mail address, phone number and copy address come from the
                ' representative row only; a DBNull in any of the last three becomes Информация.쿙.
                Dim Идентификатор As Object = row.Value.Item(Информация.쾫)
                Dim Адрес_почты As Object = IIf(IsDBNull(row.Value.Item(Информация.쿗쾋)), Информация.쿙, row.Value.Item(Информация.쿗쾋).ToString)
                Dim Номер_телефона As Object = IIf(IsDBNull(row.Value.Item(Информация.쿗쾻)), Информация.쿙, row.Value.Item(Информация.쿗쾻).ToString)
                Dim Копия As Object = IIf(IsDBNull(row.Value.Item(Информация.쿧쾙)), Информация.쿙, row.Value.Item(Информация.쿧쾙).ToString)
                ' Every group rescans the whole table, so the work grows with groups times rows;
                ' only rows whose Информация.쿧쿉 value equals the group key are used.
                For Each find_row As DataRow In Таблица.Rows
                    If find_row.Item(Информация.쿧쿉) = row.Key Then
                        ' The row's age comes from column Информация.쿗쾱 through DateTime.Parse,
                        ' which follows the current culture and throws on text it cannot read. The
                        ' TimeSpan difference is kept in an Object so that its property named by
                        ' Информация.쿗쿐 can be read through CallByName.
                        Dim Интервал As Object = DateTime.Now - DateTime.Parse(find_row.Item(Информация.쿗쾱))
                        ' With Конфигурация(Информация.쿿쾳) true and no manual run, a row is
                        ' dropped when that interval property is at most its own column
                        ' Информация.쿧쿦. For example, a value of 2 against a column value of 3
                        ' skips the row. If every row of a group is dropped, the group sends
                        ' nothing.
                        If (CBool(Конфигурация(Информация.쿿쾳)) And Not Ручное_выполнение) AndAlso CallByName(Интервал, Информация.쿗쿐, CallType.Get) <= find_row.Item(Информация.쿧쿦) Then Continue For
                        Dim Признак_1, Признак_2, Признак_3, Признак_4 As String
                        ' The Math method named by Информация.쿗쾣 is invoked by reflection on the
                        ' interval property, and the sign of its result picks the marker set. A
                        ' result of 0 picks the first set and a negative result the second. A
                        ' positive result picks the third set and also adds column Информация.쿔쾍
                        ' to Коды. The ElseIf calls the method again rather than reusing the first
                        ' result.
                        If GetType(Math).InvokeMember(Информация.쿗쾣, BindingFlags.InvokeMethod Or BindingFlags.Public Or BindingFlags.Static, Nothing, Nothing, New Object() {CallByName(Интервал, Информация.쿗쿐, CallType.Get)}) = 0 Then
                            Признак_1 = Информация.쿧쿠
                            Признак_3 = Информация.쿧쾘
                            Признак_2 = Информация.쿧쾷
                            Признак_4 = Информация.쿧쿽
                        ElseIf GetType(Math).InvokeMember(Информация.쿗쾣, BindingFlags.InvokeMethod Or BindingFlags.Public Or BindingFlags.Static, Nothing, Nothing, New Object() {CallByName(Интервал, Информация.쿗쿐, CallType.Get)}) < 0 Then
                            Признак_1 = Информация.쿧쿇
                            Признак_3 = Информация.쿧쾥
                            Признак_2 = Информация.쿔쿦
                            Признак_4 = Информация.쿔쿗
                        Else
                            Признак_1 = Информация.쿔쿿 : Признак_3 = Информация.쿔쿧 : Признак_2 = Информация.쿔쿔 : Признак_4 = Информация.쿔쾯
                            Коды.Add(find_row.Item(Информация.쿔쾍))
                        End If
                        Блок_1.Add(Шаблоны.Заполнить(Информация.쿔쿓 + Признак_1 + Информация.쿔쿺, find_row, Nothing))
                        Блок_2.Add(Шаблоны.Заполнить(Информация.쿔쿓 + Признак_3 + Информация.쿔쿺, find_row, Nothing))
                        Блок_3.Add(Шаблоны.Заполнить(Информация.쿔쿓 + Признак_2 + Информация.쿔쿺, find_row, Nothing))
                        Блок_4.Add(Шаблоны.Заполнить(Информация.쿔쿓 + Признак_4 + Информация.쿔쿺, find_row, Nothing))
                        Номера_накладных.Add(find_row.Item(Информация.쿗쿪))
                        Вес_1 += Double.Parse(find_row.Item(Информация.쿗쾔))
                        Вес_2 += Double.Parse(find_row.Item(Информация.쿗쿭))
                        ' Вес_1 and Вес_2 above sum columns Информация.쿗쾔 and Информация.쿗쿭 with
                        ' Double.Parse under the current culture, so text it cannot parse throws.
                        ' Each row's Информация.쿗쾔 value is also passed to
                        ' GetDatafromDatabase.addtoDictionary under its Информация.쿗쾞 value. That
                        ' dictionary later becomes one template variable through
                        ' GetDatafromDatabase.dictToString.
                        GetDatafromDatabase.addtoDictionary(Веса_по_группам, find_row.Item(Информация.쿗쾞), find_row.Item(Информация.쿗쾔))
                    End If
                Next
                Переменные.Add(Информация.쿔쾲, Информация.쿔쿸 + String.Join(Информация.쾗, Блок_1) + Информация.쿔퀃)
                Переменные.Add(Информация.쿔쾺, Информация.쿔퀀 + String.Join(Информация.쾗, Блок_3) + Информация.쿔퀃)
                Переменные.Add(Информация.쿔쿙, Информация.쿔쿳 + String.Join(Информация.쾗, Блок_2) + Информация.쿔퀃)
                Переменные.Add(Информация.쿔쿖, Информация.쿔쿢 + String.Join(Информация.쾗, Блок_4) + Информация.쿔퀃)
                Переменные.Add(Информация.쿔쿯, String.Join(Информация.쿿쾤, Номера_накладных))
                Переменные.Add(Информация.쿔쾗, Вес_1.ToString)
                Переменные.Add(Информация.쿔쿋, GetDatafromDatabase.dictToString(Веса_по_группам))
                '-----------------------------------------------------------------------------------------------------------------------
                ' 08.09.2019 Унификация алгоритмов постановок запросов к БД на обновления, вставки и удаления (update-insert-delete)
                '-----------------------------------------------------------------------------------------------------------------------
                Тема = Шаблоны.Заполнить(Конфигурация(Информация.쿧쾮), row.Value, Переменные.Union(Сборка_Листинг).ToDictionary(Function(Пара_Ключ_Значение) Пара_Ключ_Значение.Key, Function(Пара_Ключ_Значение) Пара_Ключ_Значение.Value))
                Текст_письма = Шаблоны.Заполнить_файл(Информация.쿔쾪, row.Value, Переменные.Union(Сборка_Листинг).ToDictionary(Function(Пара_Ключ_Значение) Пара_Ключ_Значение.Key, Function(Пара_Ключ_Значение) Пара_Ключ_Значение.Value))
                Текст_SMS = Шаблоны.Заполнить(Конфигурация(Информация.쿧쿂), row.Value, Переменные.Union(Сборка_Листинг).ToDictionary(Function(Пара_Ключ_Значение) Пара_Ключ_Значение.Key, Function(Пара_Ключ_Значение) Пара_Ключ_Значение.Value))
                '
                If Номера_накладных.Count <> 0 Then
                    ' The three texts above merge Переменные with Сборка_Листинг. Union drops
                    ' only identical pairs, so one key with two different values makes
                    ' ToDictionary throw.
                    If (Первый_маршрут And (Конфигурация(Информация.쿧쾨) = Информация.쿧쾵 Or Конфигурация(Информация.쿧쾨) = Информация.쿧쾡)) Then
                        ' An empty or missing e-mail address sends nothing. The group is recorded
                        ' as rejected and logged with its identifier.
                        If Адрес_почты.ToString.Length > 0 Then
                            Результат = Почта.Отправить(Адрес_почты.ToString, Идентификатор.ToString, Тема, Текст_письма, Копия.ToString)
                            Отправлено += 1
                            ' The output line below embeds the lower-cased Результат(0) and
                            ' Тип_файла. It is filled against the representative row with
                            ' Переменные only, not Сборка_Листинг.
                            Dim Тип_файла As String = Информация.쿙
                            ' A first element equal to Информация.쿒 picks Информация.쿔쾱; any other
                            ' value picks Информация.쿔쿹.
                            If Результат(0) = Информация.쿒 Then
                                ' Задание типа формирования xml-файла в процессе отправки 05.08.2019
                                Тип_файла = Информация.쿔쾱
                            Else
                                Тип_файла = Информация.쿔쿹
                            End If
                            Почта.Строки_вывода.Add(Шаблоны.Заполнить(Информация.쿔쾾 + Результат(0).ToLower + Информация.쿔쾨 + Тип_файла + Информация.쿔쾤, row.Value, Переменные))
                            ' Обновление набора строк
                            row.Value.Item(Информация.쿗쿪) = String.Join(Информация.쿿쾤, Номера_накладных)
                            ' The representative row is overwritten with group totals before Запросы_листинга.Записать_отправку
                            ' stores it. For example, weights 1.5 and 2.5 are stored as "4".
                            row.Value.Item(Информация.쿗쾔) = Вес_1.ToString
                            ' These writes change the row inside Таблица itself; when both routes
                            ' run for a group, the second route writes the same three values
                            ' again.
                            row.Value.Item(Информация.쿗쿭) = Вес_2.ToString
                            Запросы_листинга.Записать_отправку(Информация.쿗쾮, row.Value, Результат)
                        Else
                            ' При отсутствии значения направления отбраковываем такие накладные
                            Почта.Строки_вывода.Add(Шаблоны.Заполнить(Информация.쿔쿚, row.Value, Переменные))
                            ' Фиксация в журнале событий сбоя заполнения накладной 06.02.2019
                            Запись_в_журнал(Информация.쿔쿷 + Идентификатор.ToString)
                        End If
                    End If
                    ' Runs independently of the first route. When Конфигурация(Информация.쿧쾨)
                    ' equals Информация.쿧쾵 and both flags are set, a group gets both an e-mail and
                    ' an SMS.
                    If (Второй_маршрут And (Конфигурация(Информация.쿧쾨) = Информация.쿧쾵 Or Конфигурация(Информация.쿧쾨) = Информация.쿧쿲)) Then
                        ' The phone number must pass SMS_шлюз.Номер_верен after conversion by SMS_шлюз.Полный_номер. Otherwise
                        ' the group is recorded as rejected and logged.
                        If SMS_шлюз.Номер_верен(SMS_шлюз.Полный_номер(CStr(Номер_телефона))) Then
                            ' Тип_файла defaults to Информация.쿙 and changes only with a gateway
                            ' or tracker result below.
                            Dim Тип_файла As String = Информация.쿙
                            ' The gateway branch runs when Конфигурация(Информация.쿧쿋) is
                            ' Информация.쿧쿨 or Информация.쿔쾸. The call made is picked by a
                            ' separate setting, Конфигурация(Информация.쿧쾾), lower-cased; a value
                            ' matching neither case sends nothing.
                            If (Конфигурация(Информация.쿧쿋) = Информация.쿧쿨 Or Конфигурация(Информация.쿧쿋) = Информация.쿔쾸) Then
                                Dim Режим As String = Конфигурация(Информация.쿧쾾).ToString.ToLower
                                Select Case Режим
                                    ' Both cases send the number converted by
                                    ' SMS_шлюз.Полный_номер; the second case also passes True to
                                    ' SMS_шлюз.Отправить.
                                    Case Информация.쿧쿨
                                        Результат = SMS_шлюз.Отправить(SMS_шлюз.Полный_номер(CStr(Номер_телефона)), Текст_SMS)
                                        ' On failure, Тип_файла wraps
                                        ' SMS_шлюз.Описание_ошибки(Результат(1)) between
                                        ' Информация.쿔쾌 and Информация.쿉, so the gateway result is
                                        ' read as having at least two elements.
                                        If Результат(0) = Информация.쿒 Then
                                            Тип_файла = Информация.쿔쾱
                                        Else
                                            Тип_файла = Информация.쿔쾌 & SMS_шлюз.Описание_ошибки(Результат(1)) & Информация.쿉
                                        End If
                                    Case Информация.쿔쾸
                                        Результат = SMS_шлюз.Отправить(SMS_шлюз.Полный_номер(CStr(Номер_телефона)), Текст_SMS, True)
                                        If Результат(0) = Информация.쿒 Then
                                            Тип_файла = Информация.쿔쾱
                                        Else
                                            Тип_файла = Информация.쿔쾌 & SMS_шлюз.Описание_ошибки(Результат(1)) & Информация.쿉
                                        End If
                                End Select
                            End If
                            ' The tracker client is built from Конфигурация values under
                            ' Информация.쿧쿹, Информация.쿧쾪 and Информация.쿧쾱. Результат is then
                            ' given the same two-element shape as a gateway result, so the output
                            ' line and Записать_отправку read it the same way.
                            If Конфигурация(Информация.쿧쿋) = Информация.쿧쾩 Then
                                ' A new client is created, opened with Otwórz and closed with Zamknij for
                                ' every group sent on this route.
                                Dim Клиент As New Tracker.Comunicator(Конфигурация(Информация.쿧쿹), Конфигурация(Информация.쿧쾪), Конфигурация(Информация.쿧쾱))
                                Клиент.Otwórz()
                                ' Unlike the gateway calls, the tracker receives the phone number
                                ' as stored, without SMS_шлюз.Полный_номер; only the check above
                                ' used the converted form.
                                Dim Ответ As Object = Клиент.Wyślij(CStr(Номер_телефона), Текст_SMS)
                                Клиент.Zamknij()
                                ' Ответ is compared with True through late binding; any answer
                                ' that is not equal to True is recorded as Информация.쾧.
                                If Ответ = True Then
                                    Тип_файла = Информация.쿔쾱
                                    Результат = New String() {Информация.쿒, Информация.쿙}
                                Else
                                    Тип_файла = Информация.쿔쿹
                                    Результат = New String() {Информация.쾧, Информация.쿙}
                                End If
                            End If
                            Почта.Строки_вывода.Add(Шаблоны.Заполнить(Информация.쿔쿪 + Результат(0).ToLower + Информация.쿔쾨 + Тип_файла + Информация.쿔쾤, row.Value, Переменные))
                            ' The same group totals are written back as on the first route, before
                            ' Запросы_листинга.Записать_отправку stores the result under Информация.쿧쿟.
                            row.Value.Item(Информация.쿗쿪) = String.Join(Информация.쿿쾤, Номера_накладных)
                            row.Value.Item(Информация.쿗쾔) = Вес_1.ToString
                            row.Value.Item(Информация.쿗쿭) = Вес_2.ToString
                            Запросы_листинга.Записать_отправку(Информация.쿧쿟, row.Value, Результат)
                        Else
                            Почта.Строки_вывода.Add(Шаблоны.Заполнить(Информация.쿔쾚, row.Value, Переменные))
                            ' Фиксация в журнале событий сбоя доступности web-сервера и сетевого оборудования 06.02.2019
                            Запись_в_журнал(Информация.쿔쿞 + Идентификатор.ToString)
                        End If
                    End If
                End If
            Next
        End Sub

        ' Формирование пользовательских переменных в границах ГТД 19.09.2019
        Sub Формирование_по_ГТД(Таблица As DataTable, Первый_маршрут As Boolean, Второй_маршрут As Boolean)
            ' Nothing happens when Таблица is Nothing. Unlike the grouped builder, each row here
            ' is a notice of its own, so rows sharing a key are sent separately.
            If Таблица IsNot Nothing Then
                Console.WriteLine(Таблица.Rows.Count)
                Dim i As Integer = 1
                ' Same e-mail-only counter and limit as in Формирование_по_накладным: with the
                ' limit switched on and Конфигурация(Информация.쿧쿯) at "0", no row is processed.
                Dim Отправлено As Integer = 0
                For Each ДанныеСтроки As DataRow In Таблица.Rows
                    Console.WriteLine(i)
                    '-----------------------------------------------------------------------------------------------------------------
                    ' Проверка наличия и задания по задержке между записью отправляемых xml-файлов в папку процесса 26.02.2020
                    '-----------------------------------------------------------------------------------------------------------------
                    If Конфигурация(Информация.쿧쿖) AndAlso Отправлено = Конфигурация(Информация.쿧쿯) Then
                        Запись_в_журнал(Информация.쿧쿁)
                        ' Leaves the whole builder; Main still writes the collected output and the
                        ' log.
                        Exit Sub
                    End If
                    ' Pauses Конфигурация(Информация.쿧쾗) seconds before every row, the first
                    ' included.
                    If Конфигурация(Информация.쿧쿢) Then
                        Threading.Thread.Sleep(CInt(Конфигурация(Информация.쿧쾗)) * 1000)
                    End If
                    i += 1
                    ' The interval is computed for every row, even on a manual run where the
                    ' threshold test below passes regardless.
                    Dim Интервал As Object = DateTime.Now - DateTime.Parse(ДанныеСтроки.Item(Информация.쿗쾱))
                    Dim Идентификатор As Object = ДанныеСтроки.Item(Информация.쾫)
                    ' A DBNull address, phone or copy becomes Информация.쿙; an empty address later
                    ' rejects the e-mail.
                    Dim Адрес_почты As Object = IIf(IsDBNull(ДанныеСтроки.Item(Информация.쿗쾋)), Информация.쿙, ДанныеСтроки.Item(Информация.쿗쾋).ToString)
                    Dim Номер_телефона As Object = IIf(IsDBNull(ДанныеСтроки.Item(Информация.쿗쾻)), Информация.쿙, ДанныеСтроки.Item(Информация.쿗쾻).ToString)
                    Dim Копия As Object = IIf(IsDBNull(ДанныеСтроки.Item(Информация.쿧쾙)), Информация.쿙, ДанныеСтроки.Item(Информация.쿧쾙).ToString)
                    ' Замена обращений к строкам Ini-файла на обращения к параметрам конфигурации 23.08.2018
                    Dim Задержка As String = Конфигурация(Информация.쿿쾹)
                    ' The threshold defaults to Конфигурация(Информация.쿿쾹). When Информация.쿿쾳
                    ' converts to True, the row's column Информация.쿧쿦, parsed with Int32.Parse,
                    ' replaces it and is stored back as String. The comparison below is numeric
                    ' through late binding.
                    If CBool(Конфигурация(Информация.쿿쾳)) Then
                        Задержка = Int32.Parse(ДанныеСтроки.Item(Информация.쿧쿦))
                    End If
                    ' A row goes on when the Math result is at least Задержка or the run is
                    ' manual. With Задержка "2", a result of 1 skips the row and 2 processes it.
                    ' Unlike the grouped builder, rows are filtered whether or not Информация.쿿쾳
                    ' is set; only the threshold's source depends on it.
                    If GetType(Math).InvokeMember(Информация.쿗쾣, BindingFlags.InvokeMethod Or BindingFlags.Public Or BindingFlags.Static, Nothing, Nothing, New Object() {CallByName(Интервал, Информация.쿗쿐, CallType.Get)}) >= Задержка Or Ручное_выполнение Then
                        Dim Тема, Текст_письма, Текст_SMS, Направление As String
                        Dim Результат As String() = New String() {}
                        ' The Math result picks one of four template sets. 0 gives Направление
                        ' Информация.쿧쿠 and a negative result gives Информация.쿧쿇. A result at
                        ' least Integer.Parse(Конфигурация(Информация.쿧쿚)) gives the third set,
                        ' any other the fourth, both with Информация.쿔쿿. With "5", 7 picks the
                        ' third and 3 the fourth. Templates get Сборка_Листинг alone. A negative
                        ' result reaches here only on a manual run or when Задержка is at or below
                        ' it.
                        If GetType(Math).InvokeMember(Информация.쿗쾣, BindingFlags.InvokeMethod Or BindingFlags.Public Or BindingFlags.Static, Nothing, Nothing, New Object() {CallByName(Интервал, Информация.쿗쿐, CallType.Get)}) = 0 Then
                            Тема = Шаблоны.Заполнить(Конфигурация(Информация.쿧쿪), ДанныеСтроки, Сборка_Листинг)
                            Текст_письма = Шаблоны.Заполнить_файл(Информация.쿔쾮, ДанныеСтроки, Сборка_Листинг)
                            Текст_SMS = Шаблоны.Заполнить(Конфигурация(Информация.쿧쾋), ДанныеСтроки, Сборка_Листинг)
                            Направление = Информация.쿧쿠
                        ElseIf GetType(Math).InvokeMember(Информация.쿗쾣, BindingFlags.InvokeMethod Or BindingFlags.Public Or BindingFlags.Static, Nothing, Nothing, New Object() {CallByName(Интервал, Информация.쿗쿐, CallType.Get)}) < 0 Then
                            Тема = Шаблоны.Заполнить(Конфигурация(Информация.쿧쾚), ДанныеСтроки, Сборка_Листинг)
                            Текст_письма = Шаблоны.Заполнить_файл(Информация.쿔쾻, ДанныеСтроки, Сборка_Листинг)
                            Текст_SMS = Шаблоны.Заполнить(Конфигурация(Информация.쿧쾫), ДанныеСтроки, Сборка_Листинг)
                            Направление = Информация.쿧쿇
                        ElseIf GetType(Math).InvokeMember(Информация.쿗쾣, BindingFlags.InvokeMethod Or BindingFlags.Public Or BindingFlags.Static, Nothing, Nothing, New Object() {CallByName(Интервал, Информация.쿗쿐, CallType.Get)}) >= Integer.Parse(Конфигурация(Информация.쿧쿚)) Then
                            Тема = Шаблоны.Заполнить(Конфигурация(Информация.쿧쿞), ДанныеСтроки, Сборка_Листинг)
                            Текст_письма = Шаблоны.Заполнить_файл(Информация.쿔쾋, ДанныеСтроки, Сборка_Листинг)
                            Текст_SMS = Шаблоны.Заполнить(Конфигурация(Информация.쿧쿬), ДанныеСтроки, Сборка_Листинг)
                            Направление = Информация.쿔쿿
                        Else
                            Тема = Шаблоны.Заполнить(Конфигурация(Информация.쿧쾌), ДанныеСтроки, Сборка_Листинг)
                            Текст_письма = Шаблоны.Заполнить_файл(Информация.쿔쾫, ДанныеСтроки, Сборка_Листинг)
                            Текст_SMS = Шаблоны.Заполнить(Конфигурация(Информация.쿧쾻), ДанныеСтроки, Сборка_Листинг)
                            Направление = Информация.쿔쿿
                        End If
                        ' The first route here needs Информация.쿧쾳 or Информация.쿧쿜, not the
                        ' values the grouped builder checks.
                        If (Первый_маршрут And (Конфигурация(Информация.쿧쾨) = Информация.쿧쾳 Or Конфигурация(Информация.쿧쾨) = Информация.쿧쿜)) Then
                            ' When Источник_данных.Уже_отправлено returns True for this row and this route's key, the row is
                            ' not sent and only a log line is written. The same key is used when
                            ' Запросы_листинга.Записать_отправку records a send.
                            If Not Источник_данных.Уже_отправлено(CStr(ДанныеСтроки.Item(Информация.쿗쿪)), Информация.쿗쾮) Then
                                ' An empty address gives a rejected output line and a log entry,
                                ' with no send record and no change to Отправлено.
                                If Адрес_почты.ToString.Length > 0 Then
                                    Результат = Почта.Отправить(Адрес_почты.ToString, Идентификатор.ToString, Тема, Текст_письма, CStr(Копия))
                                    Отправлено += 1
                                    Dim Тип_файла As String
                                    ' A first element equal to Информация.쿒 picks Информация.쿔쾱;
                                    ' anything else picks Информация.쿔쿹.
                                    If Результат(0) = Информация.쿒 Then
                                        ' Задание типа формирования xml-файла в процессе отправки 05.08.2019
                                        Тип_файла = Информация.쿔쾱
                                    Else
                                        Тип_файла = Информация.쿔쿹
                                    End If
                                    Почта.Строки_вывода.Add(Шаблоны.Заполнить(Информация.쿔쿬 + Направление + Информация.쿔쿂 + Результат(0).ToLower + Информация.쿔쾨 + Тип_файла + Информация.쿔쾤, ДанныеСтроки, Nothing))
                                    Запросы_листинга.Записать_отправку(Информация.쿗쾮, ДанныеСтроки, Результат)
                                Else
                                    ' Фиксация в журнале событий сбоя заполнения накладной 06.02.2019
                                    Почта.Строки_вывода.Add(Шаблоны.Заполнить(Информация.쿔쿬 + Направление + Информация.쿔쾣, ДанныеСтроки, Nothing))
                                    Запись_в_журнал(Информация.쿔쿷 + Идентификатор.ToString)
                                End If
                            Else
                                Запись_в_журнал(String.Format(Информация.쿔쿐, ДанныеСтроки.Item(Информация.쿗쿪), Конфигурация(Информация.쿧쿿)))
                            End If
                        End If
                        ' The second route needs Информация.쿧쾳 or Информация.쿧쿟. With
                        ' Информация.쿧쾳 and both flags set, one row can go by e-mail and by SMS in
                        ' the same pass.
                        If (Второй_маршрут And (Конфигурация(Информация.쿧쾨) = Информация.쿧쾳 Or Конфигурация(Информация.쿧쾨) = Информация.쿧쿟)) Then
                            ' The second route checks its key Информация.쿧쿟, which is the same key
                            ' Запросы_листинга.Записать_отправку records below.
                            If Not Источник_данных.Уже_отправлено(CStr(ДанныеСтроки.Item(Информация.쿗쿪)), Информация.쿧쿟) Then
                                ' A number that fails SMS_шлюз.Номер_верен gives a rejected output
                                ' line and a log entry, and Записать_отправку is not called.
                                If SMS_шлюз.Номер_верен(SMS_шлюз.Полный_номер(CStr(Номер_телефона))) Then
                                    Dim Тип_файла As String = Информация.쿙
                                    ' Same gateway selection as in the grouped builder:
                                    ' Конфигурация(Информация.쿧쾾), lower-cased, picks the call,
                                    ' and a value matching neither case sends nothing.
                                    If (Конфигурация(Информация.쿧쿋) = Информация.쿧쿨 Or Конфигурация(Информация.쿧쿋) = Информация.쿔쾸) Then
                                        Dim Режим As String = Конфигурация(Информация.쿧쾾).ToString.ToLower
                                        Select Case Режим
                                            Case Информация.쿧쿨
                                                Результат = SMS_шлюз.Отправить(SMS_шлюз.Полный_номер(CStr(Номер_телефона)), Текст_SMS)
                                                If Результат(0) = Информация.쿒 Then
                                                    Тип_файла = Информация.쿔쾱
                                                Else
                                                    Тип_файла = Информация.쿔쾌 & SMS_шлюз.Описание_ошибки(Результат(1)) & Информация.쿉
                                                End If
                                            Case Информация.쿔쾸
                                                Результат = SMS_шлюз.Отправить(SMS_шлюз.Полный_номер(CStr(Номер_телефона)), Текст_SMS, True)
                                                If Результат(0) = Информация.쿒 Then
                                                    Тип_файла = Информация.쿔쾱
                                                Else
                                                    Тип_файла = Информация.쿔쾌 & SMS_шлюз.Описание_ошибки(Результат(1)) & Информация.쿉
                                                End If
                                        End Select
                                    End If
                                    ' A new tracker client is built, opened and closed for every
                                    ' row sent on this route.
                                    If Конфигурация(Информация.쿧쿋) = Информация.쿧쾩 Then
                                        Dim Клиент As New Tracker.Comunicator(Конфигурация(Информация.쿧쿹), Конфигурация(Информация.쿧쾪), Конфигурация(Информация.쿧쾱))
                                        Клиент.Otwórz()
                                        ' The tracker gets the stored phone number, not the form
                                        ' converted by SMS_шлюз.Полный_номер.
                                        Dim Ответ As Object = Клиент.Wyślij(CStr(Номер_телефона), Текст_SMS)
                                        Клиент.Zamknij()
                                        ' Late-bound comparison with True; any other answer
                                        ' records Информация.쾧 in the same two-element shape.
                                        If Ответ = True Then
                                            Тип_файла = Информация.쿔쾱
                                            Результат = New String() {Информация.쿒, Информация.쿙}
                                        Else
                                            Тип_файла = Информация.쿔쿹
                                            Результат = New String() {Информация.쾧, Информация.쿙}
                                        End If
                                    End If
                                    Почта.Строки_вывода.Add(Шаблоны.Заполнить(Информация.쿔쿻 + Направление + Информация.쿔쾔 + Результат(0).ToLower + Информация.쿔쾨 + Тип_файла + Информация.쿔쾤, ДанныеСтроки, Nothing))
                                    Запросы_листинга.Записать_отправку(Информация.쿧쿟, ДанныеСтроки, Результат)
                                Else
                                    ' Фиксация в журнале событий сбоя доступности web-сервера и сетевого оборудования 06.02.2019
                                    Почта.Строки_вывода.Add(Шаблоны.Заполнить(Информация.쿔쿻 + Направление + Информация.쿔쿀, ДанныеСтроки, Nothing))
                                    Запись_в_журнал(Информация.쿔쿞 + Идентификатор.ToString)
                                End If
                            Else
                                Запись_в_журнал(String.Format(Информация.쿔쿐, ДанныеСтроки.Item(Информация.쿗쿪), Конфигурация(Информация.쿧쿿)))
                            End If
                        End If
                    End If
                Next
            End If
        End Sub

        ' Запись в журнал выполняемых заданий программы 21.02.2020
        Sub Запись_в_журнал(Сообщение As String)
            ' Each call opens Папка_конфигурации + Информация.쿧퀀 for appending, creating the file
            ' when it is absent. It writes one line from format Информация.쿔쿭 with the long time,
            ' long date and message as arguments 0, 1 and 2, and End Using closes the file.
            Using Журнал As StreamWriter = File.AppendText(Работа_с_БД.Папка_конфигурации + Информация.쿧퀀)
                Журнал.WriteLine(Информация.쿔쿭, DateTime.Now.ToLongTimeString, DateTime.Now.ToLongDateString, Сообщение)
            End Using
        End Sub

        ' Очистка журнала событий при превышении количества строк в файле 21.02.2020
        Sub Очистка_журнала()
            ' Uses the same log path as Запись_в_журнал.
            Dim Журнал_Событий As String = Работа_с_БД.Папка_конфигурации + Информация.쿧퀀
            ' File.ReadAllLines throws when the file is missing; Main calls this only right after
            ' Запись_в_журнал has written to it.
            Dim length As Integer = File.ReadAllLines(Журнал_Событий).Length
            ' Only a log longer than 1000 lines is rewritten. With 1250 lines, Лишние is 250, the
            ' first 250 lines are removed and 1000 are written back.
            If length > 1000 Then
                Dim Лишние As Integer = length - 1000
                ' The file is read a second time to build the list that is trimmed and written
                ' back.
                Dim list = New List(Of String)(File.ReadAllLines(Журнал_Событий))
                list.RemoveRange(0, Лишние)
                File.WriteAllLines(Журнал_Событий, list.ToArray)
            End If
        End Sub

    End Module
End Namespace
