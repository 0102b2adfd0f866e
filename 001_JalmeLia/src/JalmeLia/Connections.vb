' Builds SQL Server connection strings by joining Syntax fragments around a server, an optional
' database, and either integrated security or a user name and password. The parameterless overload
' reads every value from UserChoose.ConnectionData. The other two overloads take the values as
' arguments, and the four-argument form leaves out the catalog part entirely.
Namespace JalmeLia
Public Class Connections

    ''' <summary>
    ''' The database routines call this overload with no arguments, so its result depends on
    ''' whatever UserChoose.ConnectionData holds at call time.
    ''' </summary>
    Public Shared Function EntityConnection() As String

        Dim connectionString As String

        Dim server As String = _
            UserChoose.ConnectionData(Syntax.ServerKey)

        Dim integratedSecurity As String = _
            UserChoose.ConnectionData(Syntax.IntegratedSecurityKey)

        Dim userName As String = _
                UserChoose.ConnectionData(Syntax.UserKey)

        Dim password As String = _
                UserChoose.ConnectionData(Syntax.PasswordKey)

        Dim database As String = _
                UserChoose.ConnectionData(Syntax.DatabaseKey)

        ' integratedSecurity is text here and is converted to Boolean implicitly, so the stored
        ' value must read as True or False or the conversion throws.
        If integratedSecurity Then

            connectionString = Syntax.DataSourcePart & server & Syntax.CatalogPart & database & Syntax.IntegratedSecurityPart

        Else

            connectionString = Syntax.DataSourcePart & server & Syntax.CatalogPart & database &
                Syntax.UserIdPart & userName & Syntax.PasswordPart & password & Syntax.ConnectionEndPart

        End If

        Return connectionString

    End Function

    Public Shared Function EntityConnection(server As String,
                                            userName As String,
                                            password As String,
                                            integratedSecurity As Boolean) As String

        Dim connectionString As String

        ' With integrated security the user name and password are ignored, and no catalog part is
        ' added in this overload.
        If integratedSecurity Then

            connectionString = Syntax.DataSourcePart & server & Syntax.IntegratedSecurityPart

        Else

            connectionString = Syntax.DataSourcePart & server &
                Syntax.UserIdPart & userName & Syntax.PasswordPart & password & Syntax.ConnectionEndPart

        End If

        Return connectionString

    End Function

    Public Shared Function EntityConnection(server As String,
                                            userName As String,
                                            password As String,
                                            database As String,
                                            integratedSecurity As Boolean) As String

        Dim connectionString As String

        If integratedSecurity Then

            ' Same layout as the parameterless overload, but built from caller-supplied values
            ' instead of stored settings.
            connectionString = Syntax.DataSourcePart & server & Syntax.CatalogPart & database & Syntax.IntegratedSecurityPart

        Else

            connectionString = Syntax.DataSourcePart & server & Syntax.CatalogPart & database &
                Syntax.UserIdPart & userName & Syntax.PasswordPart & password & Syntax.ConnectionEndPart

        End If

        Return connectionString

    End Function

End Class
End Namespace
