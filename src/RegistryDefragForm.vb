' Lists registry-hive tasks, one row per entry loaded by a RegistryScanner, and checks them on a
' background thread. Construction builds one StatusPanel2 per entry and places its controls in a
' list view row. StartRun and the run button disable that button and start a thread that shows a
' busy dialog while ProcessStart calls RunCheck on each task. If any check returns true, btnPause
' is enabled. After confirmation, btnPause calls ReplaceHive on every task, sets restart mode and
' exits the application.
Imports System.Threading
Imports Localizator.[Shared]

Public Class RegistryDefragForm
    Inherits SlidingLabelPanel
    Implements Interfaces.IRunable
    Public Const LastRegDefrag As String = "LastRegDefrag"

    Public Sub New()
        InitializeComponent()
        ControlsInit()

        btnPause.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        btn_clean.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        btn_clean.BackColor = AppTheme.LinkColor
        btnPause.BackColor = AppTheme.LinkColor
        ApplyLocalization()
    End Sub

    Dim rdTasks() As StatusPanel2
    Dim scanner As RegistryScanner

    Public Sub ApplyLocalization()
        TitleLabel.Text = Translate(Translate("", 1346), 1346)
        btnPause.Text = Translate("Сбросить", 1262)
        btn_clean.Text = Translate("Запустить сейчас", 1297)
        ColumnHeader2.Text = Translate("Задание", 1347)
        ColumnHeader3.Text = Translate("Дата последнего запуска", 1300)
        ColumnHeader4.Text = Translate("Статус", 1294)
        ColumnHeader5.Text = Translate("Отработано", 1348)
        Me.Title = Translate(Translate("", 1346), 1346)
    End Sub

    Public Sub StartRun() Implements Interfaces.IRunable.StartRun
        UpdateControls()
    End Sub

    Private Sub ControlsInit()
        scanner = New RegistryScanner

        SetupHelper.OpenFromXml()

        scanner.LoadEntries()
        ' Upper bound Count - 1 gives exactly Count slots, and zero entries give an empty array,
        ' so both loops below are skipped.
        ReDim rdTasks(scanner.Entries.Count - 1)
        Dim i As Integer = 0
        While i < rdTasks.Length
            ' Each tweaker is named by position, so entry 2 gets "RegDefragTask2".
            rdTasks(i) = New StatusPanel2(scanner.Entries(i), New BooleanTweaker(String.Format("RegDefragTask{0}", i)))
            i += 1
        End While

        Dim j As Integer = 0
        While j < rdTasks.Length
            ' The row must exist before SetControl addresses it by row index j. Note that column 3
            ' takes _thirdLabel and column 4 takes _secondLabel.
            lv.Items.Add(New ListViewItem(New String() {"", "", "", "", ""}))

            lv.SetControl(rdTasks(j)._toggle, 0, j)
            lv.SetControl(rdTasks(j)._captionLabel, 1, j)
            lv.SetControl(rdTasks(j)._firstLabel, 2, j)
            lv.SetControl(rdTasks(j)._thirdLabel, 3, j)
            lv.SetControl(rdTasks(j)._secondLabel, 4, j)
            j += 1
        End While
    End Sub

    Private Sub btn_clean_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_clean.Click
        If Notifier.Confirm(Translate("RegAutoDefrag", 1342)) = DialogResult.Yes Then
            UpdateControls()
        End If
    End Sub

    Private Sub UpdateControls()
        SettingsStore.SetValue(Of DateTime)("", DateTime.Now)
        AppLog.Withdraw("")
        ' This stays disabled until ProcessStart finishes and re-enables it.
        Me.btn_clean.Enabled = False
        Dim t As New Thread(AddressOf ProcessStartThread)
        t.Start()
    End Sub


    Private Sub ProcessStartThread()
        Try
            ' An exception that reaches this thread from the busy dialog or ProcessStart is logged
            ' here.
            BusyDialog.ShowWithText(Translate("RegAutoDefrag", 1343), New MethodInvoker(AddressOf ProcessStart))
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    Private Sub btnPause_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPause.Click
        Try
            If Notifier.Confirm(Translate("RegAutoDefrag", 1344)) = DialogResult.Yes Then
                Try
                    ' The first failing ReplaceHive ends the loop, so hives before it have already
                    ' been replaced. The error is shown, and no restart follows.
                    For Each rdTask As StatusPanel2 In rdTasks
                        rdTask.ReplaceHive()
                    Next
                Catch ex As Exception
                    Notifier.ShowError(ex.Message)
                    Return
                End Try
                Notifier.ShowInfo(Translate("", 1345))
                ItemOperations.SetRebootMode(ItemOperations.RebootMode.Restart)
                System.Windows.Forms.Application.Exit()
            End If
        Catch
        End Try
    End Sub

    Private Sub ProcessStart()
        Dim anyRun As Boolean = False
        Dim failure As Exception = Nothing
        For Each rdTask As StatusPanel2 In rdTasks
            ' A hive that fails is reported after the others are analysed
            Try
                ' Each task is tried on its own, so one exception does not skip the tasks after
                ' it.
                If rdTask.RunCheck() Then
                    anyRun = True
                End If
            Catch ex As Exception
                ErrorLogger.LogException(ex)
                ' Only the first exception is kept for rethrowing. Later ones are only logged.
                If failure Is Nothing Then failure = ex
            End Try
            ' Sleep(0) gives up the rest of the time slice between tasks.
            Thread.Sleep(0)
        Next
        If anyRun Then
            btnPause.Enabled = True
        End If
        btn_clean.Enabled = True
        ' The exception is rethrown only after the buttons are restored, so the panel stays usable
        ' after a failure.
        If failure IsNot Nothing Then Throw failure
    End Sub
End Class
