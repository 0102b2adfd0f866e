' Validates an e-mail address in two regex passes, each with a timeout that makes it return False.
' First, every domain match is converted to ASCII through IdnMapping; then the normalized address
' is checked against Syntax.EmailRegexp, ignoring case. DomainMapper reports conversion failures
' through the gotInvalidHostName field, so one instance must not validate addresses concurrently.
Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace JalmeLia

Public Class StringFunctions
    Private gotInvalidHostName As Boolean = False
    Public Function isEmail(ByVal email As String) As Boolean
        ' Reset on each call because DomainMapper only ever sets it to True.
        gotInvalidHostName = False

        If String.IsNullOrEmpty(email) Then Return False

        Try
            ' Normalize the domain
            email = Regex.Replace(email, Syntax.RegularExpressionUI, AddressOf DomainMapper, RegexOptions.None, TimeSpan.FromMilliseconds(200))
        Catch e As RegexMatchTimeoutException
            Return False
        End Try

        If (gotInvalidHostName) Then Return False

        Try
            ' Check that the address matches the e-mail format.
            Return Regex.IsMatch(email,
                Syntax.EmailRegexp,
                RegexOptions.IgnoreCase, TimeSpan.FromMilliseconds(250))
        Catch e As RegexMatchTimeoutException
            Return False
        End Try
    End Function

    Private Function DomainMapper(ByVal match As Match) As String
        ' Use IdnMapping class to convert Unicode domain names.
        Dim idn As New IdnMapping()

        ' Group 2 is converted, while group 1 is kept as it is and placed in front of the result.
        Dim domainName As String = match.Groups(2).Value

        Try
            domainName = idn.GetAscii(domainName)
        Catch ex As Exception
            gotInvalidHostName = True
        End Try

        Return match.Groups(1).Value & domainName
    End Function

End Class
End Namespace
