Imports System.IO
Namespace 쿦
    ''' <summary>
    ''' Template filling: every "{column}" takes the row's value, every "{name}" of the variables its value; other
    ''' text stays. 쿗 fills a body template file of the configuration folder.
    ''' </summary>
    Module 쿳
        Function 쿦(Шаблон As String, Строка As DataRow, Переменные As Dictionary(Of String, String)) As String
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

        Function 쿗(Имя As String, Строка As DataRow, Переменные As Dictionary(Of String, String)) As String
            Return 쿦(File.ReadAllText(Работа_с_БД.쿆 + Имя), Строка, Переменные)
        End Function
    End Module
End Namespace
