' Shows one setting as a column of radio-style editors, one per boolean option, and lets the user
' pick which option is on. Assigning Tweaker rebuilds the editors, then GetSelectedTweak syncs
' each editor's text, font, colour and checked state from its option's current value and records
' the option that was on as the restore point. A click goes through Chk_Click to Choose, which
' switches that option on and the others off, then resyncs. Restore reapplies the recorded option,
' and RefreshValue resyncs from the options without changing them.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Public Class TweakerPanel
    Implements Interfaces.IRestorable

#Region "Fields"

    ''' <summary>
    ''' Option that was on when Tweaker was last assigned; Restore switches it back on, and Nothing
    ''' means every option is switched off.
    ''' </summary>
    Private _SelectedTweak As Interfaces.IBooleanTweaker

    ''' <summary>
    ''' Set by every click and cleared only by Restore.
    ''' </summary>
    Private _IsModified As Boolean

    ''' <summary>
    ''' Editors for the current Tweaker in the order of its Values, each with its option in Tag.
    ''' </summary>
    Private Checks As List(Of CheckEdit)

    Private _Tweaker As Interfaces.ISelectTweaker

    ''' <summary>
    ''' Only while True does a sync mark the selected editor as checked; the setter and RefreshValue
    ''' raise it around their sync, so the sync after a click leaves that editor as the click left
    ''' it.
    ''' </summary>
    Private Watching As Boolean = True

    Private HelpToolTip As New ToolTip

#End Region

#Region "Constructor"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _Translate()
        DoubleBuffered = True
        Checks = New List(Of CheckEdit)
        RestorableRegistry.RegisterForm(Me)

        nameLabel.ForeColor = AppTheme.LinkActiveTextColor

    End Sub

    Private Sub _Translate()

        noSettingsLabel.Text = Localizator.[Shared].Translate("", 1187)

    End Sub

#End Region
#Region "Properties"

    Public Property Tweaker() As Interfaces.ISelectTweaker
        Get
            Return _Tweaker
        End Get
        Set(ByVal value As Interfaces.ISelectTweaker)
            Try

                ' Cleared first so a null or failing assignment shows no stale name.
                nameLabel.Text = Nothing
                _Tweaker = value
                For Each old As CheckEdit In Checks
                    old.Dispose()
                Next
                Checks.Clear()
                ' With no tweaker, only the no-settings label is shown and _SelectedTweak keeps
                ' its earlier value.
                If _Tweaker Is Nothing Then

                    noSettingsLabel.Visible = True

                    Exit Property

                End If

                ' The Enabled state set here also picks the grey colours below.
                Me.Enabled = Not Interfaces.VistaOnlyAttribute.IsVistaOnly(_Tweaker)

                nameLabel.Text = _Tweaker.Name

                Dim tweaks() As Interfaces.IBooleanTweaker = _Tweaker.Values

                For z As Integer = 0 To tweaks.Length - 1

                    Dim tweak As Interfaces.IBooleanTweaker = tweaks(z)
                    Dim cb As New CheckEdit

                    Try

                        cb.Properties.CheckStyle = CheckStyles.Radio
                        cb.Properties.Appearance.Options.UseForeColor = True
                        cb.Properties.BorderStyle = BorderStyles.Default
                        cb.Properties.LookAndFeel.SkinName = AppTheme.CurrentSkinName
                        cb.Properties.LookAndFeel.UseDefaultLookAndFeel = False
                        ' Width is the measured text width plus 30 pixels, so a name 70 pixels
                        ' wide gives a 100 by 20 editor.
                        cb.Size = New Size(TextMeasure.GetTextWidth(cb.Font, tweak.Name) + 30, 20)

                        If Not Enabled Then

                            ForeColor = Color.Gray

                        Else

                            cb.ForeColor = AppTheme.LinkColor

                        End If

                    Catch

                    End Try

                    ' The option stored in Tag is what GetSelectedTweak and Choose read back.
                    cb.Tag = tweak
                    HelpToolTip.SetToolTip(cb, tweak.Description)
                    AddHandler cb.Click, AddressOf Chk_Click
                    Checks.Add(cb)

                Next

                noSettingsLabel.Visible = _Tweaker.Values.Length = 0
                panelTweak.Visible = _Tweaker.Values.Length > 0

                ' The first sync checks the selected editor and captures the restore point.
                Watching = True
                _SelectedTweak = GetSelectedTweak()

                panelTweak.Controls.Clear()
                ' Editors are added only after they are synced, so they appear already styled.
                panelTweak.Controls.AddRange(Checks.ToArray)

                Watching = False

            Catch

            End Try

        End Set
    End Property

    ''' <summary>
    ''' Reads the options directly and returns the first one that is on, or Nothing.
    ''' </summary>
    Public ReadOnly Property SelectedBoolTweak() As Interfaces.IBooleanTweaker
        Get
            If _Tweaker Is Nothing Then Return Nothing

            For Each tw As Interfaces.IBooleanTweaker In Tweaker.Values

                If tw.Value Then

                    Return tw

                End If

            Next tw
            Return Nothing

        End Get
    End Property

