Public Class LinksPanel

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        LoadTexts()
    End Sub

    Public Sub LoadTexts()
        Me.TitleLabel.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 19), 1751, New Object(-1) {})
        Me.LinkLabel1.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 19), 1589, New Object(-1) {})
        Me.LinkLabel2.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 19), 1298, New Object(-1) {})
        Me.Title = Localizator.[Shared].Translate(Module1.DecryptString("", 19), 1751, New Object(-1) {})
    End Sub
End Class
