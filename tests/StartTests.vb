Public Class StartTests

    <Fact>
    Public Sub MainWindowShowsAPageThroughListPanel()
        Using window As New MainWindow()
            window.Show()
            Dim section As ListPanel = DirectCast(window.Sections.SelectedItem, ListPanel)
            Assert.Contains(section.GetItems(), Function(p) TypeOf p Is LinksPanel)
            Assert.Same(window, section.FindForm())
            Assert.True(section.Active)
        End Using
    End Sub

End Class
