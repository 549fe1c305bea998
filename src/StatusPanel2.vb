' A user control for one registry hive backup that shows its source path, wires its toggle to a
' tweaker, and passes checking and finishing to a DownloadProgress built in the constructor.
Imports DevExpress.Utils.Menu
Imports Interfaces
Imports Localizator
Imports Tweaks

Partial Public Class StatusPanel2
    Inherits System.Windows.Forms.UserControl

#Region "Start constructors events"
    Public Sub New(ByVal backup As RegistryHiveBackup, ByVal tweaker As IBooleanTweaker)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _toggle.Tweaker = tweaker

        _captionLabel.Text = backup._sourcePath

        ' RunCheck and ReplaceHive both use _progress, which is created here.
        _progress = New DownloadProgress(_toggle, _firstLabel, _secondLabel, _thirdLabel, backup)
    End Sub
#End Region

#Region "Properties"
    Private _progress As DownloadProgress
#End Region

    Public Function RunCheck() As Boolean
        Try
            ' Finally restores the default cursor even if UpdateProgress throws.
            Me.Cursor = Cursors.WaitCursor
            Return _progress.UpdateProgress()
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Function

    Public Sub ReplaceHive()
        _progress.Finish()
    End Sub
End Class
