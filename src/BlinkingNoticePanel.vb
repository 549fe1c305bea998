''' <summary>
''' Shows a panel with a label, a check box, a link label and a group box, all captioned through
''' Localizator, and can blink a prompt in the group box title. StartBlinking sets the shared
''' isBlinking flag and starts a background thread. While the flag is set and the panel is not
''' disposed, that thread switches the title between the prompt and empty text every 500 ms, passing
''' each change to the UI thread through Invoke. StopBlinking clears the flag.
''' </summary>
Public Class BlinkingNoticePanel
    Public Sub New()
        InitializeComponent()
        RefreshCaptions()
    End Sub
    Public Sub RefreshCaptions()
        ' The constructor already runs this method, so a later call replaces any text set through
        ' SetDescriptionText.
        LabelControl1.Text = Localizator.[Shared].Translate("Mask:", 1879)
        CheckEdit1.Properties.Caption = Localizator.[Shared].Translate("Note the settings below will apply only for relative path", 1092)
    End Sub
    Public Sub SetCheckText(ByVal caption As String)
        CheckEdit1.Text = caption
    End Sub
    Public Sub SetDescriptionText(ByVal descriptionText As String)
        LabelControl1.Text = descriptionText
    End Sub
    Public Property Checked() As Boolean
        Get
            Return CheckEdit1.Checked
        End Get
        Set(ByVal Value As Boolean)
            CheckEdit1.Checked = Value
        End Set
    End Property
    Private isBlinking As Boolean
    Public Sub StartBlinking()
        ' Each call starts a separate thread, and IsBackground keeps it from holding the process
        ' open.
        Dim blinkThread As New Threading.Thread(AddressOf BlinkEffect) With {.IsBackground = True}
        isBlinking = True
        blinkThread.Start()
    End Sub
    Public Sub StopBlinking()
        isBlinking = False
    End Sub
    Public Sub SetLinkText(ByVal text As String)
        LinkLabel1.Text = text
    End Sub
    Public Sub SetLinkEnabled(ByVal enabled As Boolean)
        LinkLabel1.Enabled = enabled
    End Sub
    Private Sub BlinkEffect()
        ' The loop checks the flag only at the start of each one-second cycle, so it stops up to a
        ' second after StopBlinking and leaves the title empty.
        While isBlinking AndAlso Not Me.IsDisposed
            RedControl()
            Threading.Thread.Sleep(500)
            NormalControl()
            Threading.Thread.Sleep(500)
        End While
    End Sub
    Private Sub NormalControl()
        ' Invoke needs a window handle, and it blocks the blink thread until the UI thread has
        ' made the change.
        If Me.IsHandleCreated Then Me.Invoke(New MethodInvoker(AddressOf NormalControlRaw))
    End Sub
    Private Sub RedControl()
        If Me.IsHandleCreated Then Me.Invoke(New MethodInvoker(AddressOf RedControlRaw))
    End Sub
    Public Event LinkActivated As EventHandler

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        OnLinkActivated()
    End Sub

    Private Sub OnLinkActivated()
        RaiseEvent LinkActivated(Me, EventArgs.Empty)
    End Sub

    Private Sub NormalControlRaw()
        GroupControl1.Text = ""
    End Sub

    Private Sub RedControlRaw()
        GroupControl1.Text = Localizator.[Shared].Translate("Enter mask and press Enter to search", 1878)
    End Sub

End Class
