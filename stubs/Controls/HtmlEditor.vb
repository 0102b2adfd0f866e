' Stand-in for the WinHtmlEditor control (a WebBrowser-based HTML editor), which no package registry serves.
' Own code, only the members the program uses: the HTML is edited as text in a box with a small tag tool bar.
Imports System.Text.RegularExpressions

Namespace WinHtmlEditor

    ''' <summary>HTML font sizes 1 to 7.</summary>
    Public Enum FontSize
        N1 = 1
        N2 = 2
        N3 = 3
        N4 = 4
        N5 = 5
        N6 = 6
        N7 = 7
    End Enum

    Public Class HtmlEditor
        Inherits UserControl
        Private ReadOnly _bar As New ToolStrip With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden}
        Private ReadOnly _box As New TextBox With {.Multiline = True, .Dock = DockStyle.Fill, .ScrollBars = ScrollBars.Both, .AcceptsReturn = True, .AcceptsTab = True}
        Private _size As FontSize = FontSize.N3

        ''' <summary>When set, Enter puts a line break tag into the HTML.</summary>
        Public Property EnterToBR As Boolean

        Public Sub New()
            For Each t In {"b", "i", "u"}
                Dim tag = t
                _bar.Items.Add(tag.ToUpper(), Nothing, Sub() Wrap(tag))
            Next
            _bar.Items.Add("¶", Nothing, Sub() Wrap("p"))
            AddHandler _box.KeyDown, AddressOf BoxKeyDown
            Controls.Add(_box)
            Controls.Add(_bar)
        End Sub

        Private Sub Wrap(tag As String)
            _box.SelectedText = "<" & tag & ">" & _box.SelectedText & "</" & tag & ">"
            _box.Focus()
        End Sub

        Private Sub BoxKeyDown(sender As Object, e As KeyEventArgs)
            If EnterToBR AndAlso e.KeyCode = Keys.Enter AndAlso Not e.Shift Then
                _box.SelectedText = "<br>" & vbCrLf
                e.SuppressKeyPress = True
            End If
        End Sub

        Public Property BodyInnerHTML As String
            Get
                Return _box.Text
            End Get
            Set(value As String)
                _box.Text = If(value, "")
            End Set
        End Property

        ''' <summary>The body without tags, entities decoded; setting it stores the text encoded as HTML.</summary>
        Public Property BodyInnerText As String
            Get
                Dim text = Regex.Replace(_box.Text, "<br\s*/?>|</p>", vbCrLf, RegexOptions.IgnoreCase)
                Return Net.WebUtility.HtmlDecode(Regex.Replace(text, "<[^>]*>", ""))
            End Get
            Set(value As String)
                _box.Text = Net.WebUtility.HtmlEncode(If(value, ""))
            End Set
        End Property

        Public Property FontSize As FontSize
            Get
                Return _size
            End Get
            Set(value As FontSize)
                _size = value
                Dim points = {8.0F, 10.0F, 12.0F, 14.0F, 18.0F, 24.0F, 36.0F}
                _box.Font = New Font(_box.Font.FontFamily, points(Math.Min(Math.Max(CInt(value), 1), 7) - 1))
            End Set
        End Property

        Public Property ShowToolBar As Boolean
            Get
                Return _bar.Visible
            End Get
            Set(value As Boolean)
                _bar.Visible = value
            End Set
        End Property

        ''' <summary>Shows or hides the editing area.</summary>
        Public Property ShowWb As Boolean
            Get
                Return _box.Visible
            End Get
            Set(value As Boolean)
                _box.Visible = value
            End Set
        End Property

        Public Property WebBrowserShortcutsEnabled As Boolean
            Get
                Return _box.ShortcutsEnabled
            End Get
            Set(value As Boolean)
                _box.ShortcutsEnabled = value
            End Set
        End Property
    End Class

End Namespace
