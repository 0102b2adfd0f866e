' Text parts of the JalmeLia files (connection string, error report, settlement columns, e-mail patterns) and their SQL.
Namespace JalmeLia
Module Syntax
    ' Keys of the connection settings in the configuration file (UserChoose.ConnectionData)
    Public Const ServerKey As String = "Server"
    Public Const IntegratedSecurityKey As String = "IntegratedSecurity"
    Public Const UserKey As String = "User"
    Public Const PasswordKey As String = "Password"
    Public Const DatabaseKey As String = "Database"
    ' Connection string parts
    Public Const DataSourcePart As String = "Data Source="
    Public Const CatalogPart As String = ";Initial Catalog="
    Public Const IntegratedSecurityPart As String = ";Integrated Security=True"
    Public Const UserIdPart As String = ";User ID="
    Public Const PasswordPart As String = ";Password="
    Public Const ConnectionEndPart As String = ";"
    Public Const RegistryDefaultReturn As String = ""
    ' Error report form post
    Public ReadOnly Property webserviceAdress As String
        Get
            Return My.Settings.ErrorReportUrl
        End Get
    End Property
    Public Const party As String = "version="
    Public Const ag As String = "&user="
    Public Const email As String = "&message="
    Public Const signedby As String = vbCrLf
    Public Const bd As String = "&os="
    Public Const newlineValue As String = vbCrLf
    Public Const bit64 As String = "64-bit"
    Public Const bit32 As String = "32-bit"
    Public Const UserAgent As String = "JalmeLia"
    Public Const Mposttype As String = "POST"
    Public Const MpostContentType As String = "application/x-www-form-urlencoded"
    Public Const versionDot As String = "."
    Public Const SqlClientExceptionThrow As String = "SQL error: "
    Public Const MDBgeneralError As String = "Database error: "
    ' rozliczeniaDB: template variable names and the columns of SQLsyntax.SelectWholeDB
    Public Const customerName As String = "firm"
    Public Const reminderNumber As String = "contact"
    Public Const OnConfirm As String = "confirm"
    Public Const noresolve As String = "noresolve"
    Public Const showReportCheck As String = "report"
    Public Const customerColumn As String = "Name"
    Public Const reminderColumn As String = "Person"
    Public Const reminderCountColumn As String = "Phone"
    Public Const reminderMailColumn As String = "Email"
    Public Const onConfirmColumn As String = "ConfirmText"
    Public Const noResolveColumn As String = "NoResolveText"
    Public Const showReportFlagColumn As String = "ShowReport"
    Public Const reportColumn As String = "Report"
    Public Const totalReportColumn As String = "TotalReport"
    Public Const dash As String = " - "
    Public Const MailDbSeparator As String = "; "
    ' StringFunctions.isEmail
    Public Const RegularExpressionUI As String = "(@)(.+)$"
    Public Const EmailRegexp As String = "^[^@\s]+@[^@\s]+\.[^@\s]+$"
End Module

Module SQLsyntax
    Public Const firmProkey As String = "SELECT SERVERPROPERTY('ProductVersion')"
    Public Const getLicenseExpiryDate As String = "SELECT ExpiryDate FROM Firm"
    Public Const SelectWholeDB As String = "SELECT Name, Person, Phone, Email, ConfirmText, NoResolveText, ShowReport, Report, TotalReport FROM Firm"
End Module
End Namespace
