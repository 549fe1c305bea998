''' <summary>
''' Panel with two tweak checkboxes, each bound to an Internet Explorer tweaker object. Whenever the
''' phishing-filter box changes, the site-check box is enabled or disabled to match and its
''' RefreshValue is called.
''' </summary>
Public Class IeTweaksPanel

	Public Sub New()

		InitializeComponent()

    Me.AutoCheckSiteString.BackColor = AppTheme.WindowBackColor
    Me.PhishingFilter.BackColor = AppTheme.WindowBackColor
    AddHandler PhishingFilter.CheckedChanged, AddressOf OnCheckedChagned

    Me.AutoCheckSiteString.Tweaker = New InternetExplorerTweaks.AutomateSiteCheck
    Me.PhishingFilter.Tweaker = New InternetExplorerTweaks.PhishingFilterSettings

    ' Called once here so the site-check box starts in the right enabled state before any change
    ' event fires.
    Me.UpdateUIState()

    RefreshText()

  End Sub


  Public Sub RefreshText()

    Me.TitleLabel.Text = Localizator.[Shared].Translate("Internet Explorer", 1205)
    Me.Title = Localizator.[Shared].Translate("Internet Explorer", 1205)

	End Sub


  Private Sub OnCheckedChagned(ByVal sender As Object, ByVal e As EventArgs)
    UpdateUIState()
	End Sub

  Private Sub UpdateUIState()
    Me.AutoCheckSiteString.Enabled = Not Me.PhishingFilter.Checked
    Me.AutoCheckSiteString.RefreshValue()
  End Sub
End Class
