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
            ' the window fills the working area, and a page wider than the room left (the processor page is made
            ' 914 px wide) keeps its width in a section that scrolls
            Assert.Equal(Screen.PrimaryScreen.WorkingArea, window.Bounds)
            window.ShowPage(GetType(RecordDetailView))
            section = DirectCast(window.Sections.SelectedItem, ListPanel)
            Assert.True(section.GetItems()(0).Width >= 914 AndAlso section.HorizontalScroll.Visible = (section.ClientSize.Width < 914))
        End Using
    End Sub

    <Fact>
    Public Sub ListPanelMadeEmptyActivatesAndRefreshesWithNoPages()
        Using section As New ListPanel()
            Assert.Empty(section.GetItems())
            section.ActivateItems()
            section.RefreshAll()
            Assert.True(section.Active)
        End Using
    End Sub

    <Fact>
    Public Sub ListPanelSetItemsTakesTheOldPagesOffScreenAndOutOfItsEvents()
        Dim old As New SlidingLabelPanel(), replacement As New SlidingLabelPanel()
        Using section As New ListPanel("Section", old)
            Dim selected As New List(Of Object)
            AddHandler section.ItemSelected, Sub(s, e) selected.Add(s)
            section.SetItems(replacement)
            Assert.Equal({replacement}, section.Controls.OfType(Of SlidingLabelPanel)())
            GetType(SlidingLabelPanel).GetMethod("RefreshUntilSettled", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(old, Nothing)
            Assert.Empty(selected)
        End Using
        old.Dispose()
    End Sub

End Class
