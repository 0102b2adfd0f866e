' Reads configuration and licence values from the database that Connections.EntityConnection
' points to, posts a message to a web service, and formats per-key numeric totals. Each database
' routine opens its own connection, runs one SQLsyntax query and uses only the first row. Failures
' become fallback values rather than exceptions: Syntax.RegistryDefaultReturn, 0, a pre-filled
' dictionary or True, with SQL errors logged through UserChoose.Logger. addtoDictionary
' accumulates totals that dictToString later renders.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Web
Namespace JalmeLia
Friend Module GetDatafromDatabase

    ''' <summary>
    ''' Returns the first column of the first row as text, or Syntax.RegistryDefaultReturn if
    ''' opening or reading fails. When the query yields no rows, GetValue throws and the catch
    ''' supplies that default.
    ''' </summary>
    Public Function GetFirmCredentials() As Object

        Dim command As String = SQLsyntax.firmProkey
        Dim firmprovidedkey As String
        Dim entityConnectionString As String = Connections.EntityConnection
        Dim connection As SqlClient.SqlConnection = Nothing
        Dim reader As SqlClient.SqlDataReader = Nothing
        Dim command2 As SqlClient.SqlCommand

        Try

            connection = New SqlClient.SqlConnection(entityConnectionString)
            command2 = connection.CreateCommand
            command2.CommandText = command
            connection.Open()

            If Not connection.State = ConnectionState.Open Then

                Return Syntax.RegistryDefaultReturn

            End If

            reader = command2.ExecuteReader()

            reader.Read()

            firmprovidedkey = reader.GetValue(0).ToString

            reader.Close()
            connection.Close()

        Catch ex As Exception

            Return Syntax.RegistryDefaultReturn
        Finally


            ' Runs on every exit, including the early returns, so the reader and connection are
            ' disposed whichever path was taken.
            If reader IsNot Nothing Then
                reader.Dispose()
            End If

            If connection IsNot Nothing Then
                connection.Dispose()
            End If

        End Try

        Return firmprovidedkey

    End Function

    ''' <summary>
    ''' Posts the application version, the user's e-mail, the sender-signed message and the OS
    ''' description with its bitness as a URL-encoded form body.
    ''' </summary>
    Public Function SendEmailToFirm(sender As String,
                           message As String) As Object

        Try

            Dim weburl As HttpWebRequest =
                WebRequest.Create(Syntax.webserviceAdress)

            Dim myparameters As String = _
                Syntax.party &
                GetVersion() &
                Syntax.ag &
                HttpUtility.UrlEncode(UserChoose.Context.UserEmail) &
                Syntax.email &
                HttpUtility.UrlEncode(sender & Syntax.signedby & message) &
                Syntax.bd &
                HttpUtility.UrlEncode(
                Environment.OSVersion.VersionString & Syntax.newlineValue & If(
                Environment.Is64BitOperatingSystem, Syntax.bit64, Syntax.bit32))

            Dim data As Byte() = Encoding.UTF8.GetBytes(myparameters)

            ' One-second timeout. Any network or HTTP error is swallowed by the empty catch, so
            ' the function returns True whether or not the post succeeded.
            weburl.Timeout = 1000
            weburl.UserAgent = Syntax.UserAgent
            weburl.Method = Syntax.Mposttype
            weburl.ContentType = Syntax.MpostContentType
            weburl.ContentLength = data.Length

            Dim newStream = weburl.GetRequestStream()
            newStream.Write(data, 0, data.Length)
            newStream.Close()

            Dim response As HttpWebResponse = weburl.GetResponse()
            Dim reader = New StreamReader(response.GetResponseStream())
            Dim responseFromServer = reader.ReadToEnd()
            reader.Close()

        Catch ex As Exception

        End Try

        Return True

    End Function

    Public Function GetVersion() As Object

        Dim myversion As String() = My.Application.Info.Version.ToString().Split("."c)
        Return myversion(0) & Syntax.versionDot & myversion(1) & Syntax.versionDot & myversion(2)

    End Function

    ''' <summary>
    ''' Returns the first column of the licence expiry query as a string, or 0 when there are no
    ''' rows or a SqlException occurs. Other exceptions propagate to the caller.
    ''' </summary>
    Public Function getScalar(Optional ByVal Filtered As Boolean = False) As Object

        Dim entityConnectionString As String = Connections.EntityConnection

        Try

            Dim connection As New SqlClient.SqlConnection(entityConnectionString)
            Dim command2 = connection.CreateCommand
            command2.CommandText = SQLsyntax.getLicenseExpiryDate

            connection.Open()
            Dim reader As SqlClient.SqlDataReader = command2.ExecuteReader()

            If reader.HasRows Then

                reader.Read()

                If Filtered = True Then

                    ' Replaces every Syntax.versionDot with Syntax.RegistryDefaultReturn and keeps
                    ' the first five characters. A shorter result makes Substring throw
                    ' ArgumentOutOfRangeException, which this catch does not handle.
                    Return reader.GetString(0).ToString.Replace(Syntax.versionDot, Syntax.RegistryDefaultReturn).Substring(0, 5)
                Else

                    Return reader.GetString(0)

                End If

            Else

                connection.Close()

            End If

        Catch ex As SqlClient.SqlException


            UserChoose.Logger(Syntax.SqlClientExceptionThrow + ex.ToString)
            Return 0

        End Try

        Return 0

    End Function

    ''' <summary>
    ''' All five keys are seeded before the query runs, so every return path yields each key,
    ''' holding whatever values were set before any error.
    ''' </summary>
    Public Function rozliczeniaDB() As Object

        Dim entityConnectionString As String = Connections.EntityConnection
        Dim command2 As String = Syntax.RegistryDefaultReturn
        Dim table As New DataTable()
        Dim Command As SqlClient.SqlCommand
        Dim MyDictionary As New Dictionary(Of String, String)

        MyDictionary.Add(Syntax.customerName, Syntax.RegistryDefaultReturn)
        MyDictionary.Add(Syntax.reminderNumber, Syntax.RegistryDefaultReturn)
        MyDictionary.Add(Syntax.OnConfirm, Syntax.RegistryDefaultReturn)
        MyDictionary.Add(Syntax.noresolve, Syntax.RegistryDefaultReturn)
        MyDictionary.Add(Syntax.showReportCheck, Syntax.RegistryDefaultReturn)

        command2 = SQLsyntax.SelectWholeDB
        Dim connection As SqlClient.SqlConnection = Nothing

        Try

            connection = New SqlClient.SqlConnection(entityConnectionString)
            Command = connection.CreateCommand
            Command.CommandText = command2

            connection.Open()
            Dim reader As SqlClient.SqlDataReader = Command.ExecuteReader()
            ' Only the first row is used. With no row, the column reads below throw
            ' InvalidOperationException, which the general catch logs.
            reader.Read()

            MyDictionary.Item(Syntax.customerName) = If(
            Not IsDBNull(reader(Syntax.customerColumn)), reader(Syntax.customerColumn), Syntax.RegistryDefaultReturn)

            ' Joins the reminder, Syntax.dash and the reminder count, then appends
            ' Syntax.MailDbSeparator and the mail column only when the mail column is not null.
            MyDictionary.Item(Syntax.reminderNumber) = If(
                Not IsDBNull(reader(Syntax.reminderColumn)), reader(Syntax.reminderColumn), Syntax.RegistryDefaultReturn) & Syntax.dash & reader(Syntax.reminderCountColumn) &
                If(
                Not IsDBNull(reader(Syntax.reminderMailColumn)), Syntax.MailDbSeparator & reader(Syntax.reminderMailColumn), Syntax.RegistryDefaultReturn)
            MyDictionary.Item(Syntax.OnConfirm) = If(
                Not IsDBNull(reader(Syntax.onConfirmColumn)), reader(Syntax.onConfirmColumn), Syntax.RegistryDefaultReturn)
            MyDictionary.Item(Syntax.noresolve) = If(
                Not IsDBNull(reader(Syntax.noResolveColumn)), reader(Syntax.noResolveColumn), Syntax.RegistryDefaultReturn)
            ' And does not short-circuit, so both conditions are evaluated. The report column is
            ' used only when the flag equals 1 and the report is not null; otherwise the total
            ' report column is used.
            MyDictionary.Item(Syntax.showReportCheck) = If(
                reader(Syntax.showReportFlagColumn) = 1 And Not IsDBNull(reader(Syntax.reportColumn)), reader(Syntax.reportColumn), reader(Syntax.totalReportColumn))
            connection.Close()

            Return MyDictionary

        Catch ex As SqlClient.SqlException


            UserChoose.Logger(Syntax.SqlClientExceptionThrow + ex.ToString)

            Return MyDictionary

        Catch ex As Exception

            UserChoose.Logger(Syntax.MDBgeneralError + ex.ToString)
            Return MyDictionary

        Finally
            connection?.Close()
        End Try

    End Function

    ''' <summary>
    ''' Adds myValue to the running total for key, inserting the key on first use. Adding 2.5 and
    ''' then 1.5 under one key leaves 4. Always returns True.
    ''' </summary>
    Function addtoDictionary(ddict As Dictionary(Of String, Double),
                         key As String,
                         myValue As Double) As Object

        If ddict.Keys.Contains(key) Then

            ddict.Item(key) = ddict.Item(key) + Double.Parse(myValue)

        Else

            ddict.Add(key, Double.Parse(myValue))

        End If

        Return True

    End Function

    ''' <summary>
    ''' Renders each entry as value, Syntax.dash, key, with Syntax.newlineValue between entries but
    ''' not after the last. {A: 4, B: 1} gives 4, dash, A, newline, 1, dash, B. An empty dictionary
    ''' returns Syntax.RegistryDefaultReturn unchanged.
    ''' </summary>
    Function dictToString(ddict As Dictionary(Of String, Double)) As Object

        Dim result As String = Syntax.RegistryDefaultReturn

        For i As Integer = 0 To ddict.Count - 1

            result += ddict.Values.ElementAtOrDefault(i) & Syntax.dash &
                    ddict.Keys.ElementAtOrDefault(i)
            If i <> ddict.Count - 1 Then
                result += Syntax.newlineValue
            End If

        Next

        Return result

    End Function

End Module
End Namespace
