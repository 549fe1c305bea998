Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors

Partial Public Class BusyDialog
    Inherits DialogBase

#Region "Диалог"

    Private components As IContainer

    Private Label1 As Label
    Private PictureBoxEx1 As ScrollingBanner
    Private DefaultLookAndFeel1 As DefaultLookAndFeel
    Private GroupControl1 As GroupControl

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Me.components IsNot Nothing Then
            Me.components.Dispose()
        End If

        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Me.components = New Container
        Me.Label1 = New Label
        Me.DefaultLookAndFeel1 = New DefaultLookAndFeel(Me.components)
        Me.GroupControl1 = New GroupControl
        Me.PictureBoxEx1 = New ScrollingBanner
        Me.ContentPanel.SuspendLayout()
        CType(Me.GroupControl1, ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.SuspendLayout()
        Me.ContentPanel.Controls.Add(Me.GroupControl1)
        Me.ContentPanel.Size = New Size(395, 81)
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.Location = New Point(5, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New Size(382, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = ContentAlignment.TopRight
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Blue"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.PictureBoxEx1)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Dock = DockStyle.Fill
        Me.GroupControl1.Location = New Point(0, 0)
        Me.GroupControl1.LookAndFeel.SkinName = "Blue"
        Me.GroupControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New Size(395, 81)
        Me.GroupControl1.TabIndex = 5
        Me.GroupControl1.Text = Localizator.[Shared].Translate("Üäàëåíèå", 1176)
        '
        'PictureBoxEx1
        '
        Me.PictureBoxEx1.BackgroundImageLayout = ImageLayout.Stretch
        Me.PictureBoxEx1.ForeColor = Color.FromArgb(192, 192, 255)
        Me.PictureBoxEx1.Location = New Point(5, 27)
        Me.PictureBoxEx1.Name = "PictureBoxEx1"
        Me.PictureBoxEx1.Size = New Size(382, 15)
        Me.PictureBoxEx1.TabIndex = 3
        Me.PictureBoxEx1.Progress = 0
        '
        'WaiterConnect
        '
        Me.AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        Me.ClientSize = New Size(395, 81)
        Me.FormBorderStyle = FormBorderStyle.None
        Me.Name = "WaiterConnect"
        Me.ShowInTaskbar = False
        Me.Text = Localizator.[Shared].Translate("Ïîäîæäèòå", 1889)
        AddHandler Me.Shown, AddressOf Me.BusyDialog_Shown
        Me.ContentPanel.ResumeLayout(False)
        CType(Me.GroupControl1, ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
