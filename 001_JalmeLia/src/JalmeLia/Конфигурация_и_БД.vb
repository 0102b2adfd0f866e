Imports System.IO
Namespace JalmeLia
    ''' <summary>
    ''' Configuration and database work of the console runner. Загрузить_конфигурацию(pattern) loads the first "*pattern*.ini" file of the
    ''' working folder (lines "key=value"; lines starting with ";" are comments) into Главный_модуль.Конфигурация.
    ''' Its folder holds the log, the output file, the body templates and the listing-queries file (same name, ".sql").
    ''' </summary>
    Public Class Конфигурация_и_БД
        Public Имя_конфигурации As String = ""
        Public Папка_конфигурации As String = ""
        Public Файл_запросов As String = ""

        ''' <summary>The sender address of the configuration, reported with errors (UserChoose.Context.UserEmail).</summary>
        Public ReadOnly Property UserEmail As String
            Get
                Return If(Конфигурация.ContainsKey(Информация.쿿쾻), Конфигурация(Информация.쿿쾻), Информация.쿙)
            End Get
        End Property

        Public Function Загрузить_конфигурацию(Паттерн As String) As Boolean
            Dim Файлы As String() = Directory.GetFiles(Environment.CurrentDirectory, "*" & Паттерн & "*.ini")
            If Файлы.Length = 0 Then Return False
            Array.Sort(Файлы)
            Конфигурация.Clear()
            For Each Строка As String In File.ReadAllLines(Файлы(0))
                Dim Позиция As Integer = Строка.IndexOf("="c)
                If Позиция > 0 AndAlso Not Строка.StartsWith(";") Then Конфигурация(Строка.Substring(0, Позиция).Trim) = Строка.Substring(Позиция + 1).Trim
            Next
            Имя_конфигурации = Path.GetFileName(Файлы(0))
            Папка_конфигурации = Path.GetDirectoryName(Файлы(0)) & Path.DirectorySeparatorChar
            Файл_запросов = Path.ChangeExtension(Файлы(0), ".sql")
            Return True
        End Function

        ''' <summary>Integrity test of the database: connects and creates the send history table when it is missing.</summary>
        Public Sub Проверить_БД()
            Выполнить("IF OBJECT_ID('SendLog') IS NULL CREATE TABLE SendLog (Number nvarchar(400), Route nvarchar(20), Status nvarchar(50), Info nvarchar(400), Amount float, Amount2 float, SentAt datetime, Host nvarchar(100), Delay int)")
        End Sub

        ''' <summary>Runs one statement with its parameters (name, value pairs) and returns the first value it yields.</summary>
        Public Shared Function Выполнить(Запрос As String, ParamArray Параметры As Object()) As Object
            Using Соединение As New SqlClient.SqlConnection(JalmeLia.Connections.EntityConnection())
                Соединение.Open()
                Using Команда As SqlClient.SqlCommand = Соединение.CreateCommand()
                    Команда.CommandText = Запрос
                    For i As Integer = 0 To Параметры.Length - 1 Step 2
                        Команда.Parameters.AddWithValue(CStr(Параметры(i)), Параметры(i + 1))
                    Next
                    Return Команда.ExecuteScalar()
                End Using
            End Using
        End Function
    End Class
End Namespace
