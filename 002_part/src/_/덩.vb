Namespace 덒
''' <summary>The error report window 덛.덒 shows after posting a report: 덷 the event, 덻 its description.</summary>
Public Class 덩
    Inherits Form

    Friend WithEvents 덷 As New TextBox With {.Dock = DockStyle.Top, .ReadOnly = True}
    Friend WithEvents 덻 As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both}
    Friend WithEvents btnOK As New Button With {.Dock = DockStyle.Bottom, .Text = "OK", .DialogResult = DialogResult.OK}

    Public Sub New()
        Controls.AddRange({덻, 덷, btnOK})
        AcceptButton = btnOK
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ShowInTaskbar = False
        Size = New Size(520, 360)
    End Sub
End Class
End Namespace
