' String table of Classes/*.vb (report SQL, column names, task scheduler pieces, e-mail patterns).
' It sits in the global namespace, so callers reach it before the imported Microsoft.VisualBasic.Strings.
Friend Class Strings
    ' Keys of VariableGlobal.Values: branch name, flag "branch known by its warehouse name", branch id, till
    Friend Shared ReadOnly Property NAZWAPLACOWKI As String = "NazwaPlacowki"
    Friend Shared ReadOnly Property NAZWAMAG As String = "NazwaMagazynu"
    Friend Shared ReadOnly Property PLACOWKA As String = "Placowka"
    Friend Shared ReadOnly Property KASA As String = "Kasa"

    Friend Shared ReadOnly Property sqWersja As String = ""
    Friend Shared ReadOnly Property SortOption1 As String = "Kod"
    Friend Shared ReadOnly Property SortOption2 As String = "Nazwa"
    Friend Shared ReadOnly Property SortOption3 As String = "Suma"
    Friend Shared ReadOnly Property SortColumn1 As String = "r.Kod"
    Friend Shared ReadOnly Property SortColumn2 As String = "r.Nazwa"
    Friend Shared ReadOnly Property SortColumn3 As String = "Suma"
    ' {0} start date, {1} end date, {2} sort column, {3} branch id; the optional key-code filter sits between the two parts.
    Friend Shared ReadOnly Property zapRaportSprQuery As String =
        "SELECT r.Kod, r.Nazwa, r.Typ, SUM(r.Paliwo) AS SumaPaliwa, SUM(r.Sprzedaz) AS SumaSprzedaz, SUM(r.Paliwo + r.Sprzedaz) AS Suma, " &
               "CASE WHEN SUM(r.Paliwo + r.Sprzedaz) = 0 THEN 0 ELSE 100.0 * SUM(r.Paliwo) / SUM(r.Paliwo + r.Sprzedaz) END AS Procent, " &
               "MIN(r.DataRaportu) AS DataOd, MAX(r.DataRaportu) AS DataDo, r.Kasjer FROM Raporty r WHERE r.DataRaportu >= '{0}' AND r.DataRaportu <= '{1}' AND r.PlacowkaId = {3}"
    Friend Shared ReadOnly Property zapQuery As String = " AND (r.Kod = '"
    Friend Shared ReadOnly Property zapWhereStartQuery As String = "' OR r.Nazwa LIKE '%"
    Friend Shared ReadOnly Property zapWhereEndQuery As String = "%')"
    Friend Shared ReadOnly Property zapRaportSpr2Query As String = " GROUP BY r.Kod, r.Nazwa, r.Typ, r.Kasjer ORDER BY {2}"
    Friend Shared ReadOnly Property zapDateFormatStart As String = "yyyy-MM-dd 00:00:00"
    Friend Shared ReadOnly Property zapDateFormatEnd As String = "yyyy-MM-dd 23:59:59"
    Friend Shared ReadOnly Property zapRaportSprFWSOPrzekrocQuery As String =
        "SELECT r.Kod, r.Nazwa, r.Typ, r.DataRaportu AS DataOd, r.DataRaportu AS DataDo, r.Kasjer, r.Przekroczenie FROM Raporty r WHERE r.Przekroczenie > 0 AND r.Kod = '"
    Friend Shared ReadOnly Property zapRaportSprFWSOPrzekroc2Query As String = "' ORDER BY r.DataRaportu"
    ' {0} branch id
    Friend Shared ReadOnly Property InsertFWSOComand As String =
        "INSERT INTO Raporty (PlacowkaId, Kod, Nazwa, Typ, Paliwo, Sprzedaz, DataRaportu, Kasjer, Przekroczenie) SELECT {0}, Kod, Nazwa, Typ, 0, 0, GETDATE(), '', 0 FROM Placowki WHERE Id = {0}"
    Friend Shared ReadOnly Property PermissionsQuery As String = "SELECT COUNT(*) FROM Raporty WHERE 1 = 0"

    ' Column names of the report tables
    Friend Shared ReadOnly Property KOD As String = "Kod"
    Friend Shared ReadOnly Property NAZWA As String = "Nazwa"
    Friend Shared ReadOnly Property TYP As String = "Typ"
    Friend Shared ReadOnly Property SumaPaliwa As String = "Suma paliwa"
    Friend Shared ReadOnly Property SumaSprzedaz As String = "Suma sprzedaży"
    Friend Shared ReadOnly Property Suma As String = "Suma"
    Friend Shared ReadOnly Property Procent As String = "Procent"
    Friend Shared ReadOnly Property DataRaportuSp As String = "Data od"
    Friend Shared ReadOnly Property DataRaportuSp2 As String = "Data do"
    Friend Shared ReadOnly Property IMIENAZWISKO As String = "Imię i nazwisko"
    Friend Shared ReadOnly Property Przekroczenie As String = "Przekroczenie"

    ' Messages
    Friend Shared ReadOnly Property sqlError As String = "Błąd SQL: "
    Friend Shared ReadOnly Property ErrorException As String = "Błąd: "
    Friend Shared ReadOnly Property PermissionsError As String = "Brak uprawnień do bazy danych: "
    Friend Shared ReadOnly Property PermissionsMessage As String = "Użytkownik bazy danych nie ma wymaganych uprawnień."

    ' E-mail check (WebClass): domain part for IdnMapping, then the address pattern
    Friend Shared ReadOnly Property validEmail As String = "(@)(.+)$"
    Friend Shared ReadOnly Property ValidEmailRegex As String =
        "^[^@\s]+@[^@\s]+\.[^@\s]+$"

    ' Task scheduler (TaskSchedulerClass); mode names as the callers pass them
    Friend Shared ReadOnly Property TimeSeparator As String = ":"
    Friend Shared ReadOnly Property Hours As String = "Hours"
    Friend Shared ReadOnly Property Days As String = "Days"
    Friend Shared ReadOnly Property Weeks As String = "Weeks"
    Friend Shared ReadOnly Property DurationPrefix As String = "P"
    Friend Shared ReadOnly Property Days2 As String = "D"
    Friend Shared ReadOnly Property Days3 As String = "DT"
    Friend Shared ReadOnly Property WeekDuration As String = "P7DT"
    Friend Shared ReadOnly Property TaskDescription As String = "Zaplanowane uruchomienie programu JalmeLia"
    Friend Shared ReadOnly Property TaskPrefix As String = "JalmeLia_"
    Friend Shared ReadOnly Property Quote As String = """"
    Friend Shared ReadOnly Property ExeSuffix As String = "\App.exe"""
    Friend Shared ReadOnly Property ArgPrefix As String = """"
End Class
