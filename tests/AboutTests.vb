Imports System.Reflection
Imports Microsoft.Win32

Public Class AboutTests

    ' Runs an action that opens a modal dialog of type T, looks at the dialog while it is open, then closes it
    Private Shared Sub WhenOpen(Of T As Form)(ByVal action As Action, ByVal inspect As Action(Of T))
        Dim seen As Boolean
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       For Each f As T In Application.OpenForms.OfType(Of T)().Where(Function(x) x.Modal).ToList()
                                           timer.Stop()
                                           seen = True
                                           inspect(f)
                                           f.Close()
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Assert.True(seen, GetType(T).Name & " did not open")
    End Sub

    Private Shared Function Field(Of T)(ByVal owner As Object, ByVal name As String) As T
        Return CType(owner.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner), T)
    End Function

    Private Shared Function NewPasswordDialog() As PasswordDialog
        Dim dialog As PasswordDialog = CType(Activator.CreateInstance(GetType(PasswordDialog), True), PasswordDialog)
        dialog.Show()
        Return dialog
    End Function

    <Fact>
    Public Sub AboutOpensFromTheMainWindowWithItsPanelsAndTheRegisterButton()
        Dim window As MainWindow = Nothing
        ModalDialogs.CloseAll(Sub() window = New MainWindow())
        Using window
            Dim about As ToolStripItem = window.Dialogs.DropDownItems.Cast(Of ToolStripItem)().Single(Function(i) i.Text = "About")
            Dim check As Action(Of ProgramsForm) =
                Sub(f)
                    Dim panels As SlidingLabelPanel() = Field(Of ListPanel)(f, "controlParent").GetItems()
                    Assert.Equal({GetType(InfoLinksPanel), GetType(AboutForm3), GetType(AboutForm4)}, panels.Select(Function(p) p.GetType()))
                    Assert.True(Field(Of LauncherButton)(f, "currentTaskCancel").Visible)
                End Sub
            WhenOpen(Sub() about.PerformClick(), check)
            ' the reminders' way (ExpiryMonitor.ShowRequested with the dialog's type)
            WhenOpen(Sub() window.ShowPage(GetType(ProgramsForm)), check)
        End Using
    End Sub

    <Fact>
    Public Sub RegisterButtonOpensThePasswordDialog()
        Using about As New ProgramsForm()
            about.Show()
            WhenOpen(Of PasswordDialog)(Sub() Field(Of LauncherButton)(about, "currentTaskCancel").PerformClick(),
                                        Sub(d) Assert.Equal("", d.Controls.Find("txtPassword", True)(0).Text))
        End Using
    End Sub

    <Fact>
    Public Sub PasswordDialogRefusesAKeyAndTheStatusStaysUnregistered()
        Using host As New Form(), panel As New InfoLinksPanel(), dialog As PasswordDialog = NewPasswordDialog()
            host.Controls.Add(panel)
            host.Show()
            Dim status As Label = Field(Of Label)(panel, "lblChecked")
            status.Visible = True
            dialog.Controls.Find("txtName", True)(0).Text = "Test User"
            dialog.Controls.Find("txtPassword", True)(0).Text = "ABCD-1234-EFGH-5678"

            Dim messages As List(Of String) = ModalDialogs.CloseAll(Sub() CType(dialog.Controls.Find("btnOk", True)(0), Button).PerformClick())

            Assert.Equal(1, messages.Count)
            Assert.True(dialog.Visible)
            Assert.Equal(DialogResult.None, dialog.DialogResult)
            Assert.False(LoginManager.IsLocked)
            Assert.False(status.Visible)
            Assert.True(Field(Of LinkLabel)(panel, "lnkBuyNow").Visible)
            Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(SettingsStore.KeyPath)
                Assert.True(key Is Nothing OrElse key.GetValue("") Is Nothing)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub PasswordDialogAsksForANameAndAKeyBeforeChecking()
        Dim checks As Integer
        Dim counter As EventHandler = Sub(s, e) checks += 1
        AddHandler LoginManager.LoginSucceeded, counter
        Try
            Using dialog As PasswordDialog = NewPasswordDialog()
                Dim ok As Button = CType(dialog.Controls.Find("btnOk", True)(0), Button)
                dialog.Controls.Find("txtPassword", True)(0).Text = "ABCD-1234"
                dialog.Controls.Find("txtName", True)(0).Text = "  "
                Assert.Equal(1, ModalDialogs.CloseAll(Sub() ok.PerformClick()).Count)
                dialog.Controls.Find("txtName", True)(0).Text = "Test User"
                dialog.Controls.Find("txtPassword", True)(0).Text = " "
                Assert.Equal(1, ModalDialogs.CloseAll(Sub() ok.PerformClick()).Count)
                Assert.True(dialog.Visible)
            End Using
        Finally
            RemoveHandler LoginManager.LoginSucceeded, counter
        End Try
        Assert.Equal(0, checks)
    End Sub

    <Fact>
    Public Sub StartChecksTheStoredKeyAgainAndRefusesIt()
        ' the settings name that LoginManager reads is a hidden string, which computes to ""
        SettingsStore.SetValue("", "ABCD-1234-EFGH-5678")
        LoginManager.SetLocked(True)
        Try
            Dim window As MainWindow = Nothing
            ModalDialogs.CloseAll(Sub() window = New MainWindow())
            window.Dispose()
            Assert.False(LoginManager.IsLocked)
            Assert.False(LoginManager.IsReady())
        Finally
            LoginManager.SetLocked(False)
            Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(SettingsStore.KeyPath, True)
                key.DeleteValue("")
            End Using
        End Try
    End Sub

End Class
