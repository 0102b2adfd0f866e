Namespace JalmeLia_Config
''' <summary>The error report window Tools.ReportError shows after posting a report: txtEvent the event, txtDescription its description.</summary>
Public Class OknoBłędu
    Inherits Form

    Friend WithEvents txtEvent As New TextBox With {.Dock = DockStyle.Top, .ReadOnly = True}
    Friend WithEvents txtDescription As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both}
    Friend WithEvents btnOK As New Button With {.Dock = DockStyle.Bottom, .Text = "OK", .DialogResult = DialogResult.OK}

    Public Sub New()
        Controls.AddRange({txtDescription, txtEvent, btnOK})
        AcceptButton = btnOK
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ShowInTaskbar = False
        Size = New Size(520, 360)
    End Sub
End Class
End Namespace
