' Shared helpers for the configuration tool, with module-level dictionaries and objects acting as
' global state that the SQL methods refill and that the grid and combo box helpers read. Column
' choices and widths are turned into delimited strings so they can be kept in Settings and applied
' to a grid again later. Most SQL methods share one pattern: build a connection string through
' JalmeLia.Connections.EntityConnection, return a seeded result early when the table name is empty
' or DatabaseEnabled is False, and log the text of any SqlException. The four-argument 덒,
' ListTables and the parameterless 덡 set DatabaseEnabled before opening, so they decide what later
' query methods do. Log appends to a file under Paths.DataFolder, and TrimLog cuts that file back.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net.Http
Imports System.Security.Cryptography.X509Certificates
Imports System.Web
Imports System.Xml
Imports Microsoft.Win32.TaskScheduler
Imports PresentationControls
Imports WindowsApplication1

Namespace JalmeLia_Config
Module Tools
    Public 뎮덝 As Integer
    ''' <summary>
    ''' FriendlyNames maps a raw table name to its display name, and TableNames holds the reverse
    ''' mapping; ListTables clears both and rebuilds them.
    ''' </summary>
    Public FriendlyNames As New Dictionary(Of String, String)
    Public TableNames As New Dictionary(Of String, String)
    ''' <summary>
    ''' Rebuilt by 뎍 as id to name, with 뎮덪 as its reverse; both are reset to a single 0 entry
    ''' before 뎍 queries anything.
    ''' </summary>
    Public 뎮뎀 As New Dictionary(Of Integer, String)
    Public 뎮덪 As New Dictionary(Of String, Integer)
    ''' <summary>
    ''' Filled by 덷 as id to name, with 뎮뎝 as its reverse; 덷 clears both, and they stay empty when
    ''' it returns early.
    ''' </summary>
    Public 뎮덛 As New Dictionary(Of Integer, String)
    Public 뎮뎝 As New Dictionary(Of String, Integer)
    ''' <summary>
    ''' ColumnWidths and ApplyColumnWidths read the key a.o.돋() and pass it through CBool, so that
    ''' key must exist and must hold a value that converts to Boolean.
    ''' </summary>
    Public Settings As New Dictionary(Of String, String)
    Public 뎮덗 As 덪 = New 덪()
    Public Paths As DataPaths = New DataPaths()
    Public Store As SettingsStore = New SettingsStore()
    Public 뎮덕 As 뎎 = New 뎎()
    Public 뎮뎟 As 뎄 = New 뎄()
    Public 뎮덾 As 뎓 = New 뎓()
    Public 뎮더 As 뎸 = New 뎸()
    ''' <summary>
    ''' SelectedColumns and SelectColumns walk this list and look up each entry in the wrapper they
    ''' are given, so every item here must also be in that wrapper.
    ''' </summary>
    Public ColumnItems As List(Of IColumn) = New List(Of IColumn)
    ''' <summary>
    ''' The four-argument 덒, ListTables and the parameterless 덡 set this to True and set it to False
    ''' only when Open returns without the Open state; the query methods return their seeded result
    ''' while it is False.
    ''' </summary>
    Public DatabaseEnabled As Boolean = True
    ''' <summary>
    ''' CodeBase is a URI, so it is turned into a local path, cut to its directory and turned back
    ''' into a URI; the result is a file URI string and not a plain folder path.
    ''' </summary>
    Public ExePath As String = New Uri(System.IO.Path.GetDirectoryName(New Uri(Reflection.Assembly.GetExecutingAssembly.CodeBase).LocalPath)).AbsoluteUri


    ''' <summary>
    ''' Posts a form body containing the version, 뎮더.뎻, the event and description, and the OS
    ''' version and bitness, then always shows OknoBłędu with the event and description and returns
    ''' True. A failure while posting is swallowed, so the dialog can appear up to the timeout later
    ''' but still appears.
    ''' </summary>
    Public Function ReportError(eventLog As String, description As String)
        Try
            Dim request = DirectCast(Net.WebRequest.Create(a.o.덨뎜()), Net.HttpWebRequest)

            ' Each free-text piece is URL-encoded so characters such as & or = inside the text
            ' cannot split it into extra form fields.
            Dim mydata As String = a.o.덨돀() & GetVersion() & a.o.덨덕() & HttpUtility.UrlEncode(뎮더.뎻) & a.o.덷뎩() &
                                   HttpUtility.UrlEncode(eventLog & a.o.뎮덬() & description) & a.o.덨뎟() &
                                   HttpUtility.UrlEncode(Environment.OSVersion.VersionString & a.o.덡뎮() &
                                    If(Environment.Is64BitOperatingSystem = True, a.o.덨더(), a.o.덨덾()))

            Dim encode As System.Text.Encoding = System.Text.Encoding.UTF8
            Dim byteData As Byte() = encode.GetBytes(mydata)
            ' The 1000 ms timeout covers both GetRequestStream and GetResponse, which keeps a slow
            ' server from holding up the error dialog for long.
            request.Timeout = 1000
            request.UserAgent = a.o.덨덝()
            request.Method = a.o.뎍뎑()
            request.ContentType = a.o.뎍뎩()
            ' ContentLength has to be the UTF-8 byte count, not the character count; for example
            ' "ą" is one character but two bytes.
            request.ContentLength = byteData.Length

            Dim postStream As Stream = request.GetRequestStream()
            postStream.Write(byteData, 0, byteData.Length)
            postStream.Close()

            Dim response As Net.HttpWebResponse = request.GetResponse()
            Dim responseStream As Stream = response.GetResponseStream()
            Dim response_stream_reader As StreamReader = New StreamReader(responseStream)
            Dim text_response As String = response_stream_reader.ReadToEnd()
            responseStream.Close()

        Catch
        End Try
        ' This runs after the Try block, so the dialog is shown whether or not the post succeeded.
        Dim log As New OknoBłędu
        log.txtEvent.Text = eventLog
        log.txtDescription.Text = description
        log.ShowDialog()
        Return True
    End Function

    ''' <summary>
    ''' Sets a non-public instance property named by a.o.덨덥() on source through reflection. If the
    ''' type has no such property, GetProperty returns Nothing and the call throws
    ''' NullReferenceException. The method always returns True.
    ''' </summary>
    Public Function 덒(source As Object, value As Boolean)
        source.GetType().GetProperty(a.o.덨덥(), Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(source, value, Nothing)
        Return True
    End Function

    ''' <summary>
    ''' Adds four allow rules to the folder, each inherited by subfolders and files: Modify for
    ''' Users, and FullControl for Administrators (held in usersGroup), CREATOR OWNER and SYSTEM.
    ''' Any exception is shown in a message box, and the method returns False on both paths.
    ''' </summary>
    Public Function GrantFolderAccess(path As String)
        Try
            Dim pathInfo As New IO.DirectoryInfo(path)
            Dim pathSecurity As Global.System.Security.AccessControl.DirectorySecurity = pathInfo.GetAccessControl()
            Dim usersAccount As New Global.System.Security.Principal.SecurityIdentifier(Global.System.Security.Principal.WellKnownSidType.BuiltinUsersSid, Nothing)
            Dim usersGroup As New Global.System.Security.Principal.SecurityIdentifier(Global.System.Security.Principal.WellKnownSidType.BuiltinAdministratorsSid, Nothing)
            Dim owner As New Global.System.Security.Principal.SecurityIdentifier(Global.System.Security.Principal.WellKnownSidType.CreatorOwnerSid, Nothing)
            Dim system As New Global.System.Security.Principal.SecurityIdentifier(Global.System.Security.Principal.WellKnownSidType.LocalSystemSid, Nothing)
            Dim accessRule0 As Global.System.Security.AccessControl.AccessRule =
                         New Global.System.Security.AccessControl.FileSystemAccessRule(usersAccount, Global.System.Security.AccessControl.FileSystemRights.Modify, Global.System.Security.AccessControl.InheritanceFlags.ContainerInherit Or Global.System.Security.AccessControl.InheritanceFlags.ObjectInherit, Global.System.Security.AccessControl.PropagationFlags.None, Global.System.Security.AccessControl.AccessControlType.Allow)
            Dim accessRule1 As Global.System.Security.AccessControl.AccessRule =
                         New Global.System.Security.AccessControl.FileSystemAccessRule(usersGroup, Global.System.Security.AccessControl.FileSystemRights.FullControl, Global.System.Security.AccessControl.InheritanceFlags.ContainerInherit Or Global.System.Security.AccessControl.InheritanceFlags.ObjectInherit, Global.System.Security.AccessControl.PropagationFlags.None, Global.System.Security.AccessControl.AccessControlType.Allow)
            Dim accessRule2 As Global.System.Security.AccessControl.AccessRule =
                         New Global.System.Security.AccessControl.FileSystemAccessRule(owner, Global.System.Security.AccessControl.FileSystemRights.FullControl, Global.System.Security.AccessControl.InheritanceFlags.ContainerInherit Or Global.System.Security.AccessControl.InheritanceFlags.ObjectInherit, Global.System.Security.AccessControl.PropagationFlags.None, Global.System.Security.AccessControl.AccessControlType.Allow)
            Dim accessRule3 As Global.System.Security.AccessControl.AccessRule =
                         New Global.System.Security.AccessControl.FileSystemAccessRule(system, Global.System.Security.AccessControl.FileSystemRights.FullControl, Global.System.Security.AccessControl.InheritanceFlags.ContainerInherit Or Global.System.Security.AccessControl.InheritanceFlags.ObjectInherit, Global.System.Security.AccessControl.PropagationFlags.None, Global.System.Security.AccessControl.AccessControlType.Allow)
            ' AccessControlModification.Set replaces the existing allow rules of each identity
            ' with the new one, instead of adding a second entry for it.
            pathSecurity.ModifyAccessRule(Global.System.Security.AccessControl.AccessControlModification.Set, accessRule0, False)
            pathSecurity.ModifyAccessRule(Global.System.Security.AccessControl.AccessControlModification.Set, accessRule1, False)
            pathSecurity.ModifyAccessRule(Global.System.Security.AccessControl.AccessControlModification.Set, accessRule2, False)
            pathSecurity.ModifyAccessRule(Global.System.Security.AccessControl.AccessControlModification.Set, accessRule3, False)
            ' Turns on protection and discards the inherited entries, so afterwards the folder
            ' keeps only its explicit rules, including the four set above.
            pathSecurity.SetAccessRuleProtection(True, False)
            ' Nothing changes on disk until this call writes the edited descriptor back.
            pathInfo.SetAccessControl(pathSecurity)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Returns True as soon as any claim of the current Windows identity has a value equal to
    ''' a.o.덨덿(), and returns False once all claims have been checked.
    ''' </summary>
    Public Function 덒() As Boolean
        For Each claim As Global.System.Security.Claims.Claim In Global.System.Security.Principal.WindowsIdentity.GetCurrent().Claims
            If claim.Value = a.o.덨덿() Then
                Return True
            End If
        Next
        Return False
    End Function

    Public Function GetVersion()
        Dim sData() As String = My.Application.Info.Version.ToString.Split(".")
        Return sData(0) & a.o.덨독() & sData(1) & a.o.덨독() & sData(2)
    End Function


    ''' <summary>
    ''' Replaces each character of the first list with the character at the same index in the second
    ''' list, so the second list must be at least as long. The replacements run in order, so a
    ''' character produced by an early pair can be changed again by a later pair. Finally one more
    ''' substring replacement is made and the result is lower-cased.
    ''' </summary>
    Public Function ToFileName(Data As String) As String
        Dim nLastCharList() As Char = a.o.덨뎪().ToCharArray
        Dim nNewCharList() As Char = a.o.덨뎰().ToCharArray
        For i As Integer = 0 To nLastCharList.GetUpperBound(0)
            Data = Data.Replace(nLastCharList(i), nNewCharList(i))
        Next
        Data = Data.Replace(a.o.덷덡(), a.o.뎋())
        Return Data.ToLower
    End Function


    ''' <summary>
    ''' On Error Resume Next keeps a failed log write from ever reaching the caller. AppendText
    ''' creates the file if it is missing, and each entry is formatted by a.o.덨덫() from the time,
    ''' the date and the message.
    ''' </summary>
    Public Sub Log(Message As String)
        On Error Resume Next

        Using sw As StreamWriter = File.AppendText(Paths.DataFolder & a.o.덨뎒())
            sw.WriteLine(a.o.덨덫(), DateTime.Now.ToLongTimeString, DateTime.Now.ToLongDateString, Message)
        End Using
    End Sub


    ''' <summary>
    ''' Keeps only the newest 1000 lines; a file with 1250 lines loses its first 250. ReadAllLines
    ''' throws if the log file does not exist yet.
    ''' </summary>
    Public Sub TrimLog()
        Dim filePath = Paths.DataFolder & a.o.덨뎒()
        Dim noOfLines As Integer = IO.File.ReadAllLines(filePath).Length
        If noOfLines > 1000 Then
            Dim linesToRemove As Integer = noOfLines - 1000
            Dim fileContents As New List(Of String)(IO.File.ReadAllLines(filePath))
            fileContents.RemoveRange(0, linesToRemove)
            IO.File.WriteAllLines(filePath, fileContents.ToArray)
        End If

    End Sub

    ''' <summary>
    ''' Returns the Ids of the selected entries, in ColumnItems order, joined by a.o.뎍돋().
    ''' FindObjectWithItem must find every column, or reading .Selected throws.
    ''' </summary>
    Public Function SelectedColumns(fs As PresentationControls.ListSelectionWrapper(Of IColumn))
        Dim ids As New List(Of Integer)
        For Each column As IColumn In ColumnItems
            If fs.FindObjectWithItem(column).Selected = True Then
                ids.Add(column.Id)
            End If
        Next
        Return String.Join(a.o.뎍돋(), ids)
    End Function

    ''' <summary>
    ''' Splits the list on commas and selects exactly the columns whose Id appears in it. Every
    ''' other column is cleared, so "2,5" leaves only Ids 2 and 5 selected.
    ''' </summary>
    Public Function SelectColumns(fs As PresentationControls.ListSelectionWrapper(Of IColumn), visibleColumns As String)
        Dim ids As New List(Of String)
        ids = visibleColumns.Split(",").ToList
        For Each column As IColumn In ColumnItems
            ' The integer Id is converted to a string for Contains, so an entry must match it
            ' exactly; " 5" with a space does not match 5.
            If ids.Contains(column.Id) Then
                fs.FindObjectWithItem(column).Selected = True
            Else
                fs.FindObjectWithItem(column).Selected = False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Compares grid column indexes, not IColumn Ids, with the comma list. With "2,4", column 3 is
    ''' hidden while columns 2 and 4 are shown.
    ''' </summary>
    Public Function ShowColumns(dg As DataGridView, visibleColumns As String)
        Dim ids As New List(Of String)
        ids = visibleColumns.Split(",").ToList
        For Each column As DataGridViewColumn In dg.Columns
            If column.Index >= 2 Then 'first 2 columns are always visible, ID and ROWCOUNTER ARE NOT EDITABLE(user reset column width problem)
                If ids.Contains(column.Index) Then
                    dg.Columns(column.Index).Visible = True
                Else
                    dg.Columns(column.Index).Visible = False
                End If
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Records one number per grid column from index 2 onward, using FillWeight or Width depending
    ''' on the setting, so the position in the string equals the column index minus 2.
    ''' ApplyColumnWidths reads the string back by that same position.
    ''' </summary>
    Public Function ColumnWidths(dg As DataGridView)
        Dim ids As New List(Of Integer)
        For i As Integer = 2 To dg.Columns.Count - 1
            If CBool(Settings(a.o.돋())) Then
                ' FillWeight is a Single, and it is converted to fit the List(Of Integer), so
                ' fractional weights are rounded.
                ids.Add(dg.Columns.Item(i).FillWeight.ToString)
            Else
                ids.Add(dg.Columns.Item(i).Width.ToString)
            End If
        Next
        Return String.Join(a.o.덨덤(), ids)
    End Function


    ''' <summary>
    ''' Applies entry i-2 to column i as FillWeight or Width, following the same setting as
    ''' ColumnWidths. A blank string changes nothing. If there are fewer entries than columns, the
    ''' indexing exception is caught and logged after the earlier columns were already set; with six
    ''' columns and "80|120", columns 2 and 3 change and column 4 fails.
    ''' </summary>
    Public Function ApplyColumnWidths(dg As DataGridView, widths As String)
        If widths.Trim.Length = 0 Then
            Return True
        End If
        Try
            Dim ids As New List(Of String)
            ids = widths.Split("|").ToList
            For i As Integer = 2 To dg.Columns.Count - 1

                If CBool(Settings(a.o.돋())) Then
                    dg.Columns.Item(i).FillWeight = CInt(ids(i - 2))
                Else
                    dg.Columns.Item(i).Width = CInt(ids(i - 2))
                End If

            Next
        Catch ex As Exception
            Log(ex.Message)
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Returns three keys, each seeded with a.o.뎋() and overwritten from an XML file under
    ''' CommonApplicationData when that file exists. Any failure is swallowed, so values assigned
    ''' before the failure stay and the rest keep their seeds.
    ''' </summary>
    Public Function ReadExternalConfig()
        Dim d As Dictionary(Of String, String) = New Dictionary(Of String, String)
        d.Add(a.o.덨덐(), a.o.뎋())
        d.Add(a.o.덨뎁(), a.o.뎋())
        d.Add(a.o.덨뎆(), a.o.뎋())

        Try
            Dim configPath As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & a.o.덨덲()
            If File.Exists(configPath) = False Then Return d
            Dim testXml = New XmlDocument()
            ' With no resolver, loading the document fetches no external resources.
            testXml.XmlResolver = Nothing
            Dim ds As DataSet = New DataSet()

            testXml.Load(configPath)
            ' The same XML is read a second time into a DataSet, so two values come from the first
            ' row of a table and one from the first element with a given tag name.
            ds.ReadXml(New XmlTextReader(New StringReader(testXml.DocumentElement.OuterXml)))

            Dim myNodeList As XmlNodeList = testXml.GetElementsByTagName(a.o.덨뎦())
            d(a.o.덨덐()) = ds.Tables(a.o.덨뎕()).Rows(0).Item(a.o.덨덱()).ToString
            d(a.o.덨뎁()) = myNodeList(0).InnerText

            d(a.o.덨뎆()) = ds.Tables(a.o.덨뎕()).Rows(0).Item(a.o.돉뎈()).ToString

            If d(a.o.덨뎁()).Trim.Length > 0 Then
                ' Keeps only the text before the first backslash; for example "HOST\INSTANCE"
                ' becomes "HOST".
                Dim path() As String = d(a.o.덨뎁()).Split("\")
                d(a.o.덨뎁()) = path(0)
            End If
            Log(a.o.덨덼() & Paths.ExternalConfigFile & a.o.덨뎨() & d(a.o.덨덐()) & a.o.덨뎛() & d(a.o.덨뎁()))
        Catch ex As Exception

        End Try

        Return d
    End Function

    ''' <summary>
    ''' Runs a single query and returns the first column of the first row as a string, or a.o.뎋()
    ''' when the connection is not open or anything throws. Read's result is not checked, so an
    ''' empty result makes GetValue throw, which also yields a.o.뎋(). An exception leaves
    ''' DatabaseEnabled True.
    ''' </summary>
    Public Function 덒(host As String, database As String, guid As String, integrated As Boolean)
        Dim query As String = a.o.덨뎷()
        Dim connString As String = JalmeLia.Connections.EntityConnection(host, database, guid, integrated)
        Dim sqlCommand As SqlCommand
        Dim connection As SqlConnection = Nothing
        Dim reader As SqlDataReader = Nothing
        Try
            DatabaseEnabled = True
            connection = New SqlConnection(connString)
            sqlCommand = connection.CreateCommand()
            sqlCommand.CommandText = query
            connection.Open()

            If connection.State <> ConnectionState.Open Then
                DatabaseEnabled = False
                Return a.o.뎋()
            End If

            reader = sqlCommand.ExecuteReader()
            reader.Read()
            Dim value As String = reader.GetValue(0).ToString
            reader.Close()
            connection.Close()
            Return value
        Catch ex As Exception
            Return a.o.뎋()
        Finally
            ' The Finally block disposes the reader and the connection on every path, including
            ' the early Return and the Catch.
            If Not (reader Is Nothing) Then reader.Dispose()
            If Not (connection Is Nothing) Then connection.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Puts tableName between two query fragments and returns True only when the first value of the
    ''' first row converts to 1. No rows, a non-numeric value or any exception give False.
    ''' </summary>
    Public Function 덒(host As String, tableName As String, database As String, guid As String, integrated As Boolean)
        Dim value As Boolean = False

        Try
            Dim connString As String = JalmeLia.Connections.EntityConnection(host, database, guid, integrated)
            Dim connection As New SqlConnection(connString)
            Dim sqlCommand As SqlCommand
            connection.Open()
            sqlCommand = connection.CreateCommand()
            sqlCommand.CommandText = a.o.덨뎢() & tableName & a.o.덨뎏()
            Dim reader As SqlDataReader = sqlCommand.ExecuteReader()
            If reader.Read AndAlso CInt(reader.GetValue(0)) = 1 Then
                value = True
            End If
            connection.Close()
        Catch ex As Exception

        End Try
        Return value
    End Function

    ''' <summary>
    ''' Lists tables and skips each one for which the five-argument 덒 returns True. For each table
    ''' kept it opens a second connection to read a description, builds the display name, and
    ''' records it in FriendlyNames, TableNames and the returned list. The listing connection stays
    ''' open during the whole loop, and each row opens two more connections.
    ''' </summary>
    Public Function ListTables(host As String, database As String, guid As String, integrated As Boolean)
        Dim holder As String = a.o.덨덖()
        Dim tables As New List(Of String)
        Try
            Dim connString As String = JalmeLia.Connections.EntityConnection(host, database, guid, integrated)
            Dim connection As SqlConnection
            Dim sqlCommand As SqlCommand
            DatabaseEnabled = True
            FriendlyNames.Clear()
            TableNames.Clear()
            connection = New SqlConnection(connString)
            sqlCommand = connection.CreateCommand()
            sqlCommand.CommandText = holder
            connection.Open()

            If connection.State <> ConnectionState.Open Then
                DatabaseEnabled = False
                Return tables
            End If
            Dim reader As SqlDataReader = sqlCommand.ExecuteReader()
            While reader.Read()
                If Not 덒(host, reader(a.o.뎮뎋()).ToString(), database, guid, integrated) Then
                    Dim realFriendlyName As String
                    Dim tableName As String

                    Dim connt As SqlConnection = New SqlConnection(connString)
                    connt.Open()

                    Dim dt As DataTable = New DataTable
                    Using da As SqlDataAdapter = New SqlDataAdapter(a.o.덨뎢() & reader(a.o.뎮뎋()).ToString & a.o.덨뎈(), connt)
                        da.Fill(dt)
                    End Using
                    ' A table with no rows, or one whose description is a single character or
                    ' empty, gets only the stripped table name as its display name.
                    If dt.Rows.Count > 0 Then
                        If dt.Rows(0).Item(a.o.덨덴()).ToString.Length > 1 Then
                            realFriendlyName = reader(a.o.뎮뎋()).ToString.Replace(a.o.덨뎶(), a.o.뎋()) & a.o.덨뎖() & dt.Rows(0).Item(a.o.덨덴()) & a.o.덹()
                            tableName = reader(a.o.뎮뎋()).ToString

                        Else
                            realFriendlyName = reader(a.o.뎮뎋()).ToString.Replace(a.o.덨뎶(), a.o.뎋())
                            tableName = reader(a.o.뎮뎋()).ToString
                        End If
                    Else
                        realFriendlyName = reader(a.o.뎮뎋()).ToString.Replace(a.o.덨뎶(), a.o.뎋())
                        tableName = reader(a.o.뎮뎋()).ToString
                    End If
                    ' Dictionary.Add throws on a duplicate key, so two tables that give the same
                    ' display name end the loop in the message box, and the method returns the
                    ' names collected so far.
                    FriendlyNames.Add(tableName, realFriendlyName)
                    TableNames.Add(realFriendlyName, tableName)
                    tables.Add(realFriendlyName)
                    connt.Close()
                End If
            End While
            connection.Close()

        Catch ex As Exception
            MsgBox(a.o.덨뎅(), MsgBoxStyle.Exclamation)
        End Try

        Return tables
    End Function

    ''' <summary>
    ''' Returns a two-column table of id and name, and rebuilds 뎮뎀 and 뎮덪 alongside it. Both maps
    ''' are seeded with the 0 entry before the early return, so they hold at least that entry. Only
    ''' SqlException is caught; a duplicate id or name makes Add throw ArgumentException, which
    ''' reaches the caller.
    ''' </summary>
    Public Function 뎍(host As String, tableName As String, database As String, guid As String, integrated As Boolean)
        Dim query As String = a.o.덨덹()
        Dim connString As String = JalmeLia.Connections.EntityConnection(host, database, guid, tableName, integrated)
        Dim connection As SqlConnection
        Dim sqlCommand As SqlCommand
        Dim reader As SqlDataReader
        Dim dt As DataTable = New DataTable()
        dt.Columns.Add(a.o.덻덮())
        dt.Columns.Add(a.o.덟())
        뎮덪.Clear()
        뎮뎀.Clear()
        뎮뎀.Add(0, a.o.덻뎪())
        뎮덪.Add(a.o.덻뎪(), 0)
        If tableName.Length = 0 Or DatabaseEnabled = False Then
            Return dt
        End If

        Try
            connection = New SqlConnection(connString)
            sqlCommand = connection.CreateCommand()
            sqlCommand.CommandText = query
            connection.Open()
            reader = sqlCommand.ExecuteReader()
            While reader.Read()
                뎮뎀.Add(reader(a.o.덻덮()), reader(a.o.덨덴()).ToString)
                뎮덪.Add(reader(a.o.덨덴()).ToString, reader(a.o.덻덮()))
                dt.Rows.Add(reader(a.o.덻덮()).ToString, reader(a.o.덨덴()).ToString)
            End While
            connection.Close()
            Return dt
        Catch ex As SqlException
            Log(a.o.덻뎏() & ex.ToString)
            connection.Close()
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Returns id to name, seeded with key a.o.뎮돊(). A row whose id equals that seed key, or
    ''' repeats an earlier id, makes Add throw an uncaught ArgumentException.
    ''' </summary>
    Public Function 뎮(host As String, tableName As String, database As String, guid As String, integrated As Boolean)
        Dim query As String = a.o.덨뎊()
        Dim connString As String = JalmeLia.Connections.EntityConnection(host, database, guid, tableName, integrated)
        Dim connection As SqlConnection
        Dim sqlCommand As SqlCommand
        Dim reader As SqlDataReader
        Dim list As New Dictionary(Of Integer, String)
        list.Add(a.o.뎮돊(), a.o.뎋())
        If tableName.Length = 0 Or DatabaseEnabled = False Then
            Return list
        End If
        Try
            connection = New SqlConnection(connString)
            sqlCommand = connection.CreateCommand()
            sqlCommand.CommandText = query
            connection.Open()
            reader = sqlCommand.ExecuteReader()
            While reader.Read()
                ' The SqlInt32 is turned into a string and converted back to the Integer key; a
                ' NULL id or name makes this row throw.
                list.Add(reader.GetSqlInt32(0).ToString, reader.GetString(1))
            End While
            connection.Close()
            Return list
        Catch ex As SqlException
            Log(a.o.덻뎏() & ex.ToString)
            connection.Close()
        End Try
        Return list
    End Function

    ''' <summary>
    ''' Works like 뎮 but also rebuilds 뎮덛 and 뎮뎝 with the same rows. 뎮뎝 is keyed by name, so two
    ''' rows with one name throw on the second Add.
    ''' </summary>
    Public Function 덷(host As String, tableName As String, database As String, guid As String, integrated As Boolean)
        Dim query As String = a.o.덨덵()
        Dim connString As String = JalmeLia.Connections.EntityConnection(host, database, guid, tableName, integrated)
        뎮뎝.Clear()
        뎮덛.Clear()
        Dim connection As SqlConnection
        Dim sqlCommand As SqlCommand
        Dim reader As SqlDataReader
        Dim list As New Dictionary(Of Integer, String)
        list.Add(a.o.뎮돊(), a.o.뎋())
        If tableName.Length = 0 Or DatabaseEnabled = False Then
            Return list
        End If
        Try
            connection = New SqlConnection(connString)
            sqlCommand = connection.CreateCommand()
            sqlCommand.CommandText = query
            connection.Open()
            reader = sqlCommand.ExecuteReader()
            While reader.Read()
                뎮덛.Add(reader.GetSqlInt32(0).ToString, reader.GetString(1))
                뎮뎝.Add(reader.GetString(1), reader.GetSqlInt32(0).ToString)
                list.Add(reader.GetSqlInt32(0).ToString, reader.GetString(1))
            End While

            connection.Close()
            Return list
        Catch ex As SqlException
            Log(a.o.덻뎏() & ex.ToString)
            connection.Close()
        End Try
        Return list
    End Function

    Public Function CheckedItems(ccComboBox As PresentationControls.CheckBoxComboBox)
        Dim result As New List(Of String)
        For i As Integer = 0 To ccComboBox.CheckBoxItems.Count - 1
            If DirectCast(ccComboBox.CheckBoxItems(i), PresentationControls.CheckBoxComboBoxItem).Checked Then
                With DirectCast(DirectCast(ccComboBox.CheckBoxItems(i), PresentationControls.CheckBoxComboBoxItem).ComboBoxItem, ObjectSelectionWrapper(Of DataRow))
                    result.Add(.Item(0).ToString)
                End With

            End If
        Next
        Return String.Join(a.o.뎍돋(), result)
    End Function

    Public Function CheckItems(ccComboBox As PresentationControls.CheckBoxComboBox, preselect As List(Of String))
        On Error Resume Next
        For i As Integer = 0 To ccComboBox.CheckBoxItems.Count - 1
            With DirectCast(DirectCast(ccComboBox.CheckBoxItems(i), PresentationControls.CheckBoxComboBoxItem).ComboBoxItem, ObjectSelectionWrapper(Of DataRow))
                If preselect.Contains(.Item(0).ToString) Then
                    DirectCast(ccComboBox.CheckBoxItems(i), PresentationControls.CheckBoxComboBoxItem).Checked = True
                End If
            End With

        Next
        Return True
    End Function
    ''' <summary>
    ''' Both columns of each row receive column 1 of the query, so the value and the displayed text
    ''' are identical.
    ''' </summary>
    Public Function 덡(host As String, tableName As String, database As String, guid As String, integrated As Boolean)
        Dim query As String = a.o.덨돇()
        Dim connString As String = JalmeLia.Connections.EntityConnection(host, database, guid, tableName, integrated)
        Dim connection As SqlConnection
        Dim sqlCommand As SqlCommand
        Dim reader As SqlDataReader
        Dim dt As DataTable = New DataTable()
        dt.Columns.Add(a.o.덻덮())
        dt.Columns.Add(a.o.덟())
        If tableName.Length = 0 Or DatabaseEnabled = False Then
            Return dt
        End If
        Try
            connection = New SqlConnection(connString)
            sqlCommand = connection.CreateCommand()
            sqlCommand.CommandText = query
            connection.Open()
            reader = sqlCommand.ExecuteReader()
            While reader.Read()
                dt.Rows.Add(reader.GetString(1), reader.GetString(1))
            End While
            connection.Close()
            Return dt
        Catch ex As SqlException
            Log(a.o.덻뎏() & ex.ToString)
            connection.Close()
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Fills each row with column 0 as a string in the first column and column 1 as the name.
    ''' </summary>
    Public Function 덻(host As String, tableName As String, database As String, guid As String, integrated As Boolean)
        Dim query As String = a.o.덨뎂()
        Dim connString As String = JalmeLia.Connections.EntityConnection(host, database, guid, tableName, integrated)
        Dim connection As SqlConnection
        Dim sqlCommand As SqlCommand
        Dim reader As SqlDataReader
        Dim dt As DataTable = New DataTable()
        dt.Columns.Add(a.o.덻덮())
        dt.Columns.Add(a.o.덟())
        If tableName.Length = 0 Or DatabaseEnabled = False Then
            Return dt
        End If
        Try
            connection = New SqlConnection(connString)
            sqlCommand = connection.CreateCommand()
            sqlCommand.CommandText = query
            connection.Open()
            reader = sqlCommand.ExecuteReader()
            While reader.Read()
                dt.Rows.Add(reader.GetSqlInt32(0).ToString, reader.GetString(1))
            End While
            connection.Close()
            Return dt
        Catch ex As SqlException
            Log(a.o.덻뎏() & ex.ToString)
            connection.Close()
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Puts the result of the parameterless 덡 into the query text, which costs a separate round
    ''' trip on another connection. Each row is formatted by a.o.덨뎗() from its first two string
    ''' columns.
    ''' </summary>
    Public Function 돉(host As String, tableName As String, database As String, guid As String, integrated As Boolean)
        Dim query As String = a.o.덨덮() & 덡() & a.o.덨뎲()
        Dim connString As String = JalmeLia.Connections.EntityConnection(host, database, guid, tableName, integrated)
        Dim connection As SqlConnection
        Dim sqlCommand As SqlCommand
        Dim reader As SqlDataReader
        Dim dt As List(Of String) = New List(Of String)
        If tableName.Length = 0 Or DatabaseEnabled = False Then
            Return dt
        End If
        Try
            connection = New SqlConnection(connString)
            sqlCommand = connection.CreateCommand()
            sqlCommand.CommandText = query
            connection.Open()
            reader = sqlCommand.ExecuteReader()
            While reader.Read()
                dt.Add(String.Format(a.o.덨뎗(), reader.GetString(0), reader.GetString(1)))
            End While
            connection.Close()
            Return dt
        Catch ex As SqlException
            Log(a.o.덻뎏() & ex.ToString)
            connection.Close()
        End Try
        Return dt
    End Function


    ''' <summary>
    ''' Uses the default connection from EntityConnection() and returns the first value of the first
    ''' row as a count. It returns a.o.뎋() instead when the connection is not open, when there are
    ''' no rows, or when the value does not convert to Integer. Callers can therefore receive either
    ''' type.
    ''' </summary>
    Public Function 덡()
        Dim count As Integer = 0
        Dim query As String = a.o.덨덬()
        Dim connString As String = JalmeLia.Connections.EntityConnection()
        Dim connection As SqlConnection = Nothing
        Dim sqlCommand As SqlCommand
        Dim reader As SqlDataReader = Nothing
        Try
            DatabaseEnabled = True

            connection = New SqlConnection(connString)
            sqlCommand = connection.CreateCommand()
            sqlCommand.CommandText = query
            connection.Open()

            If connection.State <> ConnectionState.Open Then
                DatabaseEnabled = False
                Return a.o.뎋()
            End If

            reader = sqlCommand.ExecuteReader()
            reader.Read()
            count = reader.GetValue(0).ToString
            reader.Close()
            connection.Close()
        Catch ex As Exception
            Return a.o.뎋()
        Finally
            If Not (reader Is Nothing) Then reader.Dispose()
            If Not (connection Is Nothing) Then connection.Dispose()
        End Try
        Return count
    End Function


    ''' <summary>
    ''' The parameter is a file path. When the file has more than delLines lines, only the last 60
    ''' are kept, so 1001 lines become 60 by removing 941. A delLines below 60 can produce a
    ''' negative count, which RemoveRange rejects. The method returns the file text, or a.o.뎋() when
    ''' the file is missing.
    ''' </summary>
    Public Function ReadLog(line As String, Optional delLines As Integer = 1000)
        If IO.File.Exists(line) AndAlso IO.File.ReadAllLines(line).Length > delLines Then
            Dim fileContents As New List(Of String)(IO.File.ReadAllLines(line))
            Dim linesToRemove As Integer = fileContents.Count - 60
            fileContents.RemoveRange(0, linesToRemove)
            IO.File.WriteAllLines(line, fileContents.ToArray)
        End If
        Dim value As String = a.o.뎋()
        If IO.File.Exists(line) Then value = IO.File.ReadAllText(line)
        Return value
    End Function

    ''' <summary>
    ''' Overwrites the file with a.o.뎋(), creating it if it does not exist, and returns True.
    ''' </summary>
    Public Function ClearLog(line As String)
        System.IO.File.WriteAllText(line, a.o.뎋())
        Return True
    End Function

    ''' <summary>
    ''' Counts rows whose edited cell value converts to ydefault. If any conversion throws, On Error
    ''' Resume Next skips the Return, and the function yields 0 instead of a partial count.
    ''' </summary>
    Public Function CountChecked(ByVal ygrid As DataGridView, ByVal col As Integer, ydefault As Boolean) As Integer
        On Error Resume Next
        Return ygrid.Rows.Cast(Of DataGridViewRow).Where(Function(r) CBool(r.Cells(col).EditedFormattedValue) = ydefault).Count
    End Function

    ''' <summary>
    ''' Collects the column 1 text of each row whose cell at colIndex is checked. TryCast yields
    ''' Nothing for a cell that is not a checkbox cell, and that row then throws.
    ''' </summary>
    Public Function CheckedValues(dgv As DataGridView, colIndex As Integer)
        Dim ls As New List(Of String)
        For i = 0 To dgv.RowCount - 1
            Dim select_chk = TryCast(dgv(colIndex, i), DataGridViewCheckBoxCell)
            Dim outval = CBool(select_chk.EditedFormattedValue)
            Dim isHTML As Boolean = False
            If outval = True Then ls.Add(If(isHTML, a.o.덨뎧(), a.o.뎋()) & dgv.Rows(i).Cells(1).EditedFormattedValue.ToString)
        Next
        Return ls
    End Function

    ''' <summary>
    ''' Writes a markup text file: fixed header lines, then one width line and one header line per
    ''' column, then one line per cell of each visible row. The visibility test and the
    ''' nSkipeedColumn test repeat in all three loops so that widths, headers and cells stay
    ''' aligned; -1 skips no column.
    ''' </summary>
    Public Sub ExportToExcel(dgv As DataGridView, sFileName As String, Optional nSkipeedColumn As Integer = -1)
        Dim sFile As String = sFileName
        ' The writer is created before the Try, overwriting any existing file, so an error opening
        ' the file reaches the caller instead of the message box.
        Dim ss = New StreamWriter(sFile, False)
        Try
            ss.WriteLine(a.o.덨덓())
            ss.WriteLine(a.o.덨뎵())
            ss.WriteLine(a.o.덨뎽())
            ss.WriteLine(a.o.덨데())
            ss.WriteLine(a.o.덨뎃())
            ss.WriteLine(a.o.덨뎇())
            ss.WriteLine(a.o.덨도())
            ss.WriteLine(a.o.덨덚())
            ss.WriteLine(a.o.덨뎴())
            ss.WriteLine(a.o.덨뎌())
            ss.WriteLine(a.o.덨덳())
            ss.WriteLine(a.o.덨뎴())
            ss.WriteLine(a.o.덨뎔())
            ss.WriteLine(a.o.덨덺())
            ss.WriteLine(a.o.덨뎫())
            For c As Integer = 0 To dgv.Columns.Count - 1
                If c <> nSkipeedColumn Then
                    If dgv.Columns(c).Visible = True Then
                        ss.WriteLine(String.Format(a.o.덨덯(), dgv.Columns(c).Width))
                    End If
                End If
            Next
            ss.WriteLine(a.o.덨덽())
            For c As Integer = 0 To dgv.Columns.Count - 1
                If c <> nSkipeedColumn Then
                    If dgv.Columns(c).Visible = True Then
                        ss.WriteLine(String.Format(a.o.덨덭(), dgv.Columns(c).HeaderText))
                    End If
                End If
            Next
            ss.WriteLine(a.o.덨돏())
            Dim nRows As Integer
            ' With AllowUserToAddRows the last row is the new-row placeholder and must be left
            ' out; with a RowCount of 5, r runs 0 to 3 in that case and 0 to 4 otherwise.
            If dgv.AllowUserToAddRows = True Then
                nRows = 2
            Else
                nRows = 1
            End If

            For r As Integer = 0 To dgv.RowCount - nRows
                If dgv.Rows(r).Visible = True Then
                    ss.WriteLine(String.Format(a.o.덨던(), dgv.Rows(r).Height))
                    For c As Integer = 0 To dgv.Columns.Count - 1
                        If c <> nSkipeedColumn Then
                            Dim nVal As String
                            If dgv.Columns(c).Visible = True Then
                                If dgv.Item(c, r).Value IsNot Nothing Then
                                    nVal = dgv.Item(c, r).Value.ToString
                                    ' In VB an empty string compares equal to Nothing, so an empty
                                    ' cell text is replaced by a.o.뎋() here.
                                    If nVal = Nothing Then nVal = a.o.뎋()
                                    ss.WriteLine(String.Format(a.o.덨뎞(), nVal.ToString))
                                Else
                                    ss.WriteLine(String.Format(a.o.덨뎞(), a.o.뎋()))
                                End If
                            End If
                        End If
                    Next
                    ss.WriteLine(a.o.덨돏())
                End If
            Next
            ss.WriteLine(a.o.덨뎬())
            ss.WriteLine(a.o.덨돌())
            ss.WriteLine(a.o.덨뎙())
            ' Close flushes the buffered output; on the error path the writer is disposed after
            ' the message box instead.
            ss.Close()
        Catch
            MsgBox(a.o.덨뎯(), MsgBoxStyle.Exclamation)
            ss.Dispose()
        End Try
    End Sub

End Module
End Namespace
