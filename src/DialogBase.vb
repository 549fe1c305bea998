' The base of the program's dialogs: a fixed dialog whose content sits on one panel.
Public Class DialogBase
    Inherits Form

    Protected ReadOnly ContentPanel As Panel

    Public Sub New()
        ContentPanel = New Panel()
        ContentPanel.Name = "ContentPanel"
        ContentPanel.Dock = DockStyle.Fill
        Controls.Add(ContentPanel)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
    End Sub

End Class
