' Shows product, support and license links and a license-status line inside a sliding panel. The
' constructor fills localized texts and then overrides some of them with theme values. It wires
' the link clicks to Process.Start, reporting any failure to ErrorLogger instead of throwing. It
' also subscribes to LoginManager.LoginSucceeded, so the status is refreshed after a login.
' RefreshStatus picks what the status labels and the buy link show from LoginManager.IsLocked and
' the stored setting.
Partial Public Class InfoLinksPanel
    Inherits SlidingLabelPanel


    Public Sub New()
        InitializeComponent()

        ' Runs first, so the texts set below for the product, license and support links replace
        ' the localized ones.
        InitializeLocals()
        linkLabel1.LinkColor = AppTheme.LinkColor
        lblProductsHome.LinkColor = AppTheme.LinkColor
        lblLicenseKey.LinkColor = AppTheme.LinkColor
        lblProductsHome.Text = String.Format("{0}{1} {2}", "", AppTheme.ProductName, AppTheme.ProductVersion, "")
        lblLicenseKey.Text = ""
        linkLabel1.Text = "support@vendor.example"
        ' Verification mode takes priority; otherwise the email-request flag decides whether a
        ' translated hint appears.
        lblPlaceholder.Text = If(AppTheme.IsVerifyLicenseKey, "", If(AppTheme.IsGetLicenseKeyByEmailRequest, Localizator.[Shared].Translate("", 1360), ""))

        AddHandler lblProductsHome.LinkClicked, AddressOf lblProductsHome_LinkClicked
        AddHandler linkLabel1.LinkClicked, AddressOf linkLabel1_LinkClicked
        AddHandler lblLicenseKey.LinkClicked, AddressOf lblLicenseKey_LinkClicked
        AddHandler LoginManager.LoginSucceeded, AddressOf LoginManager_LoginSucceeded

        RefreshStatus()
    End Sub

    Private Sub InitializeLocals()
        TitleLabel.Text = Localizator.[Shared].Translate("", 1365)
        lblProductsHome.Text = Localizator.[Shared].Translate("", 1366)
        linkLabel1.Text = Localizator.[Shared].Translate("", 1367)
        lblEmail.Text = Localizator.[Shared].Translate("", 1367)
        lblLicenseKey.Text = Localizator.[Shared].Translate("", 1368) & ""
        lblLicenseKeyValue.Text = Localizator.[Shared].Translate("", 1369)
        lblCheckedLabel.Text = Localizator.[Shared].Translate("", 1361)
        lblChecked.Text = Localizator.[Shared].Translate("", 1363)
        Me.lnkBuyNow.Text = Localizator.[Shared].Translate("", 1077)
        Me.Title = Localizator.[Shared].Translate("", 1365)
        lblLongOldFashionPosts.Text = String.Format(Localizator.[Shared].Translate("", 950), "")
    End Sub

    Private Sub LoginManager_LoginSucceeded(ByVal sender As Object, ByVal e As EventArgs)
        RefreshStatus()
    End Sub

    Private Shared Sub lblLicenseKey_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        ' Any exception from starting the process is logged and swallowed, so a click never
        ' crashes the panel.
        Try
            Process.Start(String.Format("", ""))
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
    End Sub

    Private Shared Sub linkLabel1_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        Try
            Process.Start("")
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
    End Sub

    Private Shared Sub lblProductsHome_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        Try
            Process.Start("")
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
    End Sub

    Private Sub InfoLinksPanel_Load(ByVal sender As Object, ByVal e As EventArgs)
        RefreshStatus()
    End Sub

    Public Sub RefreshStatus()
        ' Skipped in the designer so that LoginManager and the settings store are not touched
        ' there.
        If Me.DesignMode Then
            Return
        End If

        ' When not locked, the check value is hidden and the alternate label text is shown; the
        ' buy link is not changed on this path.
        If Not LoginManager.IsLocked() Then
            lblChecked.Visible = False
            lblCheckedLabel.Text = Localizator.[Shared].Translate("", 1364)
            Return
        End If

        ' When locked, the buy link is hidden and the stored check value is shown instead.
        lnkBuyNow.Visible = False
        lblChecked.Visible = True
        lblCheckedLabel.Text = Localizator.[Shared].Translate("", 1361)

        Try
            ' A theme that forces license key input blanks the value; otherwise the setting is
            ' read, with a translated default.
            lblChecked.Text = If(AppTheme.ForceUserToInputLicenseKey, "", SettingsStore.GetValue(Of String)(Localizator.[Shared].Translate("", 1362), Localizator.[Shared].Translate("", 1363)))
        Catch
            lblChecked.Visible = False : lblCheckedLabel.Text = Localizator.[Shared].Translate("", 1364)
        End Try
    End Sub

    Private Sub lnkBuyNow_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        PasswordDialog.ShowPasswordDialog()
    End Sub

End Class
