Namespace My
''' <summary>
''' The start: the licence is checked first; without an active one the licence window is shown, and
''' the program goes on to the main window only once a licence is active. An error nothing catches
''' is reported through Tools.ReportError (report post and error window).
''' </summary>
Partial Friend Class MyApplication

    Protected Overrides Function OnStartup(e As ApplicationServices.StartupEventArgs) As Boolean
        If Not Tools.뎮더.돉() Then
            Using licence As New Konfigurator.LicenseForm
                licence.ShowDialog()
            End Using
            If Not Tools.뎮더.돉() Then Return False
        End If
        Return MyBase.OnStartup(e)
    End Function

    Protected Overrides Sub OnCreateMainForm()
        Me.MainForm = Global.My.Forms.MainForm
    End Sub

    Private Sub MyApplication_UnhandledException(sender As Object, e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
        Tools.ReportError(e.Exception.Message, e.Exception.ToString)
    End Sub
End Class
End Namespace
