' Shows an about panel whose texts are filled in by Localize, and whose update link starts empty
' in the theme's link colour. Clicking the link passes a string, formatted from the theme's
' download link, the new version id and the OS version, to Process.Start. Any failure to start it
' is logged rather than raised.
Imports Localizator


Public Partial Class AboutForm3
    Inherits SlidingLabelPanel

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' Must follow InitializeComponent, because it writes to the labels that call creates.
        Localize()

        m_UpdateAvailableLink.Text = ""
        m_UpdateAvailableLink.LinkColor = AppTheme.LinkColor
        AddHandler m_UpdateAvailableLink.LinkClicked, AddressOf UpdateAvailableLink_LinkClicked
    End Sub

    Private Sub Localize()


        TitleLabel.Text = [Shared].Translate("Настоящим подтверждается, что Вы приобрели лицензию на программное обеспечение и получили носитель с файлами программы.", 1372)
        m_CurrentVersionLabel.Text = [Shared].Translate("Текущая версия программы:", 1373)

        ' The panel title reuses translation key 1372, so it always matches TitleLabel.
        Me.Title = [Shared].Translate("Настоящим подтверждается, что Вы приобрели лицензию на программное обеспечение и получили носитель с файлами программы.", 1372)

        m_ServersList.Text = [Shared].Translate("Вы можете скачать последнюю версию системы Misarex с сервера производителя.", 2560)
    End Sub

    Private Sub UpdateAvailableLink_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            System.Diagnostics.Process.Start(String.Format("", _
                                                           "", "", _
                                                           AppTheme.NewVersionDownloadLink, AppTheme.NewVersionId, _
                                                           "", Environment.OSVersion))
        Catch ex1 As Exception
            ErrorLogger.LogException(ex1)
        End Try
    End Sub


End Class
