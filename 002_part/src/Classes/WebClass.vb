' Checks an email address in two regex passes. The first rewrites the matched domain to ASCII
' through DomainMapper, and the second tests the result against the address pattern. DomainMapper
' reports a domain that IdnMapping rejects through _IdnHost, which IsValidEmail resets first and
' reads between the passes.
Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace Classes
Public Class WebClass
    Private _IdnHost As Boolean = False


    Public Function IsValidEmail(email As String) As Boolean
        _IdnHost = False
        If String.IsNullOrEmpty(email) Then Return False
        'replace idn address to ascii
        Try
            email = System.Text.RegularExpressions.Regex.Replace(email, Strings.validEmail(),
                AddressOf DomainMapper, System.Text.RegularExpressions.RegexOptions.None, TimeSpan.FromMilliseconds(200))
        Catch e As System.Text.RegularExpressions.RegexMatchTimeoutException
            Return False
        End Try

        ' A rejected domain, like a timeout of 200 or 250 ms, makes the address invalid.
        If _IdnHost Then Return False

        Try
            Return System.Text.RegularExpressions.Regex.IsMatch(email,
                   Strings.ValidEmailRegex(),
                   RegexOptions.IgnoreCase, TimeSpan.FromMilliseconds(250))
        Catch e As RegexMatchTimeoutException
            Return False
        End Try
    End Function

    Private Function DomainMapper(ByVal match As Match) As String
        ' IdnMapping class with default property values.
        Dim idn As IdnMapping = New IdnMapping()

        ' Group 1 is kept as matched, and group 2 is the domain converted by GetAscii.
        Dim domainName As String = match.Groups(2).Value
        Try
            domainName = idn.GetAscii(domainName)
        Catch e As ArgumentException
            _IdnHost = True
        End Try
        Return match.Groups(1).Value + domainName
    End Function

End Class
End Namespace
