''' <summary>
''' Sets the panel title and both link captions from Localizator lookups that share one key argument
''' and use numeric ids. LoadTexts runs once from the constructor.
''' </summary>
Public Class LinksPanel

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        LoadTexts()
    End Sub

    Public Sub LoadTexts()
        Me.TitleLabel.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 19), 1751)
        Me.LinkLabel1.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 19), 1589)
        Me.LinkLabel2.Text = Localizator.[Shared].Translate(Module1.DecryptString("", 19), 1298)
        ' This reuses id 1751 from the title label, so the panel's Title always matches its
        ' visible heading.
        Me.Title = Localizator.[Shared].Translate(Module1.DecryptString("", 19), 1751)
    End Sub
End Class
