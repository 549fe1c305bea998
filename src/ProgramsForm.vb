''' <summary>
''' A dialog that loads three sliding panels into its parent control, takes all captions from
''' Localizator, closes on mainButton3, and opens the password dialog from currentTaskCancel, which
''' is shown only while LoginManager does not report a lock.
''' </summary>
Public Class ProgramsForm
    Inherits DialogBase

    Sub New()
        ' This call is required by the Windows Form Designer. 
        InitializeComponent()

        ' The lock state is read once at construction, so a later lock or unlock does not change
        ' this button's visibility.
        currentTaskCancel.Visible = Not LoginManager.IsLocked()

        controlParent.SetItems(New SlidingLabelPanel() {New InfoLinksPanel(), New AboutForm3(), New AboutForm4()})


        UpdateTexts()
    End Sub

    Public Sub UpdateTexts()
        currentTaskCancel.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 2), 1077)
        mainButton3.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 2), 1011)
        controlParent.Title = Localizator.[Shared].Translate(Module1.DecryptString("", 2), 1075)
        ' The window caption and the parent title share entry 1075, so they always show the same
        ' text.
        Text = Localizator.[Shared].Translate(Module1.DecryptString("", 2), 1075)
    End Sub

    Private Sub mainButton3Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Close()
    End Sub

    Private Sub currentTaskCancelClick(ByVal sender As Object, ByVal e As System.EventArgs)
        PasswordDialog.ShowPasswordDialog()

    End Sub
End Class
