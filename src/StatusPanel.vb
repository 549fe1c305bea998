''' <summary>
''' A panel that colors its label and buttons from AppTheme and gives the report button an
''' ErrorReporter whose text includes the theme name and color scheme. It also tries to attach a
''' launcher for a program under the system directory, and it sets localized captions last.
''' </summary>
Public Class StatusPanel
    Sub New()
        InitializeComponent()
        Label1.ForeColor = AppTheme.LabelColor
        Dim buttonColor As Color = AppTheme.ButtonColor
        mainButton1.ForeColor = buttonColor
        reportButton.ForeColor = buttonColor


        reportButton.Launcher = New ErrorReporter(String.Format(Module1.DecryptString("", 16), Module1.DecryptString("", 16), AppTheme.ThemeName, AppTheme.ColorScheme))


        ' If building the launcher throws anything, the button is hidden rather than letting
        ' construction fail.
        Try
            mainButton1.Launcher = General.ExecProcess(System.Environment.SystemDirectory + Module1.DecryptString("", 16), Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1375), "", Localizator.[Shared].Translate(Module1.DecryptString("", 16), 1376), False)
        Catch
            mainButton1.Visible = False
        End Try

        UpdateTexts()

    End Sub
    Public Sub UpdateTexts()
        TitleLabel.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 6), 1377)
        ' The two translated entries are joined directly, with no separator between them.
        Label1.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 6), 1378) + Localizator.[Shared].Translate(Module1.DecryptString("", 6), 1379)
        mainButton1.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 6), 1375)


        ' Title reuses entry 1377, so it matches TitleLabel.
        Title = (Localizator.[Shared].Translate(Module1.DecryptString("", 6), 1377))
    End Sub
End Class
