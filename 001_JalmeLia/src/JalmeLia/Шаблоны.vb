Imports System.IO
Namespace JalmeLia
    ''' <summary>
    ''' Template filling: every "{column}" takes the row's value, every "{name}" of the variables its value; other
    ''' text stays. Заполнить_файл fills a body template file of the configuration folder.
    ''' </summary>
    Module Шаблоны
        Function Заполнить(Шаблон As String, Строка As DataRow, Переменные As Dictionary(Of String, String)) As String
            For Each Столбец As DataColumn In Строка.Table.Columns
                Шаблон = Шаблон.Replace("{" & Столбец.ColumnName & "}", Строка(Столбец).ToString)
            Next
            If Переменные IsNot Nothing Then
                For Each Пара As KeyValuePair(Of String, String) In Переменные
                    Шаблон = Шаблон.Replace("{" & Пара.Key & "}", Пара.Value)
                Next
            End If
            Return Шаблон
        End Function

        Function Заполнить_файл(Имя As String, Строка As DataRow, Переменные As Dictionary(Of String, String)) As String
            Return Заполнить(File.ReadAllText(Работа_с_БД.Папка_конфигурации + Имя), Строка, Переменные)
        End Function
    End Module
End Namespace
