' A form that binds each cleaning button to the object that performs its cleanup and gives the
' buttons the current skin and the form its translated title. A "clean all" button gets a
' LauncherGroup built from the other buttons rather than from their launchers. Whenever the group
' runs, it reads each button's Enabled flag and Launcher, so it follows later changes to either.
Imports Localizator
Imports RecentCleaner

Public Class CleanerForm

    Public Sub New()
        InitializeComponent()

        Me.RealPlayerButton.Launcher = New CleanRealPlayerFileMenu
        Me.RecentDocumentsButton.Launcher = New CleanRecentDocumentList
        Me.TempFileMenuButton.Launcher = New CleanTempFileMenu
        Me.WinZipFileMenuButton.Launcher = New CleanWinZipFileMenu
        Me.RecycleBinButton.Launcher = New CleanRecycleBin
        Me.DAFileMenuButton.Launcher = New CleanDAFileMenu
        Me.IEWebAddressesButton.Launcher = New CleanIEWebAddresses
        Me.MPFileMenuButton.Launcher = New CleanMPFileMenu
        Me.RunMenuItemsButton.Launcher = New CleanRunMenuItems
        Me.WinZipSendToButton.Launcher = New CleanWinZipSendTo
        Me.WordPadFileMenuButton.Launcher = New CleanWordPadFileMenu
        ' The buttons run in the order they are passed here, so reordering this list changes the
        ' order of cleanup.
        Me.CleanAllButton.Launcher = New LauncherGroup(Me.RealPlayerButton, Me.RecentDocumentsButton, Me.TempFileMenuButton, Me.WinZipFileMenuButton, Me.RecycleBinButton, Me.DAFileMenuButton, Me.IEWebAddressesButton, Me.MPFileMenuButton, Me.RunMenuItemsButton, Me.WinZipSendToButton, Me.WordPadFileMenuButton)

        Me.RealPlayerButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.RecentDocumentsButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.TempFileMenuButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.WinZipFileMenuButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.RecycleBinButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.DAFileMenuButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.IEWebAddressesButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.MPFileMenuButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.RunMenuItemsButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.WinZipSendToButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.WordPadFileMenuButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName

        ' This runs last, after InitializeComponent has created TitleLabel.
        Me.ApplyLocalizedText()
    End Sub

    ''' <summary>
    ''' The label and the form's Title are set from the same lookup, so both show identical text.
    ''' The method is public, so it can be called again to refresh the text.
    ''' </summary>
    Public Sub ApplyLocalizedText()
        Const titleKey As Integer = 19
        Me.TitleLabel.Text = [Shared].Translate(DecryptString("", titleKey), 1118)
        Me.Title = [Shared].Translate(DecryptString("", titleKey), 1118)
    End Sub

End Class

Friend Class LauncherGroup
    Implements Interfaces.IProgramsLauncher
    ''' <summary>
    ''' This holds the button array passed to the constructor. With no arguments it is empty, and
    ''' Launch then only shows its message.
    ''' </summary>
    Private buttons As LauncherButton()

    Public Sub New(ByVal ParamArray buttons As LauncherButton())
        Me.buttons = buttons
    End Sub

    ''' <summary>
    ''' This is a private implementation, so Name is reachable only through IProgramsLauncher.
    ''' </summary>
    Private ReadOnly Property Name() As String Implements Interfaces.IProgramsLauncher.Name
        Get
            Const nameKey As Integer = 12
            Return [Shared].Translate(DecryptString("", nameKey), 1358)
        End Get
    End Property

    ''' <summary>
    ''' Disabled buttons are skipped, and DoEvents lets the UI repaint between launches. One message
    ''' follows the loop, even when nothing ran.
    ''' </summary>
    Public Sub Launch() Implements Interfaces.IProgramsLauncher.Launch
        Const messageKey As Integer = 15
        For Each button As LauncherButton In Me.buttons
            If Not button.Enabled Then Continue For
            button.Launcher.Launch()
            Application.DoEvents()
        Next
        Notifier.ShowInfo([Shared].Translate(DecryptString("", messageKey), 1848))
    End Sub

    Private ReadOnly Property Description() As String Implements Interfaces.IProgramsLauncher.Description
        Get
            Const descriptionKey As Integer = 3
            Return [Shared].Translate(DecryptString("", descriptionKey), 1849)
        End Get
    End Property
End Class
