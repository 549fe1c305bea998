''' <summary>
''' Options of the disk cleaning: the setting of each cleanup source, with the files it looks for
''' </summary>
Public Class CleanupOptionsForm
    Inherits DialogBase

    Public Sub New()
        Text = Localizator.[Shared].Translate(Module1.DecryptString("", 0), 1298)
        ClientSize = New Size(460, 300)
        Dim list As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .WrapContents = False, .AutoScroll = True}
        For Each source As CleanupSource In CleanupSource.GetAll()
            Dim toggle As New ToggleEdit With {.AutoSize = True}
            toggle.Tweaker = New BooleanTweaker(String.Format("ups_wake_on_lan_{0}", source.Key()))
            toggle.Properties.Caption = source.Name()
            list.Controls.Add(toggle)
            For Each folder As String In source.Folders
                list.Controls.Add(New Label With {.AutoSize = True, .Text = IO.Path.Combine(folder, source.Pattern()), .Padding = New Padding(16, 0, 0, 4)})
            Next
        Next
        Dim closeButton As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Dock = DockStyle.Bottom}
        ContentPanel.Controls.Add(list)
        ContentPanel.Controls.Add(closeButton)
        AcceptButton = closeButton
    End Sub

End Class
