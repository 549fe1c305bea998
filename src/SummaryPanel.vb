Imports Localizator

Partial Public Class SummaryPanel
    Inherits System.Windows.Forms.UserControl

    Public Model As CleanupSource

    Public Sub New(ByVal smart As CleanupSource)
        MyBase.New()
        Model = smart

        InitializeComponent()
        PrimaryButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        OptionToggle.Properties.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        SecondaryButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        HeaderLabel.Text = String.Format([Shared].Translate("", 1310), smart.Key(), smart.Name(), smart.Pattern())
        OptionToggle.Tweaker = New BooleanTweaker(String.Format("ups_wake_on_lan_{0}", smart.Key()))
        OptionToggle.Text = smart.Key()
        RefreshTexts()
    End Sub

    Public Sub RefreshTexts()
        PrimaryButton.Text = [Shared].Translate("", 1236)
        SecondaryButton.Text = [Shared].Translate("", 1307)
        OptionToggle.Properties.Caption = [Shared].Translate("", 1311)
    End Sub

End Class
