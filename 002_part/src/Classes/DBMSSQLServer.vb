' Reads report rows from SQL Server into DataTables, runs one insert command for the current
' branch, and runs a permissions query. Every method first checks the same global settings and
' database flag, and returns at once without touching the database when they are incomplete. Each
' report method builds its SQL by joining fragments from Strings and passing them through
' String.Format. It then calls CheckUserPermissions, opens a connection, fills a table with
' SqlDataAdapter and renames the columns by position. SQL errors are logged through
' VariableGlobal.ConsoleCommand, and the table is returned empty or partly filled.
Imports System.Data.SqlClient

Namespace Classes
Public Class DBMSSQLServer
    'Funkcja odbierajaca dane z bazy MSSQL
    Public Function GetReport(ByVal StartDate As Date, ByVal EndDate As Date, ByVal Sort As String, Optional KeyCode As String = "") As DataTable
        Dim ConnectionString As String = SQLConn.strConnString()
        Dim SqlCommandAll As String = Strings.sqWersja()
        Dim ctotal As DataTable = New DataTable
        Dim SqlCommandOnDataTriggerReportDate As String
        Dim SqlConnOnDataTriggerReportDate As SqlConnection
        Dim bd As DataTable = New DataTable
        ' And binds tighter than Or, so the NAZWAMAG flag only counts together with an empty
        ' PLACOWKA value. Or does not short-circuit, so every operand is evaluated and the
        ' NAZWAMAG value must always be convertible by CBool.
        If VariableGlobal.Values(Strings.NAZWAPLACOWKI).Length = 0 Or Not CBool(VariableGlobal.Values(Strings.NAZWAMAG)) And VariableGlobal.Values(Strings.PLACOWKA).Length = 0 Or VariableGlobal.Values(Strings.KASA).Length = 0 Or Not VariableGlobal.DatabaseEnabled Then
            Return bd
        End If
        'Instrukcja switch - Dostosowuje zapytanie SQL do sortowania
        Select Case Sort
            ' Option labels map to column names, and a value that is already one of the three
            ' columns is kept. Anything else falls back to the first column: SortOption3 becomes
            ' SortColumn3, and an unknown text becomes SortColumn1.
            Case Strings.SortOption1()
                Sort = Strings.SortColumn1()
            Case Strings.SortOption2()
                Sort = Strings.SortColumn2()
            Case Strings.SortOption3()
                Sort = Strings.SortColumn3()
            Case Strings.SortColumn1(), Strings.SortColumn2(), Strings.SortColumn3()
            Case Else
                Sort = Strings.SortColumn1()
        End Select
        ' Without a key code, the middle fragment is the same sqWersja text that SqlCommandAll
        ' starts with.
        SqlCommandOnDataTriggerReportDate = Strings.sqWersja()
        ' The key code filter is added only when the code is not blank. Single quotes are doubled
        ' so the code stays inside its SQL string literal, and braces so String.Format keeps them.
        If KeyCode.Trim.Length > 0 Then
            SqlCommandOnDataTriggerReportDate = Strings.zapQuery() + Replace(Replace(Replace(KeyCode.Trim, "'", "''"), "{", "{{"), "}", "}}") + Strings.zapWhereStartQuery() + Replace(Replace(Replace(KeyCode.Trim, "'", "''"), "{", "{{"), "}", "}}") + Strings.zapWhereEndQuery()
        End If
        ' Placeholders 0 to 3 get, in order, the start and end dates (each in its own format), the
        ' sort column and the branch id.
        SqlCommandAll = String.Format(Strings.zapRaportSprQuery() + SqlCommandOnDataTriggerReportDate + Strings.zapRaportSpr2Query(), StartDate.ToString(Strings.zapDateFormatStart()),
                                          EndDate.ToString(Strings.zapDateFormatEnd()), Sort, VariableGlobal.Branch.Id)

        ' The return value is not checked, so the report runs whatever the permissions query does.
        CheckUserPermissions()

        SqlConnOnDataTriggerReportDate = New SqlConnection(ConnectionString)
        Dim SqlcommandSql As SqlCommand = SqlConnOnDataTriggerReportDate.CreateCommand
        SqlcommandSql.CommandText = SqlCommandAll
        ' Open runs before the Try, so a failure to connect reaches the caller instead of the
        ' SqlException handler.
        SqlConnOnDataTriggerReportDate.Open()

        Try

            ' The adapter builds its own command from the same text, and Fill leaves the already
            ' open connection open.
            Using sqlda As New SqlDataAdapter(SqlCommandAll, SqlConnOnDataTriggerReportDate)
                sqlda.Fill(bd)
            End Using


            ' Columns are renamed by position, so the query must return at least ten columns in
            ' this order. With fewer, the exception is not a SqlException and is not caught here.
            bd.Columns.Item(0).ColumnName = Strings.KOD()
            bd.Columns.Item(1).ColumnName = Strings.NAZWA()
            bd.Columns.Item(2).ColumnName = Strings.TYP()
            bd.Columns.Item(3).ColumnName = Strings.SumaPaliwa()
            bd.Columns.Item(4).ColumnName = Strings.SumaSprzedaz()
            bd.Columns.Item(5).ColumnName = Strings.Suma()
            bd.Columns.Item(6).ColumnName = Strings.Procent()
            bd.Columns.Item(7).ColumnName = Strings.DataRaportuSp()
            bd.Columns.Item(8).ColumnName = Strings.DataRaportuSp2()
            bd.Columns.Item(9).ColumnName = Strings.IMIENAZWISKO()
            SqlConnOnDataTriggerReportDate.Close()
            Return bd
        Catch ex As SqlClient.SqlException

            ' Control then falls to the Return below, so a failed query yields whatever rows were
            ' filled before the error.
            VariableGlobal.ConsoleCommand(Strings.sqlError() + ex.ToString())
            SqlConnOnDataTriggerReportDate.Close()
        End Try
        SqlConnOnDataTriggerReportDate.Close()
        Return bd

    End Function
    'Funkcja odbierajaca dane z bazy MSSQL
    Public Function GetReport(ByVal KeyCode As String) As DataTable
        Dim ConnectionString As String = SQLConn.strConnString()
        Dim SqlCommandAll As String = Strings.sqWersja()
        Dim ctotal As DataTable = New DataTable
        Dim SqlConnOnDataTriggerReportDate As SqlConnection
        Dim resultTable As DataTable = New DataTable
        If VariableGlobal.Values(Strings.NAZWAPLACOWKI).Length = 0 Or Not CBool(VariableGlobal.Values(Strings.NAZWAMAG)) And VariableGlobal.Values(Strings.PLACOWKA).Length = 0 Or VariableGlobal.Values(Strings.KASA).Length = 0 Or Not VariableGlobal.DatabaseEnabled Then
            Return resultTable
        End If

        ' The whole text, including the key code, passes through String.Format, so braces in the
        ' key code are doubled.
        SqlCommandAll = String.Format(Strings.zapRaportSprFWSOPrzekrocQuery() + Replace(Replace(Replace(KeyCode, "'", "''"), "{", "{{"), "}", "}}") + Strings.zapRaportSprFWSOPrzekroc2Query())

        ' As in the other overload, the permission result is ignored and the connection opens
        ' outside the Try.
        CheckUserPermissions()
        SqlConnOnDataTriggerReportDate = New SqlConnection(ConnectionString)
        Dim SqlcommandSql As SqlCommand = SqlConnOnDataTriggerReportDate.CreateCommand
        SqlcommandSql.CommandText = SqlCommandAll
        SqlConnOnDataTriggerReportDate.Open()
        Try

            Using sqlda As New SqlDataAdapter(SqlCommandAll, SqlConnOnDataTriggerReportDate)
                sqlda.Fill(resultTable)
            End Using


            resultTable.Columns.Item(0).ColumnName = Strings.KOD()
            resultTable.Columns.Item(1).ColumnName = Strings.NAZWA()
            resultTable.Columns.Item(2).ColumnName = Strings.TYP()
            resultTable.Columns.Item(3).ColumnName = Strings.DataRaportuSp()
            resultTable.Columns.Item(4).ColumnName = Strings.DataRaportuSp2()
            resultTable.Columns.Item(5).ColumnName = Strings.IMIENAZWISKO()
            resultTable.Columns.Item(6).ColumnName = Strings.Przekroczenie()

            SqlConnOnDataTriggerReportDate.Close()
            Return resultTable

        Catch ex As SqlClient.SqlException

            VariableGlobal.ConsoleCommand(Strings.sqlError() + ex.ToString())
            SqlConnOnDataTriggerReportDate.Close()
        End Try
        SqlConnOnDataTriggerReportDate.Close()
        Return resultTable

    End Function

    Public Sub RefreshData(Optional ByVal Data As Integer = 5000)

    End Sub

    ''' <summary>
    ''' Runs the insert command for the current branch. An error is logged and gives False.
    ''' </summary>
    Public Function InsertFWSO() As Object

        ' With incomplete settings nothing is inserted and True is returned, the same value as a
        ' successful insert.
        If VariableGlobal.Values(Strings.NAZWAPLACOWKI).Length = 0 Or Not CBool(VariableGlobal.Values(Strings.NAZWAMAG)) And VariableGlobal.Values(Strings.PLACOWKA).Length = 0 Or VariableGlobal.Values(Strings.KASA).Length = 0 Or Not VariableGlobal.DatabaseEnabled Then
            Return True
        End If
        Try
            Dim ConnectionString As String = SQLConn.strConnString() 'pobranie lancucha polaczenia SQL server
            Dim cmdText As String = System.String.Format(Strings.InsertFWSOComand(), VariableGlobal.Branch.Id)
            Dim table As DataTable = New DataTable
            ' Using disposes the connection even when ExecuteNonQuery throws. Any exception, not
            ' only SQL ones, is logged and gives False.
            Using connection As SqlConnection = New SqlConnection(ConnectionString)
                Dim SqlC As SqlCommand = connection.CreateCommand
                SqlC.CommandText = cmdText

                connection.Open()
                SqlC.ExecuteNonQuery()
                connection.Close()
            End Using
        Catch ex As System.Exception
            VariableGlobal.ConsoleCommand(Strings.ErrorException() + ex.Message)
            Return False

        End Try

        Return True
    End Function

    ''' <summary>
    ''' Runs the permissions query as a non-query. On any failure it logs the message and shows a
    ''' critical message box, and it returns True on every path that ends normally.
    ''' </summary>
    Public Shared Function CheckUserPermissions() As Object

        If VariableGlobal.Values(Strings.NAZWAPLACOWKI).Length = 0 Or Not CBool(VariableGlobal.Values(Strings.NAZWAMAG)) And VariableGlobal.Values(Strings.PLACOWKA).Length = 0 Or VariableGlobal.Values(Strings.KASA).Length = 0 Or Not VariableGlobal.DatabaseEnabled Then
            Return True
        End If
        Try
            Dim ConnectionString As String = SQLConn.strConnString()
            Dim table As DataTable = New DataTable
            Using connection As SqlConnection = New SqlConnection(ConnectionString)
                Dim SqlC As SqlCommand = connection.CreateCommand
                SqlC.CommandText = Strings.PermissionsQuery()
                connection.Open()
                SqlC.ExecuteNonQuery()
                connection.Close()
            End Using
        Catch ex As System.Exception
            VariableGlobal.ConsoleCommand(Strings.PermissionsError() + ex.Message)
            MsgBox(Strings.PermissionsMessage(), MsgBoxStyle.Critical)
        End Try

        Return True
    End Function
End Class
End Namespace
