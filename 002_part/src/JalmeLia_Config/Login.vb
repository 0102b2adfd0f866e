' Small about-style form that shows the program version from Globals when it loads, and closes on
' its button or on Escape.
Namespace JalmeLia_Config
Public Class Login


    Private Sub btn_close(sender As Object, e As EventArgs) Handles Button1.Click
        MyBase.Close()
    End Sub
    Private Sub Login_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblVersion.Text = "ver. " & Globals.GetVersion()
    End Sub

    Private Sub Login_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' The form's KeyDown only sees Escape pressed over child controls when KeyPreview is on.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
End Namespace
