' Stand-in for Microsoft SQL Server: splits a T-SQL batch into statements and rewrites the T-SQL forms the program's
' queries use into SQLite's dialect. String literals are set aside first, so nothing inside them is rewritten.
Imports System.Text.RegularExpressions

Module TSql
    Const ProductVersion As String = "15.0.2000.5"
    Const RO As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline

    ' Splits at semicolons outside literals, quoted names and comments; drops empty statements.
    Function Split(sql As String) As List(Of String)
        Dim parts As New List(Of String), start = 0, i = 0
        While i < sql.Length
            Dim c = sql(i), nx = If(i + 1 < sql.Length, sql(i + 1), " "c)
            If c = "'"c OrElse c = """"c OrElse c = "["c Then
                i = sql.IndexOf(If(c = "["c, "]"c, c), i + 1)
            ElseIf c = "-"c AndAlso nx = "-"c Then
                i = sql.IndexOf(ChrW(10), i)
            ElseIf c = "/"c AndAlso nx = "*"c Then
                i = sql.IndexOf("*/", i + 2) : If i >= 0 Then i += 1
            ElseIf c = ";"c Then
                parts.Add(sql.Substring(start, i - start)) : start = i + 1
            End If
            If i < 0 Then Exit While
            i += 1
        End While
        If start < sql.Length Then parts.Add(sql.Substring(start))
        Return parts.Where(Function(s) Regex.Replace(s, "--[^\n]*|/\*.*?\*/", "", RO).Trim().Length > 0).ToList()
    End Function

    ' Returns the SQLite text of one statement, or Nothing for a statement with nothing to do here (SET options).
    Function Translate(stmt As String) As String
        Dim lits As New List(Of String)
        Dim keep As Func(Of String, String) = Function(text)
                                                  lits.Add(text)
                                                  Return ChrW(1) & (lits.Count - 1).ToString() & ChrW(2)
                                              End Function
        Dim litText As Func(Of String, String) = Function(idx) lits(CInt(idx)).Trim("'"c).Replace("''", "'")
        Dim quote As Func(Of String, String) = Function(text) If(text Is Nothing, "NULL", keep("'" & text.Replace("'", "''") & "'"))
        Dim s = Regex.Replace(stmt, "(?:(?<!\w)N)?('(?:[^']|'')*')|--[^\n]*|/\*.*?\*/", Function(m) If(m.Groups(1).Success, keep(m.Groups(1).Value), " "), RO)

        If Regex.IsMatch(s, "^\s*SET\s+(?!@)\w+", RO) Then Return Nothing
        ' Guards around DDL: IF OBJECT_ID(..) IS NULL / IF NOT EXISTS (..) CREATE ..., IF .. IS NOT NULL / IF EXISTS (..) DROP ...
        s = Regex.Replace(s, "^\s*IF\s+(?:OBJECT_ID\s*\([^)]*\)\s+IS\s+NULL|NOT\s+EXISTS\s*\(.*\))\s*(CREATE\s+(?:(?:UNIQUE|NONCLUSTERED|CLUSTERED)\s+)*(?:TABLE|VIEW|INDEX))\s", "$1 IF NOT EXISTS ", RO)
        s = Regex.Replace(s, "^\s*IF\s+(?:OBJECT_ID\s*\([^)]*\)\s+IS\s+NOT\s+NULL|EXISTS\s*\(.*\))\s*(DROP\s+(?:TABLE|VIEW|INDEX))\s", "$1 IF EXISTS ", RO)
        s = Regex.Replace(s, "\bOBJECT_ID\s*\(\s*\x01(\d+)\x02(?:\s*,\s*\x01\d+\x02)?\s*\)",
                          Function(m) "(SELECT rowid FROM sqlite_master WHERE name = " & quote(litText(m.Groups(1).Value).Split("."c).Last().Trim("["c, "]"c)) & " COLLATE NOCASE)", RO)
        ' EXEC sp_addextendedproperty (positional or @name = value arguments) -> a row of __extended_properties.
        Dim ep = Regex.Match(s, "^\s*EXEC(?:UTE)?\s+(?:sys\.)?sp_addextendedproperty\s+(.*?)\s*$", RO)
        If ep.Success Then
            Dim order = {"@name", "@value", "@level0type", "@level0name", "@level1type", "@level1name", "@level2type", "@level2name"}
            Dim args As New Dictionary(Of String, String)
            Dim parts = ep.Groups(1).Value.Split(","c)
            For k = 0 To parts.Length - 1
                Dim a = Regex.Match(parts(k), "^\s*(@\w+)\s*=\s*(.*?)\s*$", RO)
                args(If(a.Success, a.Groups(1).Value.ToLowerInvariant(), order(Math.Min(k, 7)))) = If(a.Success, a.Groups(2).Value, parts(k).Trim())
            Next
            Dim arg = Function(name As String) If(args.ContainsKey(name), args(name), "NULL")
            s = $"INSERT INTO __extended_properties (name, value, object_name, column_name) VALUES ({arg("@name")}, {arg("@value")}, {arg("@level1name")}, {arg("@level2name")})"
        End If
        s = Regex.Replace(s, "\bsys\.(tables|extended_properties)\b", "sys_$1", RO)
        ' Names: [db].[dbo].x, dbo.x -> x; table hints.
        s = Regex.Replace(s, "(?:\[?\w+\]?\.)?\[?dbo\]?\.", "", RO)
        s = Regex.Replace(s, "\bWITH\s*\(\s*NOLOCK\s*\)|(?<=CHAR\]?|BINARY\]?)\s*\(\s*MAX\s*\)", "", RO)
        ' Functions and server values.
        s = Regex.Replace(s, "\bISNULL\s*\(", "IFNULL(", RO)
        s = Regex.Replace(s, "\b(?:GETDATE|SYSDATETIME)\s*\(\s*\)", "(datetime('now','localtime'))", RO)
        s = Regex.Replace(s, "\bGETUTCDATE\s*\(\s*\)", "(datetime('now'))", RO)
        s = Regex.Replace(s, "\bLEN\s*\(", "LENGTH(", RO)
        s = Regex.Replace(s, "\bSERVERPROPERTY\s*\(\s*\x01(\d+)\x02\s*\)", Function(m) quote(ServerProperty(litText(m.Groups(1).Value))), RO)
        s = Regex.Replace(s, "@@VERSION\b", Function(m) quote($"Microsoft SQL Server 2019 (RTM) - {ProductVersion} (X64) (SQLite stand-in)"), RO)
        s = Regex.Replace(s, "@@IDENTITY\b|\bSCOPE_IDENTITY\s*\(\s*\)", "last_insert_rowid()", RO)
        s = Regex.Replace(s, "@@ROWCOUNT\b", "changes()", RO)
        ' + next to a string literal joins strings.
        s = Regex.Replace(s, "(\x02\s*)\+|\+(\s*\x01)", "$1||$2")
        ' TOP n -> LIMIT n at the end of the same (sub)query.
        Dim top = New Regex("(?<=\bSELECT\s+(?:DISTINCT\s+)?)TOP\s*(?:\(\s*(\d+)\s*\)|(\d+))", RO)
        Dim tm = top.Match(s)
        While tm.Success
            s = s.Remove(tm.Index, tm.Length)
            Dim depth = 0, j = tm.Index
            While j < s.Length AndAlso Not (s(j) = ")"c AndAlso depth = 0)
                If s(j) = "("c Then depth += 1 Else If s(j) = ")"c Then depth -= 1
                j += 1
            End While
            s = s.Insert(j, " LIMIT " & tm.Groups(1).Value & tm.Groups(2).Value & " ")
            tm = top.Match(s)
        End While
        ' DDL: IDENTITY columns, storage options, case-insensitive text columns (as SQL_Latin1_General_CP1_CI_AS).
        If Regex.IsMatch(s, "^\s*CREATE\b", RO) Then
            If Regex.IsMatch(s, "\bIDENTITY\b", RO) Then
                s = Regex.Replace(s, "\[?\w*INT\]?\s+IDENTITY\s*(?:\(\s*\d+\s*,\s*\d+\s*\))?((?:\s+(?:NOT\s+)?NULL)?)(?:\s+PRIMARY\s+KEY(?:\s+(?:NON)?CLUSTERED)?)?", "INTEGER PRIMARY KEY AUTOINCREMENT$1", RO)
                s = Regex.Replace(s, ",\s*(?:CONSTRAINT\s+\S+\s+)?PRIMARY\s+KEY\s*(?:(?:NON)?CLUSTERED\s*)?\([^)]*\)", "", RO)
            End If
            s = Regex.Replace(s, "\b(?:NON)?CLUSTERED\b|\b(?:TEXTIMAGE_)?ON\s+\[?PRIMARY\]?|\bWITH\s*\((?:[^()]|\([^()]*\))*\)", " ", RO)
            s = Regex.Replace(s, "(?<=[\w\]""]\s+)(\[?\b(?:N?VARCHAR|N?CHAR|N?TEXT)\b\]?(?:\s*\(\s*\d+\s*\))?)", "$1 COLLATE NOCASE", RO)
        End If
        Return Regex.Replace(s, "\x01(\d+)\x02", Function(m) lits(CInt(m.Groups(1).Value)))
    End Function

    Function ServerProperty(name As String) As String
        Select Case name.ToLowerInvariant()
            Case "productversion" : Return ProductVersion
            Case "productmajorversion" : Return ProductVersion.Split("."c)(0)
            Case "productlevel" : Return "RTM"
            Case "edition" : Return "Developer Edition (64-bit)"
            Case "machinename", "servername" : Return Environment.MachineName
            Case "collation" : Return "SQL_Latin1_General_CP1_CI_AS"
        End Select
        Return Nothing
    End Function
End Module
