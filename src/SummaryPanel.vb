Imports Localizator

Partial Public Class SummaryPanel
    Inherits System.Windows.Forms.UserControl

    Public Model As CleanupSource

    Public Sub New(ByVal source As CleanupSource)
        MyBase.New()
        Model = source

        InitializeComponent()
        PrimaryButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        OptionToggle.Properties.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        SecondaryButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        HeaderLabel.Text = String.Format([Shared].Translate("", 1310), source.Key(), source.Name(), source.Pattern())
        OptionToggle.Tweaker = New BooleanTweaker(String.Format("ups_wake_on_lan_{0}", source.Key()))
        OptionToggle.Text = source.Key()
        RefreshTexts()
    End Sub

    Public Sub RefreshTexts()
        PrimaryButton.Text = [Shared].Translate("", 1236)
        SecondaryButton.Text = [Shared].Translate("", 1307)
        OptionToggle.Properties.Caption = [Shared].Translate("", 1311)
    End Sub

End Class
