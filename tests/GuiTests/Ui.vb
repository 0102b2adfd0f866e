Imports System.Windows.Forms
Imports 덒

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test aid: runs an action and answers every window it opens (message boxes are answered Yes/OK,
''' other windows cancelled), returning "type|title|message" for each; the program's data folder is a
''' fresh temp folder.
''' </summary>
Friend Module Ui
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "jalmelia-gui-" & Guid.NewGuid.ToString("N")) & Path.DirectorySeparatorChar

    Friend Sub FreshData()
        Directory.CreateDirectory(folder)
        덛.뎮뎜.뎮독 = folder
        덛.뎮뎤.Clear()
        덛.뎮돀 = New 덣()
    End Sub

    Friend Function Windows(action As Action, Optional until As Func(Of Boolean) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim before = Application.OpenForms.Cast(Of Form).ToList()
        Using t As New Timer With {.Interval = 300}
            AddHandler t.Tick, Sub() Answer(before, seen)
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

    Private Sub Answer(before As List(Of Form), seen As List(Of String))
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If before.Contains(f) OrElse Not f.Visible OrElse Not f.IsHandleCreated Then Continue For
            Dim text = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            seen.Add(f.GetType.Name & "|" & f.Text & "|" & If(text?.GetValue(f), ""))
            Dim yes = f.Controls.OfType(Of Button).OrderBy(Function(b) b.Left).FirstOrDefault()
            If text IsNot Nothing AndAlso yes IsNot Nothing Then yes.PerformClick() Else f.DialogResult = DialogResult.Cancel
        Next
    End Sub
End Module
