''' <summary>
''' The card of one notification in BatchStatusPanel: its kind's icon, title, text and action, and a close button.
''' A click on the card runs its action and acknowledges it; the close button hides it.
''' </summary>
Public Class ItemControl
    Inherits UserControl

    Public Event AlertClosed As EventHandler
    Public Event AlertAcknowledged As EventHandler

    Public ReadOnly Notification As NotificationInfo

    Private ReadOnly iconBox As New PictureBox With {.Location = New Point(6, 6), .Size = New Size(32, 32), .SizeMode = PictureBoxSizeMode.CenterImage}
    Private ReadOnly titleLabel As New Label With {.Location = New Point(44, 4), .AutoSize = True}
    Private ReadOnly textLabel As New Label With {.Location = New Point(44, 22), .AutoSize = True}
    Private ReadOnly actionLink As New LinkLabel With {.Location = New Point(44, 40), .AutoSize = True}
    Private ReadOnly closeButton As New Button With {.Text = "x", .Size = New Size(22, 22), .Anchor = AnchorStyles.Top Or AnchorStyles.Right}

    Public Sub New(ByVal item As NotificationInfo)
        Me.Notification = item
        Me.Size = New Size(400, 60)
        Me.BorderStyle = BorderStyle.FixedSingle
        Me.BackColor = AppTheme.SecondaryBackColor
        Me.iconBox.Image = If(item.Kind = NotificationKind.Warning, SystemIcons.Warning, SystemIcons.Information).ToBitmap()
        Me.titleLabel.Font = New Font(Me.Font, FontStyle.Bold)
        Me.titleLabel.Text = item.Title
        Me.textLabel.Text = item.Text
        Me.actionLink.Text = item.ActionText
        Me.closeButton.Location = New Point(Me.ClientSize.Width - 24, 2)
        Me.Controls.AddRange(New Control() {Me.closeButton, Me.iconBox, Me.titleLabel, Me.textLabel, Me.actionLink})
        If item.Action IsNot Nothing Then Me.Cursor = Cursors.Hand

        For Each part As Control In New Control() {Me, Me.iconBox, Me.titleLabel, Me.textLabel}
            AddHandler part.Click, AddressOf Me.Act
        Next
        AddHandler Me.actionLink.LinkClicked, AddressOf Me.Act
        AddHandler Me.closeButton.Click, AddressOf Me.CloseButton_Click
    End Sub

    Private Sub Act(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If Me.Notification.Action IsNot Nothing Then Me.Notification.Action.Invoke()
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
        RaiseEvent AlertAcknowledged(Me, EventArgs.Empty)
    End Sub

    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent AlertClosed(Me, EventArgs.Empty)
    End Sub

End Class
