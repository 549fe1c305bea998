Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32
Imports DevExpress.XtraEditors

''' <summary>
''' Folder locations: the page (FolderListForm) and its relocation dialog (RegistryEditorForm), on a folder of the
''' test's own. The key paths, value names and lookup tables are hidden strings, so the code opens and writes the
''' root of the hive (DecryptString("", n) is "") and every action code is "" too, which is the move.
''' </summary>
Public Class FolderLocationsTests
    Implements IDisposable

    Private Const ValueName As String = "FolderLocationsTest"
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "folder-locations-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly source As String = Path.Combine(folder, "Docs")
    ' the separator that the code puts between a folder and a file name is hidden, so the destination ends with one
    Private ReadOnly destination As String = Path.Combine(folder, "Moved") & Path.DirectorySeparatorChar
    Private ReadOnly page As New FolderListForm()
    Private ReadOnly window As New Form()

    Public Sub New()
        Directory.CreateDirectory(source)
        File.WriteAllText(Path.Combine(source, "a.txt"), "a")
        window.Controls.Add(page)
        window.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        window.Dispose()
        Directory.Delete(folder, True)
        Registry.CurrentUser.CreateSubKey(DecryptString("", 2)).DeleteValue(ValueName, False)
    End Sub

    Private Shared Function Field(Of T)(ByVal dialog As RegistryEditorForm, ByVal name As String) As T
        Return DirectCast(GetType(RegistryEditorForm).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog), T)
    End Function

    ' The dialog for the page's row of the test's folder. Its constructor can't pass IsEntryPresent here (Mono has no
    ' system directory), so it is made before the row is selected, and the row's path is shown as the constructor does.
    Private Function ShowDialog(ByVal pathShown As String, ByVal typed As String) As RegistryEditorForm
        Dim dialog As New RegistryEditorForm()
        page._fileList.Items.Add(New ListViewItem({"Docs", source, ValueName, DecryptString("", 17)})).Selected = True
        Field(Of Label)(dialog, "PathValueLabel").Text = pathShown
        Field(Of ButtonEdit)(dialog, "DestinationEdit").Text = typed
        dialog.Show()
        Return dialog
    End Function

    Private Shared Function Click(ByVal dialog As RegistryEditorForm, ByVal button As String) As Integer
        Return ModalDialogs.CloseAll(Sub() Mouse.Click(Field(Of SimpleButton)(dialog, button))).Count
    End Function

    Private Function ValueWritten() As Boolean
        Return Registry.CurrentUser.OpenSubKey(DecryptString("", 2)).GetValueNames().Contains(ValueName)
    End Function

    <Fact>
    Public Sub OpenHandsTheRowsLocationToTheShell()
        ' on Linux the shell runs an executable that it is handed: a script stands for the folder, so that the open is seen
        Dim script As String = Path.Combine(source, "open.sh")
        Dim opened As String = Path.Combine(folder, "opened")
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "touch '" & opened & "'" & vbLf)
        Process.Start("chmod", "+x " & script).WaitForExit()
        page._fileList.Items.Add(New ListViewItem({"Docs", script, ValueName, ""})).Selected = True
        page._fileList.ContextMenuStrip.Items(0).PerformClick()
        Dim waited As Stopwatch = Stopwatch.StartNew()
        While Not File.Exists(opened) AndAlso waited.ElapsedMilliseconds < 5000
            Threading.Thread.Sleep(50)
        End While
        Assert.True(File.Exists(opened))
    End Sub

    <Fact>
    Public Sub MoveRelocatesTheFolderAndRewritesItsValueAsExpandString()
        Dim dialog As RegistryEditorForm = ShowDialog(source, destination)
        ' the same-drive question, answered with OK
        Assert.Equal(1, Click(dialog, "MoveButton"))
        Assert.False(Directory.Exists(source))
        Assert.Equal("a", File.ReadAllText(Path.Combine(destination, "a.txt")))
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(DecryptString("", 2))
            Assert.Equal(RegistryValueKind.ExpandString, key.GetValueKind(ValueName))
            Assert.Equal(destination, key.GetValue(ValueName))
        End Using
        Assert.True(dialog.IsDisposed)
    End Sub

    <Fact>
    Public Sub MoveRefusesAnEmptyShortOrUnchangedDestination()
        Dim dialog As RegistryEditorForm = ShowDialog(source, "")
        Dim edit As ButtonEdit = Field(Of ButtonEdit)(dialog, "DestinationEdit")
        Assert.Equal(1, Click(dialog, "MoveButton"))
        edit.Text = "/ab"
        Assert.Equal(1, Click(dialog, "MoveButton"))
        ' the same-drive question, then the message that the folder is already there
        edit.Text = source
        Assert.Equal(2, Click(dialog, "MoveButton"))
        Assert.True(dialog.Visible)
        Assert.True(File.Exists(Path.Combine(source, "a.txt")))
        Assert.False(ValueWritten())
        dialog.Dispose()
    End Sub

    <Fact>
    Public Sub RestoreDefaultNeedsAPathAndAsksFirst()
        Dim dialog As RegistryEditorForm = ShowDialog("", "")
        Assert.Equal(1, Click(dialog, "RestoreButton"))
        Assert.True(dialog.Visible)
        ' on Mono the default location can't be computed (no system directory): the error is logged and nothing moves
        Field(Of Label)(dialog, "PathValueLabel").Text = source
        Assert.Equal(1, Click(dialog, "RestoreButton"))
        Assert.True(dialog.IsDisposed)
        Assert.True(File.Exists(Path.Combine(source, "a.txt")))
        Assert.False(ValueWritten())
    End Sub

    <Fact>
    Public Sub MoveKeepsTheSourceWhenTheCopyFails()
        Using dialog As New RegistryEditorForm()
            ' a folder can't be made where a file stands: the destination itself, then a subfolder of it
            File.WriteAllText(Path.Combine(folder, "file"), "")
            dialog.StartMove(source, Path.Combine(folder, "file"), True)
            Assert.True(File.Exists(Path.Combine(source, "a.txt")))
            Directory.CreateDirectory(Path.Combine(source, "sub", "deep"))
            Directory.CreateDirectory(Path.Combine(destination, "sub"))
            File.WriteAllText(Path.Combine(destination, "sub", "deep"), "")
            dialog.StartMove(source, destination, True)
            Assert.True(File.Exists(Path.Combine(source, "a.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub MoveLeavesTheValueWhenTheCopyFails()
        ' a folder can't be made where a file stands
        File.WriteAllText(Path.Combine(folder, "file"), "")
        Dim dialog As RegistryEditorForm = ShowDialog(source, Path.Combine(folder, "file"))
        ' the same-drive question, answered with OK
        Assert.Equal(1, Click(dialog, "MoveButton"))
        Assert.True(File.Exists(Path.Combine(source, "a.txt")))
        Assert.False(ValueWritten())
    End Sub

End Class
