' Reads and writes single INI values through the Windows ANSI profile API; both shared methods use
' Tools.Paths.IniFile when filePath stays "Default".
Namespace JalmeLia_Config
Public Class PlikIni

    Public Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal p0 As String, ByVal p1 As String, ByVal p2 As String, ByVal p3 As String, ByVal p4 As Integer, ByVal p5 As String) As Integer
    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal p0 As String, ByVal p1 As String, ByVal p2 As String, ByVal p3 As String) As Long

    Public Shared Function CzytajIni(ByVal sectionName As String, ByVal valueName As String, Optional ByVal filePath As String = "Default") As String

        ' Korekta jeżeli jest domyślna ścieżka zapisu
        If filePath = "Default" Then filePath = CStr(Tools.Paths.IniFile)

        Dim temp As String = New String(CChar(" "), 150)
        Dim temp2 As String = New String(CChar(" "), 150)
        ' The API copies the value into temp and returns its length; the size 150 counts the
        ' terminating null, so longer values are cut to 149 characters.
        Dim leng As Long = GetPrivateProfileString(sectionName, valueName, temp2, temp, 150, filePath)

        ' Drops the padding, e.g. value "abc" gives leng 3 and Mid returns "abc".
        Return Mid(temp, 1, CInt(leng))

    End Function

    Public Shared Function ZapiszIni(ByVal sectionName As String, ByVal valueName As String, ByVal value As String, Optional ByVal filePath As String = "Default") As Boolean

        ' Korekta jeżeli jest domyślna ścieżka zapisu
        If filePath = "Default" Then filePath = CStr(Tools.Paths.IniFile)

        Dim temp As New String(CChar(" "), 150)
        Dim temp2 As New String(CChar(" "), 150)
        Dim lng As Long = WritePrivateProfileString(sectionName, valueName, value, filePath)
        ' The API returns nonzero when the write succeeds.
        Return lng <> 0

    End Function
End Class
End Namespace
