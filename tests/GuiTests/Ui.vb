Imports System.Windows.Forms
Imports JalmeLia_Config

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test aid: runs an action and answers every window it opens once (message boxes are answered Yes/OK,
''' other windows handed to use, or cancelled), returning "type|title|message" for each; the program's
''' data folder is a temp folder, its settings file removed before each test; Standins is the data folder of the stand-ins (stubs/standins.sh).
''' </summary>
Friend Module Ui
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "jalmelia-gui-" & Guid.NewGuid.ToString("N")) & Path.DirectorySeparatorChar

    Friend ReadOnly Standins As String = If(Environment.GetEnvironmentVariable("JALMELIA_STANDINS"), "/tmp/jalmelia")

    Friend Sub FreshData()
        Directory.CreateDirectory(folder)
        Tools.Paths.DataFolder = folder
        File.Delete(Tools.Paths.SettingsFile)
        Tools.Settings.Clear()
        Tools.Store = New SettingsStore()
    End Sub

    ''' <summary>The program's database settings: the SQL Server stand-in's JalmeLia database.</summary>
    Friend Sub Database()
        For Each pair In {(a.o.덻더(), "127.0.0.1"), (a.o.덻덥(), "sa"), (a.o.돉뎘(), "JalmeLia1"), (a.o.덻덿(), "JalmeLia"), (a.o.덻덝(), "False")}
            Tools.Settings(pair.Item1) = pair.Item2
        Next
    End Sub

    ''' <summary>Runs the console runner (001_JalmeLia) as its schedule would, dbtest then send, in a copy of its example folder.</summary>
    Friend Sub ConsoleSend()
        Dim root = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(root, "001_JalmeLia"))
            root = Path.GetDirectoryName(root)
        Loop
        Dim work = Directory.CreateDirectory(folder & "console").FullName
        For Each f In Directory.GetFiles(Path.Combine(root, "001_JalmeLia", "example"))
            File.Copy(f, Path.Combine(work, Path.GetFileName(f)), True)
        Next
        File.AppendAllText(Path.Combine(work, "demo.ini"), vbLf & "RepeatDays=0" & vbLf)
        For Each args In {"dbtest demo", "send demo manifest.txt"}
            Using p = Process.Start(New ProcessStartInfo("mono", $"""{Path.Combine(root, "001_JalmeLia", "src", "bin", "Debug", "net48", "App.exe")}"" {args}") With {.WorkingDirectory = work, .UseShellExecute = False})
                p.WaitForExit()
            End Using
        Next
    End Sub

    Friend Function Windows(action As Action, Optional until As Func(Of Boolean) = Nothing, Optional use As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim before = Application.OpenForms.Cast(Of Form).ToList()
        Using t As New Timer With {.Interval = 300}
            AddHandler t.Tick, Sub() Answer(before, seen, use)
            t.Start()
            action()
            Dim stopAt = Date.Now.AddSeconds(20)
            While until IsNot Nothing AndAlso Not until() AndAlso Date.Now < stopAt
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
        End Using
        Return seen
    End Function

    Private Sub Answer(before As List(Of Form), seen As List(Of String), use As Action(Of Form))
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If before.Contains(f) OrElse Not f.Visible OrElse Not f.IsHandleCreated Then Continue For
            before.Add(f)
            Dim text = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            seen.Add(f.GetType.Name & "|" & f.Text & "|" & If(text?.GetValue(f), ""))
            Dim yes = f.Controls.OfType(Of Button).OrderBy(Function(b) b.Left).FirstOrDefault()
            If text IsNot Nothing AndAlso yes IsNot Nothing Then
                yes.PerformClick()
            ElseIf use IsNot Nothing Then
                use(f)
            Else
                f.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub
End Module
