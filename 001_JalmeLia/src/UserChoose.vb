' The names the JalmeLia files and Tracker.Comunicator use for the console module: its configuration, its context
' (the database/configuration object) and its log.
Module UserChoose
    Public ReadOnly Property ConnectionData As Dictionary(Of String, String)
        Get
            Return Global.JalmeLia.Главный_модуль.Конфигурация
        End Get
    End Property

    Public ReadOnly Property Context As Global.JalmeLia.Конфигурация_и_БД
        Get
            Return Global.JalmeLia.Главный_модуль.Работа_с_БД
        End Get
    End Property

    Public Sub Logger(Сообщение As String)
        Global.JalmeLia.Главный_модуль.Запись_в_журнал(Сообщение)
    End Sub
End Module