#End Region
#Region "Methods"

    ''' <summary>
    ''' A failing read of an option's Value is logged and the option is treated as off. An option
    ''' that is on gets bold text and the selected colour; one that is off gets regular text and the
    ''' label colour, and its editor is unchecked. The last option found on is returned.
    ''' </summary>
    Private Function GetSelectedTweak() As Interfaces.IBooleanTweaker

        Dim cb As CheckEdit
        Dim tag As Interfaces.IBooleanTweaker
        Dim val As Boolean

        Dim selected As Interfaces.IBooleanTweaker = Nothing

        For Each cb In Checks

            tag = DirectCast(cb.Tag, Interfaces.IBooleanTweaker)
            val = False

            Try

                val = tag.Value

            Catch ex As Exception

                ErrorLogger.LogException(ex)

            End Try

            cb.Text = tag.Name

            If val Then

                Try

                    cb.Font = New Font(cb.Font, FontStyle.Bold)

                    If Enabled Then

                        cb.ForeColor = AppTheme.SelectedTextColor

                    Else

                        ForeColor = Color.Gray

                    End If

                    If Watching Then

                        cb.EditValue = True

                    End If

                Catch

                End Try

                selected = tag

            Else

                cb.Font = New Font(cb.Font, FontStyle.Regular)

                If Enabled Then

                    cb.ForeColor = AppTheme.LabelTextColor

                Else

                    ForeColor = Color.Gray

                End If

                cb.EditValue = False

            End If

        Next cb

        Return selected

    End Function

    Public Function IsModified() As Boolean Implements Interfaces.IRestorable.IsModified
        Return _IsModified
    End Function

    Public Sub Restore() Implements Interfaces.IRestorable.Restore
        ' Choose with Nothing turns every option off.
        Choose(_SelectedTweak)
        _IsModified = False
        RefreshValue()
    End Sub

    Public Sub RefreshValue() Implements Interfaces.IRestorable.RefreshValue
        If _Tweaker Is Nothing Then Exit Sub
        Watching = True
        GetSelectedTweak()
        Watching = False
    End Sub

    ''' <summary>Turns the given option on (none: all off), and each other option off, whether or not the options clear each other</summary>
    Private Sub Choose(ByVal tweak As Interfaces.IBooleanTweaker)
        For Each cb As CheckEdit In Checks
            Dim other As Interfaces.IBooleanTweaker = DirectCast(cb.Tag, Interfaces.IBooleanTweaker)
            ' Only options that are currently on are written to.
            If other IsNot tweak AndAlso other.Value Then other.Value = False
        Next
        If tweak IsNot Nothing Then tweak.Value = True
    End Sub

    Private Sub Chk_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try

            ' Set before Choose, so a click whose switch fails still counts as a change.
            _IsModified = True

            With DirectCast(sender, CheckEdit)

                Choose(DirectCast(.Tag, Interfaces.IBooleanTweaker))

            End With

            ' Runs with Watching False after the setter.
            GetSelectedTweak()

        Catch ex As Exception

            ErrorLogger.ReportException(ex)

        End Try
    End Sub

#End Region

End Class
