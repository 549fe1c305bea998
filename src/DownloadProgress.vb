''' <summary>
''' Ties one RegistryHiveBackup to a toggle and three labels. UpdateProgress backs the hive up when
''' the toggle is checked and shows what percentage of the file size the backup saved. Finish saves
''' the hive only when that percentage is positive, so it must run after UpdateProgress.
''' </summary>
Public Class DownloadProgress

  Public ToggleBox As ToggleEdit
  Private ReadOnly _sizeLabel As System.Windows.Forms.Label
  Private ReadOnly _percentLabel As System.Windows.Forms.Label

  Private _savedPercent As Long


  Public Source As RegistryHiveBackup

  Sub New(ByVal toggle As ToggleEdit, ByVal totalLabel As System.Windows.Forms.Label, ByVal sizeLabel As System.Windows.Forms.Label, ByVal percentLabel As System.Windows.Forms.Label, ByVal backup As RegistryHiveBackup)
    ToggleBox = toggle
    _sizeLabel = sizeLabel
    Me._percentLabel = percentLabel
    Source = backup

    totalLabel.Text = FormatNumber(Source._fileSize / 1024.0F, 2)
  End Sub

  Function UpdateProgress() As Boolean
    ToggleBox.Enabled = False

    If Not ToggleBox.Checked Then Return False

    Try
      Source.CreateBackup()
    Finally
      ' A hive that could not be saved, or has no size, saved nothing
      If Source._backupSize > 0 AndAlso Source._fileSize > 0 Then
        ' For example, a 2048-byte file with a 1536-byte backup gives 100 - 75 = 25. Fix
        ' truncates, and a backup larger than the file gives a negative value, so the function
        ' returns False.
        Me._savedPercent = CLng(Fix(100 - (CDbl(Source._backupSize) / CDbl(Source._fileSize)) * 100))
      Else
        Me._savedPercent = 0
      End If
      Me._percentLabel.Text = String.Format(DecryptString("", 1), Me._savedPercent)
      _sizeLabel.Text = FormatNumber(Source._backupSize / 1024.0F, 2)
    End Try

    Return Me._savedPercent > 0
  End Function

  Sub Finish()
    If Me._savedPercent > 0 Then Source.SaveHive()
  End Sub

End Class
