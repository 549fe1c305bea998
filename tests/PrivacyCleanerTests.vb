Imports System.IO
Imports Microsoft.Win32
Imports RecentCleaner

Public Class PrivacyCleanerTests

    Private Const WordPadList As String = "Software\Microsoft\Windows\CurrentVersion\Applets\Wordpad\Recent File List"
    Private Const TypedUrls As String = "Software\Microsoft\Internet Explorer\TypedURLs"
    Private Const ShellFolders As String = "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders"

    Private Shared Function ButtonOf(Of T)(ByVal page As CleanerForm) As LauncherButton
        Return page.Controls.OfType(Of TableLayoutPanel)().Single().Controls.OfType(Of LauncherButton)().Single(Function(b) TypeOf b.Launcher Is T)
    End Function

    Private Shared Sub Plant(ByVal keyPath As String, ByVal ParamArray names As String())
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(keyPath)
            For Each name As String In names
                key.SetValue(name, "planted")
            Next
        End Using
    End Sub

    Private Shared Function ValueNames(ByVal keyPath As String) As String()
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(keyPath)
            Return key.GetValueNames().OrderBy(Function(n) n).ToArray()
        End Using
    End Function

    <Fact>
    Public Sub WordPadButtonRemovesTheRecentFilesAndLeavesTheOtherValues()
        Plant(WordPadList, "File1", "File2", "Maximized")
        Try
            Using form As New Form(), page As New CleanerForm()
                form.Controls.Add(page)
                form.Show()
                Dim button As LauncherButton = ButtonOf(Of CleanWordPadFileMenu)(page)
                Assert.Equal("WordPad recent files", button.Text)
                Mouse.Click(button)
            End Using
            Assert.Equal({"Maximized"}, ValueNames(WordPadList))
        Finally
            Registry.CurrentUser.DeleteSubKeyTree("Software\Microsoft\Windows\CurrentVersion\Applets\Wordpad")
        End Try
    End Sub

    <Fact>
    Public Sub CleanAllEmptiesEveryListShowsItsMessageAndSkipsADisabledButton()
        Dim root As String = Path.Combine(Path.GetTempPath(), "PrivacyCleanerTests")
        Dim oldTemp As String = Environment.GetEnvironmentVariable("TEMP")
        Directory.CreateDirectory(Path.Combine(root, "Temp", "folder"))
        Directory.CreateDirectory(Path.Combine(root, "Recent"))
        File.WriteAllText(Path.Combine(root, "Temp", "folder", "a.tmp"), "")
        File.WriteAllText(Path.Combine(root, "Recent", "letter.lnk"), "")
        File.WriteAllText(Path.Combine(root, "Recent", "desktop.ini"), "")
        Plant(TypedUrls, "url1", "url2", "Settings")
        Plant(WordPadList, "File1")
        Registry.SetValue("HKEY_CURRENT_USER\" & ShellFolders, "Recent", Path.Combine(root, "Recent"))
        Environment.SetEnvironmentVariable("TEMP", Path.Combine(root, "Temp"))
        Dim window As MainWindow = Nothing
        Try
            ModalDialogs.CloseAll(Sub() window = New MainWindow())
            window.Show()
            window.ShowPage(GetType(CleanerForm))
            Dim page As CleanerForm = DirectCast(window.Sections.SelectedItem, ListPanel).GetItems().OfType(Of CleanerForm)().Single()
            ButtonOf(Of CleanWordPadFileMenu)(page).Enabled = False
            Dim messages As List(Of String) = ModalDialogs.CloseAll(Sub() Mouse.Click(ButtonOf(Of LauncherGroup)(page)))
            Assert.Equal(1, messages.Count)
            Assert.Equal({"Settings"}, ValueNames(TypedUrls))
            Assert.Empty(Directory.GetFileSystemEntries(Path.Combine(root, "Temp")))
            Assert.Equal({"desktop.ini"}, Directory.GetFileSystemEntries(Path.Combine(root, "Recent")).Select(AddressOf Path.GetFileName))
            Assert.Equal({"File1"}, ValueNames(WordPadList))
        Finally
            window?.Dispose()
            Environment.SetEnvironmentVariable("TEMP", oldTemp)
            Directory.Delete(root, True)
            Registry.CurrentUser.DeleteSubKeyTree("Software\Microsoft\Internet Explorer\TypedURLs")
            Registry.CurrentUser.DeleteSubKeyTree("Software\Microsoft\Windows\CurrentVersion\Applets\Wordpad")
            Registry.CurrentUser.OpenSubKey(ShellFolders, True).DeleteValue("Recent")
        End Try
    End Sub

End Class
