Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32

Public Class FileTypeIconsTests
    Implements IDisposable

    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    Private Shared ReadOnly IconFile As String = Path.Combine(Path.GetTempPath(), "FileTypeIconsTests.ico")
    Private Shared ReadOnly OtherIcon As String = Path.Combine(Path.GetTempPath(), "FileTypeIconsTests2.ico")

    ' A type .FileTypeIconsTests<name> (Mono keeps key names in lower case) whose class holds the icon; the class key's suffix is a hidden string, so the icon is its default value
    Private Shared Sub Register(ByVal name As String, ByVal icon As String, Optional ByVal original As String = Nothing)
        Registry.SetValue("HKEY_CLASSES_ROOT\.FileTypeIconsTests" & name, "", "FileTypeIconsTests" & name)
        Registry.SetValue("HKEY_CLASSES_ROOT\FileTypeIconsTests" & name, "", icon, RegistryValueKind.ExpandString)
        If original IsNot Nothing Then Registry.SetValue("HKEY_CLASSES_ROOT\FileTypeIconsTests" & name, "Content Type", original)
    End Sub

    Private Shared Function Stored(ByVal name As String, ByVal valueName As String) As Object
        Using key As RegistryKey = Registry.ClassesRoot.OpenSubKey("FileTypeIconsTests" & name)
            Return key.GetValue(valueName)
        End Using
    End Function

    Private Shared Function Field(Of T)(ByVal page As ProgramsForm2, ByVal name As String) As T
        Return DirectCast(GetType(ProgramsForm2).GetField(name, Flags).GetValue(page), T)
    End Function

    Private Shared Function Row(ByVal page As ProgramsForm2, ByVal name As String) As ListViewItem
        Return Field(Of ListView)(page, "ListView1").Items.Cast(Of ListViewItem)().FirstOrDefault(Function(r) String.Equals(r.Text, ".FileTypeIconsTests" & name, StringComparison.OrdinalIgnoreCase))
    End Function

    ' A page in a shown form, loaded as its first activation loads it
    Private Shared Function OpenPage(ByVal form As Form) As ProgramsForm2
        Dim page As New ProgramsForm2()
        form.Controls.Add(page)
        form.Show()
        GetType(ProgramsForm2).GetMethod("RefreshGUI", Flags).Invoke(page, Nothing)
        Return page
    End Function

    ' Clicks an item of the list's context menu (0 Change, 1 Reset) and tells what the message boxes said
    Private Shared Function Choose(ByVal page As ProgramsForm2, ByVal index As Integer) As List(Of String)
        Return ModalDialogs.CloseAll(Sub() Field(Of ListView)(page, "ListView1").ContextMenuStrip.Items(index).PerformClick())
    End Function

    Public Sub New()
        Using stream As New FileStream(IconFile, FileMode.Create)
            SystemIcons.Application.Save(stream)
        End Using
        File.Copy(IconFile, OtherIcon, True)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(IconFile)
        File.Delete(OtherIcon)
        For Each name As String In {"A", "B", "C"}
            Registry.ClassesRoot.DeleteSubKeyTree(".FileTypeIconsTests" & name, False)
            Registry.ClassesRoot.DeleteSubKeyTree("FileTypeIconsTests" & name, False)
        Next
    End Sub

    <Fact>
    Public Sub StartShowsTheFileTypesPageWhichListsTheRegisteredTypes()
        Register("A", IconFile & ",0")
        Register("B", OtherIcon & ",0", IconFile & ",0")
        Register("C", Path.Combine(Path.GetTempPath(), "FileTypeIconsTests-none.ico") & ",0")
        Dim window As MainWindow = Nothing
        ModalDialogs.CloseAll(Sub() window = New MainWindow())
        Using window
            window.Show()
            Assert.Empty(ModalDialogs.CloseAll(Sub() window.ShowPage(GetType(ProgramsForm2))))
            Dim section As ListPanel = DirectCast(window.Sections.SelectedItem, ListPanel)
            Dim page As ProgramsForm2 = section.GetItems().OfType(Of ProgramsForm2)().Single()
            Dim plain As ListViewItem = Row(page, "A")
            Assert.Equal({IconFile & ",0", ""}, {plain.SubItems(2).Text, plain.SubItems(4).Text})
            Assert.NotEqual(Color.Red, plain.ForeColor)
            ' A type with a saved original: its name is looked up in a resource library, which this host lacks
            Dim changed As ListViewItem = Row(page, "B")
            Assert.Equal({OtherIcon & ",0", IconFile & ",0"}, {changed.SubItems(1).Text, changed.SubItems(4).Text})
            Assert.Equal(Color.Red, changed.ForeColor)
            ' No icon file, no row
            Assert.Null(Row(page, "C"))
        End Using
    End Sub

    <Fact>
    Public Sub ChangeKeepsTheOriginalAndWritesNothingWhenThePickerGivesNoIcon()
        Register("A", IconFile & ",0")
        Using form As New Form()
            Dim page As ProgramsForm2 = OpenPage(form)
            Dim item As ListViewItem = Row(page, "A")
            item.Selected = True
            ' Mono has no shell32: the picker reports that and chooses nothing
            Assert.Single(Choose(page, 0))
            Assert.Equal(IconFile & ",0", item.SubItems(4).Text)
            Assert.NotEqual(Color.Red, item.ForeColor)
        End Using
        Assert.Equal({IconFile & ",0", IconFile & ",0"}, {Stored("A", ""), Stored("A", "Content Type")})
        Assert.Equal(RegistryValueKind.ExpandString, Registry.ClassesRoot.OpenSubKey("FileTypeIconsTestsA").GetValueKind("Content Type"))
    End Sub

    <Fact>
    Public Sub ChangeWarnsAndKeepsNothingWhenTheOriginalCannotBeSaved()
        Register("A", IconFile & ",0")
        Using form As New Form()
            Dim page As ProgramsForm2 = OpenPage(form)
            Dim item As ListViewItem = Row(page, "A")
            Registry.ClassesRoot.DeleteSubKeyTree("FileTypeIconsTestsA")
            item.Selected = True
            Assert.Equal({"File association already exist."}, Choose(page, 0))
            Assert.Equal("", item.SubItems(4).Text)
        End Using
    End Sub

    <Fact>
    Public Sub ResetIsOfferedOnlyForATypeWithAnOriginalAndWritesItBack()
        Register("A", IconFile & ",0")
        Register("B", OtherIcon & ",0", IconFile & ",0")
        Using form As New Form()
            Dim page As ProgramsForm2 = OpenPage(form)
            Dim restore As DevExpress.XtraBars.BarButtonItem = Field(Of DevExpress.XtraBars.BarButtonItem)(page, "ButtonRestore")
            Row(page, "A").Selected = True
            Assert.False(restore.Enabled)
            Assert.Empty(Choose(page, 1))
            Dim item As ListViewItem = Row(page, "B")
            item.Selected = True
            Assert.True(restore.Enabled)
            ' The shell is told that icons changed; Mono has no shell32, and the page reports that
            Assert.Single(Choose(page, 1))
            Assert.Equal({IconFile & ",0", ""}, {item.SubItems(2).Text, item.SubItems(4).Text})
            Assert.Equal(Color.Black, item.ForeColor)
            Assert.False(restore.Enabled)
        End Using
        Assert.Equal(IconFile & ",0", Stored("B", ""))
        Assert.Null(Stored("B", "Content Type"))
        ' Reset on a type without an original changed nothing
        Assert.Equal({IconFile & ",0", Nothing}, {Stored("A", ""), Stored("A", "Content Type")})
    End Sub

End Class
