Namespace 쿦
    ''' <summary>The GSM modem client (Tracker.Comunicator) under the names Главный_модуль calls.</summary>
    Public Class 쾺
        Inherits Tracker.Comunicator

        Sub New(Порт As String, PIN As String, SMSC As String)
            MyBase.New(Порт, PIN, SMSC)
        End Sub

        Sub 쿗()
            Otwórz()
        End Sub

        Function 쿦(Номер As String, Текст As String) As Object
            Return Wyślij(Номер, Текст)
        End Function

        Sub 쿿()
            Zamknij()
        End Sub
    End Class
End Namespace
