' Modal password prompt: the caller checks DialogResult and, on OK, reads the typed text from
' LogginPassword.
Namespace JalmeLia_Config
Public Class User_Login

    ''' <summary>
    ''' Filled only by the Login button; a Cancel leaves it at its previous value.
    ''' </summary>
    Public LogginPassword As String

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        DialogResult = DialogResult.OK
        LogginPassword = txtPassword.Text
        Close()
    End Sub
End Class
End Namespace
