Imports 덒

''' <summary>The help files shipped beside the program match the help window's topics.</summary>
Public Class ResourcesTests
    <Fact>
    Public Sub EveryHelpTopicHasItsFileAndTheStartPageIsShown()
        Using form As New InfoHelp
            form.Show()
            Assert.Equal("Pomoc", form.HelpContent.Text.Trim())
            Dim folder = Path.Combine(New Uri(덛.뎮뎪).LocalPath, "내시각아이콘 HelpFiles")
            Dim missing = form.HelpTopics.Items.Cast(Of Windows.Forms.ListViewItem).
                Where(Function(topic) Not File.Exists(Path.Combine(folder, 덛.뎍(topic.Text) & ".rtf"))).Select(Function(topic) topic.Text)
            Assert.Empty(missing)
        End Using
    End Sub
End Class
