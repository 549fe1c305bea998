' Modal login dialog whose shared ShowPasswordDialog creates, shows and disposes one instance and
' returns its DialogResult. OK checks that name and password are not blank, then calls
' LoginManager.TryLogin; on success it sets OK, closes, notifies and calls LoginManager.SetLocked.
' Once shown, a background thread flashes the lookup button.
Partial Public Class PasswordDialog


  ''' <summary>
  ''' Private, so outside code can only get a dialog through ShowPasswordDialog, which disposes it.
  ''' </summary>
  Private Sub New()

    InitializeComponent()

    Dim ToolTip1 As New ToolTip
    ToolTip1.SetToolTip(Me.btnLookup, Module1.STR)

    Me.Label2.Text = Localizator.[Shared].Translate(Module1.STR, 1197)
    Me.Label1.Text = Localizator.[Shared].Translate(Module1.STR, 1198)
    Me.btnOk.Text = Localizator.[Shared].Translate(Module1.STR, 1077)
    Me.btnCancel.Text = Localizator.[Shared].Translate(Module1.STR, 1016)
    Me.btnLookup.Text = Localizator.[Shared].Translate(Module1.STR, 1199)
    Me.Text = Localizator.[Shared].Translate(Module1.STR, 1200)


  End Sub

  Public Shared Function ShowPasswordDialog() As DialogResult
    Using dialog As New PasswordDialog
      Return dialog.ShowDialog()
    End Using
  End Function

  Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

  End Sub
  Private Sub OnLookupClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      If (AppTheme.x) Then
        Notifier.ShowInfo(Localizator.[Shared].Translate(Module1.STR, 907))
      Else
        System.Diagnostics.Process.Start(Module1.STR)
      End If
    Catch
      ' Any exception from either branch ends up here as a formatted error message instead of
      ' propagating.
      Notifier.ShowError(String.Format(Localizator.[Shared].Translate(Module1.STR, 1191), Module1.STR))
    End Try
  End Sub

  Private Sub OnCancel(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Me.Close()
  End Sub

  Private Sub OnOk(ByVal sender As System.Object, ByVal e As System.EventArgs)
    ' Trim makes whitespace-only input count as empty, while TryLogin still gets the untrimmed
    ' text.
    If (Me.txtName.Text.Trim.Length = 0) Then
      Notifier.ShowError(Localizator.[Shared].Translate(Module1.STR, 1192))
    ElseIf Me.txtPassword.Text.Trim.Length = 0 Then
      Notifier.ShowError(Localizator.[Shared].Translate(Module1.STR, 1193))
    Else
      Try
        If (LoginManager.TryLogin(Me.txtName.Text, Me.txtPassword.Text)) Then
          ' Set before Close so ShowDialog returns OK; the Cancel path leaves it unset, which
          ' yields Cancel.
          Me.DialogResult = System.Windows.Forms.DialogResult.OK
          Me.Close()

          Notifier.ShowInfo(Localizator.[Shared].Translate(Module1.STR, 1194) + Module1.STR)
          LoginManager.SetLocked(True)
        Else
          Dim el As String = String.Format(Localizator.[Shared].Translate(Module1.STR, 1195), Module1.STR, Module1.STR)

          Notifier.ShowError(Localizator.[Shared].Translate(Module1.STR, 1196) + el)
        End If
      Catch ex As System.Exception
        ErrorLogger.ReportException(ex)
      End Try
    End If
  End Sub
  Private Sub _OnShown(ByVal sender As Object, ByVal e As EventArgs)
    Dim thCycle As New Threading.Thread(AddressOf CycleColorsThread)

    thCycle.IsBackground = True
    thCycle.Start()
  End Sub


  Private Sub CycleColorsThread()
    Try

      Dim colorCouter As Integer

      Dim startColor As Color = SystemColors.ControlText


      ' The start color is read through Invoke because controls belong to the UI thread, not this
      ' worker.
      Invoke(New MethodInvoker(
             Sub()
               startColor = btnLookup.ForeColor
             End Sub))

      ' Twenty toggles 500 ms apart flash the button for about ten seconds, ending on the start
      ' color unless it began red.
      For colorCouter = 0 To 19

        If (Me.IsHandleCreated AndAlso Not Me.IsDisposed) Then
          Invoke(New MethodInvoker(
          Sub()

            If (btnLookup.ForeColor = Color.Red) Then
              btnLookup.ForeColor = startColor
            Else
              btnLookup.ForeColor = Color.Red
            End If
          End Sub))
        End If

        If (Me.IsDisposed) Then
          Exit Sub
        End If

        Threading.Thread.Sleep(500)

      Next
    Catch
    End Try
  End Sub

End Class
