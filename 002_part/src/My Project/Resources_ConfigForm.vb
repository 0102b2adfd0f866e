' Texts and control names of the SMS gateway settings form (Config).
Namespace My.Resources
    Friend NotInheritable Class Resources_ConfigForm
        Friend NotInheritable Class LinkLabel1
            Friend Const Name As String = "LinkLabel1"
            Friend Const Text As String = "Zarejestruj się"
        End Class
        Friend NotInheritable Class Label22
            Friend Const Name As String = "Label22"
            Friend Const Text As String = "Nie masz jeszcze konta w bramce SMS?"
        End Class
        Friend NotInheritable Class selSmsSender
            Friend Const Name As String = "selSmsSender"
        End Class
        Friend NotInheritable Class Label12
            Friend Const Name As String = "Label12"
            Friend Const Text As String = "Hasło:"
        End Class
        Friend NotInheritable Class txtSmsPassword
            Friend Const Name As String = "txtSmsPassword"
        End Class
        Friend NotInheritable Class Label20
            Friend Const Name As String = "Label20"
            Friend Const Text As String = "Nazwa użytkownika:"
        End Class
        Friend NotInheritable Class Label21
            Friend Const Name As String = "Label21"
            Friend Const Text As String = "Nadawca SMS:"
        End Class
        Friend NotInheritable Class txtSmsUsername
            Friend Const Name As String = "txtSmsUsername"
        End Class
        Friend NotInheritable Class btnSave
            Friend Const Name As String = "btnSave"
            Friend Const Text As String = "Zapisz"
        End Class
        Friend NotInheritable Class Label1
            Friend Const Name As String = "Label1"
            Friend Const Text As String = "Adres bramki SMS:"
        End Class
        Friend NotInheritable Class txtApiURL
            Friend Const Name As String = "txtApiURL"
            Friend Const Text As String = ""
        End Class
        Friend NotInheritable Class btnCancel
            Friend Const Name As String = "btnCancel"
            Friend Const Text As String = "Anuluj"
        End Class
        Friend NotInheritable Class Config
            Friend Const Name As String = "Config"
            Friend Const Text As String = "Ustawienia bramki SMS"
        End Class
    End Class
End Namespace
