Imports DevExpress.XtraTreeList

Public Class ProcessesTests

    ' A row as GetProcessList makes it: name, id, owner, type, size, path, command line, start, company, "", parent id
    Private Shared Function Row(ByVal name As String, ByVal id As String, ByVal type As String, ByVal path As String, ByVal parentId As String) As String()
        Return New String() {name, id, "", type, "1", path, path, "", "", "", parentId}
    End Function

    ' Opens the processes page in its section as the main window does, puts the rows into its tree and hands the page on
    Private Shared Sub WithProcessesPage(ByVal rows As List(Of String()), ByVal action As Action(Of ProcessesPage, TreeList))
        Using form As New Form With {.Size = New Size(900, 600)}
            Dim page As New ProcessesPage()
            Dim section As New ListPanel("Processes", "processes", page) With {.Dock = DockStyle.Fill}
            form.Controls.Add(section)
            form.Show()
            section.ActivateItems()
            Dim tree As TreeList = DirectCast(page.Controls.Find("ProcessTree", True)(0), TreeList)
            tree.Nodes.Clear()
            ProcessUtilities.FillProcessTree(tree, tree.SelectImageList, rows)
            action(page, tree)
        End Using
    End Sub

    Private Shared Sub Choose(ByVal tree As TreeList, ByVal index As Integer)
        tree.Items(index).Selected = True
        Application.DoEvents()
    End Sub

    Private Shared Function Find(Of T As Control)(ByVal page As Control, ByVal name As String) As T
        Return DirectCast(page.Controls.Find(name, True)(0), T)
    End Function

    <Fact>
    Public Sub SetPriorityChangesTheChosenProcess()
        Using sleeper As Process = Process.Start("sleep", "30")
            Try
                WithProcessesPage(New List(Of String()) From {Row("sleep", CStr(sleeper.Id), "", "/bin/sleep", "")},
                    Sub(page, tree)
                        Choose(tree, 0)
                        Assert.Equal(ProcessPriorityClass.Normal, sleeper.PriorityClass)
                        ' the priority names are hidden strings and all read "": the first that SetProcessPriority tries wins
                        Find(Of ComboBox)(page, "Priorities").SelectedIndex = 0
                        Assert.Empty(ModalDialogs.CloseAll(Sub() Find(Of Button)(page, "Set priority").PerformClick()))
                        sleeper.Refresh()
                        Assert.Equal(ProcessPriorityClass.RealTime, sleeper.PriorityClass)
                    End Sub)
            Finally
                sleeper.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub SetPriorityOfAProcessThatIsGoneReportsItAndFails()
        Dim gone As Process = Process.Start("true")
        gone.WaitForExit()
        Dim result As Boolean = True
        Assert.NotEmpty(ModalDialogs.CloseAll(Sub() result = ProcessUtilities.SetProcessPriority(gone.Id, "")))
        Assert.False(result)
    End Sub

    <Fact>
    Public Sub FileScopeListsTheChosenEntriesWithTheirTypeAndRemovesOne()
        ProcessUtilities.ProcessEntries.Clear()
        WithProcessesPage(New List(Of String()) From {Row("one", "1", "first type", "/bin/one", ""), Row("two", "2", "second type", "/bin/two", "")},
            Sub(page, tree)
                For i As Integer = 0 To 1
                    Choose(tree, i)
                    Find(Of Button)(page, "Add to file scope").PerformClick()
                Next
                Choose(tree, 1)
                Find(Of Button)(page, "Add to file scope").PerformClick()
                Assert.Equal(2, ProcessUtilities.ProcessEntries.Count)

                Using scope As New ItemListForm()
                    scope.Show()
                    Dim list As ListView = Find(Of ListView)(scope, "lv")
                    Assert.Equal({"/bin/one", "first type"}, list.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))
                    list.Items(0).Selected = True
                    Find(Of Button)(scope, "Button2").PerformClick()
                    Assert.Equal("/bin/two", list.Items.Cast(Of ListViewItem)().Single().Text)
                    Assert.Equal("two", ProcessUtilities.ProcessEntries.Cast(Of Nodes.TreeListNode)().Single().GetValue(0))
                    Find(Of Button)(scope, "Button1").PerformClick()
                    Assert.False(scope.Visible)
                End Using
            End Sub)
        ProcessUtilities.ProcessEntries.Clear()
    End Sub

    <Fact>
    Public Sub ProcessTreeNestsRowsUnderTheirParentAndGivesARowWithoutIconTheGenericImage()
        Dim icon As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".ico")
        Using stream As IO.FileStream = IO.File.Create(icon)
            SystemIcons.Question.Save(stream)
        End Using
        Try
            WithProcessesPage(New List(Of String()) From {Row("parent", "10", "", icon, ""), Row("child", "11", "", "/no/such/file", "10"), Row("other", "12", "", Nothing, "99")},
                Sub(page, tree)
                    Assert.Equal({"parent", "other"}, tree.Nodes.Select(Function(n) CStr(n.GetValue(0))))
                    Assert.Equal("child", tree.Nodes(0).Nodes.Single().GetValue(0))
                    ' images 0 and 1 are the page's system and generic images; the parent's icon comes next
                    Assert.Equal({2, 1, 1}, tree.Items.Cast(Of ListViewItem)().Select(Function(item) item.ImageIndex))
                End Sub)
        Finally
            IO.File.Delete(icon)
        End Try
    End Sub

    <Fact>
    Public Sub LegendDrawsTheColourOfEachCategoryBesideItsLabel()
        Using legend As New LegendDialog()
            legend.Show()
            Application.DoEvents()
            Dim panel As Control = legend.Controls.Find("ContentPanel", False)(0)
            Using picture As New Bitmap(panel.Width, panel.Height)
                panel.DrawToBitmap(picture, New Rectangle(Point.Empty, panel.Size))
                For Each pair As KeyValuePair(Of String, Category) In New Dictionary(Of String, Category) From {
                        {"SecondCategoryLabel", Category.Second}, {"ThirdCategoryLabel", Category.Third}, {"FourthCategoryLabel", Category.Fourth},
                        {"FifthCategoryLabel", Category.Fifth}, {"SixthCategoryLabel", Category.Sixth}, {"SeventhCategoryLabel", Category.Seventh}}
                    Dim label As Control = CType(GetType(LegendDialog).GetProperty(pair.Key, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(legend), Control)
                    Assert.Equal(ColorMapper.ToColor(pair.Value).ToArgb(), picture.GetPixel(label.Left - 20, label.Top + 8).ToArgb())
                Next
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ColorMapperRefusesACategoryThatTheLegendDoesNotKnow()
        Assert.Throws(Of Exception)(Function() ColorMapper.ToColor(CType(8, Category)))
    End Sub

End Class
