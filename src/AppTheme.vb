Imports System.ComponentModel
Imports System.Globalization
Imports System.IO

''' <summary>
''' Colours, skin, system and product settings of the program
''' </summary>
Public NotInheritable Class AppTheme

    Public Shared ReadOnly CurrentSkinName As String = "Default"
    Public Shared ReadOnly ThemeName As String = CurrentSkinName
    Public Shared ReadOnly ColorScheme As String = CurrentSkinName

    Public Shared ReadOnly WindowBackColor As Color = SystemColors.Window
    Public Shared ReadOnly WindowTextColor As Color = SystemColors.WindowText
    Public Shared ReadOnly SectionTitleBackColor As Color = Color.FromArgb(45, 90, 150)
    Public Shared ReadOnly SectionTitleTextColor As Color = Color.White
    Public Shared ReadOnly TitleBackColor As Color = Color.FromArgb(215, 228, 242)
    Public Shared ReadOnly SecondaryBackColor As Color = Color.FromArgb(235, 241, 248)
    Public Shared ReadOnly TitleTextColor As Color = Color.FromArgb(20, 50, 100)
    Public Shared ReadOnly TitleHoverTextColor As Color = Color.FromArgb(60, 80, 110)
    Public Shared ReadOnly LinkColor As Color = Color.FromArgb(0, 90, 180)
    Public Shared ReadOnly LinkActiveTextColor As Color = Color.FromArgb(200, 80, 0)
    Public Shared ReadOnly SelectedTextColor As Color = LinkActiveTextColor
    Public Shared ReadOnly ReportLink As Color = LinkColor
    Public Shared ReadOnly SubFreeBackColor As Color = Color.DimGray
    Public Shared ReadOnly BreakRowUpgradeMessageBackColor As Color = Color.FromArgb(255, 245, 220)
    Public Shared ReadOnly CurrentFontColor As Color = WindowTextColor
    Public Shared ReadOnly LabelColor As Color = WindowTextColor
    Public Shared ReadOnly LabelTextColor As Color = WindowTextColor
    Public Shared ReadOnly ButtonColor As Color = SystemColors.Control
    Public Shared ReadOnly DegColorBackground As Color = Color.Black
    Public Shared ReadOnly DegColorForeground As Color = Color.Lime
    Public Shared ReadOnly ActivePipeColor1 As Color = Color.FromArgb(70, 130, 200)

    Public Shared ReadOnly IsVistaOrLater As Boolean = Environment.OSVersion.Platform = PlatformID.Win32NT AndAlso Environment.OSVersion.Version.Major >= 6
    ''' <summary>Windows 7 or later</summary>
    Public Shared ReadOnly IsWin7OrLater As Boolean = IsVistaOrLater AndAlso Environment.OSVersion.Version >= New Version(6, 1)
    ''' <summary>Windows before 7</summary>
    Public Shared ReadOnly IsBeforeWin7 As Boolean = Environment.OSVersion.Platform = PlatformID.Win32NT AndAlso Not IsWin7OrLater
    Public Shared ReadOnly u As Boolean
    Public Shared ReadOnly x As Boolean
    Public Shared ReadOnly IsCompact As Boolean
    Public Shared ReadOnly IsLangGerman As Boolean = CultureInfo.CurrentUICulture.TwoLetterISOLanguageName = "de"
    Public Shared ReadOnly TranslateNames As Boolean
    Public Shared ReadOnly IsDesignMode As Boolean = LicenseManager.UsageMode = LicenseUsageMode.Designtime

    Public Shared ReadOnly ProductName As String = Application.ProductName
    Public Shared ReadOnly ProductVersion As String = Application.ProductVersion
    ' The product and its version, as the report of the licence state names them
    Public Shared ReadOnly al As String = ProductName
    Public Shared ReadOnly aq As String = ProductVersion
    Public Shared ReadOnly NewVersionId As String = String.Empty
    Public Shared ReadOnly NewVersionDownloadLink As String = String.Empty
    Public Shared ReadOnly IsTrialEdition As Boolean
    Public Shared ReadOnly SkipKeyCheck As Boolean
    Public Shared ReadOnly UseLegacyKeys As Boolean
    Public Shared ReadOnly ForceUserToInputLicenseKey As Boolean
    Public Shared ReadOnly IsVerifyLicenseKey As Boolean
    Public Shared ReadOnly IsGetLicenseKeyByEmailRequest As Boolean
    Public Shared ReadOnly ProductKeySuffix As String = String.Empty
    Public Shared ReadOnly LicenseFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), ProductName)

End Class
