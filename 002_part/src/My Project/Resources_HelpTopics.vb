' Texts and control names of the help window (InfoHelp); topic texts name the help RTF files (Tools.ToFileName).
Namespace My.Resources
    Friend NotInheritable Class Resources_HelpTopics
        Friend NotInheritable Class ListViewGroup1
            Friend Const Header As String = "Praca z programem"
            Friend Const Name As String = "ListViewGroup1"
        End Class
        Friend NotInheritable Class ListViewGroup2
            Friend Const Header As String = "Ustawienia"
            Friend Const Name As String = "ListViewGroup2"
        End Class
        Friend NotInheritable Class ListViewGroup3
            Friend Const Header As String = "Licencja i pomoc techniczna"
            Friend Const Name As String = "ListViewGroup3"
        End Class
        Friend NotInheritable Class id사진내시각아이콘_By_코드로_번지
            Friend Const Text As String = "Lista należności"
        End Class
        Friend NotInheritable Class id카카오스토리배경전환
            Friend Const Text As String = "Połączenie z bazą danych"
        End Class
        Friend NotInheritable Class id카카오스토리댓글
            Friend Const Text As String = "Wysyłanie e-maili"
        End Class
        Friend NotInheritable Class id판매량_발행권_By_Channel
            Friend Const Text As String = "Wysyłanie SMS"
        End Class
        Friend NotInheritable Class id추천골뱅이
            Friend Const Text As String = "Szablony wiadomości"
        End Class
        Friend NotInheritable Class id통계국세청
            Friend Const Text As String = "Bramka SMS i modem GSM"
        End Class
        Friend NotInheritable Class id부동산
            Friend Const Text As String = "Licencja"
        End Class
        Friend NotInheritable Class id출고지시서
            Friend Const Text As String = "Aktualizacja programu"
        End Class
        Friend NotInheritable Class id무료엑셀
            Friend Const Text As String = "Eksport do Excela"
        End Class
        Friend NotInheritable Class id문의사항
            Friend Const Text As String = "Kontakt z pomocą techniczną"
        End Class
        Friend NotInheritable Class HelpTopics
            Friend Const Name As String = "HelpTopics"
            Friend Const Text As String = "Pomoc"
        End Class
        Friend NotInheritable Class HelpContent
            Friend Const Name As String = "HelpContent"
            Friend Const Text As String = "Wybierz temat pomocy z listy po lewej stronie."
        End Class
        Friend NotInheritable Class InfoHelp
            Friend Const Name As String = "InfoHelp"
        End Class
    End Class
End Namespace
