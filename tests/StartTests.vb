Public Class StartTests

    <Fact>
    Public Sub MainWindowShowsAPageThroughListPanel()
        Dim window As MainWindow = Nothing
        ModalDialogs.CloseAll(Sub() window = New MainWindow())
        Using window
            window.Show()
            window.Sections.SelectedIndex = window.Sections.Items.Count - 1
            Dim section As ListPanel = DirectCast(window.Sections.SelectedItem, ListPanel)
            Assert.Contains(section.GetItems(), Function(p) TypeOf p Is LinksPanel)
            Assert.Same(window, section.FindForm())
            Assert.True(section.Active)
        End Using
    End Sub

End Class
