' The rename dialog of the desktop items page: the name stands in the field NameEdit; OK answers Yes.
Public Class ItemEditForm
    Inherits DialogBase

    Friend ReadOnly NameEdit As New DevExpress.XtraEditors.TextEdit()

    Public Sub New()
        Dim okButton As New DevExpress.XtraEditors.SimpleButton With {.Text = "OK", .DialogResult = DialogResult.Yes}
        Dim closeButton As New DevExpress.XtraEditors.SimpleButton With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
        NameEdit.SetBounds(12, 12, 276, 20)
        okButton.SetBounds(132, 44, 75, 23)
        closeButton.SetBounds(213, 44, 75, 23)
        ContentPanel.Controls.AddRange(New Control() {NameEdit, okButton, closeButton})
        AcceptButton = okButton
        CancelButton = closeButton
        ClientSize = New Size(300, 79)
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        Text = "Rename"
    End Sub

End Class
