''' <summary>
''' Builds an about dialog. The constructor sets up the link once, and RefreshText reapplies the
''' translated texts, so calling it again refreshes them. Clicking the link starts a process on a
''' string formatted from the product name, version and OS version.
''' </summary>
Public Class AboutForm4

  Public Sub New()

    ' This call is required by the Windows Form Designer.
    Me.InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
    InfoLink.Text = DecryptString("", 5)
    InfoLink.LinkColor = AppTheme.LinkColor
    AddHandler InfoLink.LinkClicked, AddressOf InfoLink_LinkClicked
    RefreshText()
  End Sub

  Public Sub RefreshText()
    TitleLabel.Text = Localizator.[Shared].Translate(DecryptString("", 14), 1370)
    DescriptionLabel.Text = Localizator.[Shared].Translate(DecryptString("", 14), 1371)
    ' Uses the same key and id as TitleLabel, so the window title and the label always match.
    Title = Localizator.[Shared].Translate(DecryptString("", 14), 1370)
  End Sub


  Private Sub InfoLink_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
    Try
      Process.Start(String.Format(DecryptString("", 18), DecryptString("", 18), DecryptString("", 18), AppTheme.ProductName, AppTheme.ProductVersion, DecryptString("", 18), DecryptString("", 18), Environment.OSVersion))
    Catch ex As Exception
      ErrorLogger.ReportException(ex)
    End Try
  End Sub
End Class
