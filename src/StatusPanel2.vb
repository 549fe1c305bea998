Imports DevExpress.Utils.Menu
Imports Interfaces
Imports Localizator
Imports Tweaks

Partial Public Class StatusPanel2
    Inherits System.Windows.Forms.UserControl

#Region "Start constructors events"
    Public Sub New(ByVal obj As RegistryHiveBackup, ByVal owner As IBooleanTweaker)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _toggle.Tweaker = owner

        _captionLabel.Text = obj._sourcePath

        _prop = New DownloadProgress(_toggle, _firstLabel, _secondLabel, _thirdLabel, obj)
    End Sub
#End Region

#Region "Properties"
    Private _prop As DownloadProgress
#End Region

    Public Function RunCheck() As Boolean
        Try
            Me.Cursor = Cursors.WaitCursor
            Return _prop.UpdateProgress()
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Function

    Public Sub ReplaceHive()
        _prop.Finish()
    End Sub
End Class
