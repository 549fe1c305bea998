' Runs a lowest-priority background thread that reruns a fixed series of checks every five minutes
' and posts or withdraws notifications through AppLog. StartBackgroundCheck starts the thread,
' Task loops while the shared [Continue] flag is True, and StopChecks clears that flag. CheckAll
' runs a ReportJob first and then each check in order; the date-based checks compare a stored
' last-run time with a 14- or 30-day interval. Notification actions end in Show, which raises
' ShowRequested with the form type as sender and leaves opening the form to the subscriber.
Imports System.Threading

''' <summary>
''' Periodically checks the system state and posts notifications.
''' </summary>
Public Module ExpiryMonitor

    ''' <summary>
    ''' The sender argument is a System.Type, not a form instance, so handlers must cast sender to
    ''' Type to know which form to open.
    ''' </summary>
    Public Event ShowRequested As EventHandler

#Region " Public methods "

    Public Sub StartBackgroundCheck()
        ' IsBackground keeps this thread from holding the process open at exit. Each call starts
        ' another thread, and all such threads share the single [Continue] flag.
        Dim checkThread As New Thread(AddressOf Task) With {.IsBackground = True, .Priority = ThreadPriority.Lowest}
        checkThread.Start()
    End Sub

#End Region

#Region " Private methods "

    Private Sub Task(ByVal obj As Object)
        ' The flag is tested before the first CheckAll, so the first pass runs at once; after
        ' StopChecks the loop still finishes its current 300000 ms (five minute) sleep before
        ' exiting.
        While [Continue]
            CheckAll()
            Thread.Sleep(300000)
        End While
    End Sub

    Public Sub StopChecks()
        ' Only clears the flag and does not wait for the thread. Nothing shown sets it back to
        ' True, so a later StartBackgroundCheck gives a thread that exits without running any
        ' check.
        [Continue] = False
    End Sub

    Private Sub CheckAll()

        Try
            ' An exception from the ReportJob, CheckTrialUpgrade or CheckVista skips the rest of
            ' this pass and goes to ReportException; the other checks catch their own errors. The
            ' loop still runs again on the next pass.
            Call New ReportJob(Module1.DecryptString("", 18), LoginManager.IsLocked(), LoginManager._currentUser, Module1.DecryptString("", 18), AppTheme.al, AppTheme.aq).b()
            CheckTrialUpgrade()
            CheckOld()
            CheckNero()
            CheckOldUnused()
            CheckVista()
            CheckXPRAM()
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try

    End Sub

    Private Sub CheckTrialUpgrade()

        ' Posted on every pass with no condition; its action opens DiskCleaningPage through
        ' ShowUpgradeDialog.
        AppLog.Notify(New NotificationInfo(Module1.DecryptString("", 9), NotificationKind.Recommendation, Module1.DecryptString("", 9), Module1.DecryptString("", 9), Module1.DecryptString("", 9), AddressOf ShowUpgradeDialog))

    End Sub

    Private Sub ShowUpgradeDialog()

        Show(GetType(DiskCleaningPage))

    End Sub

    Private Sub CheckXPRAM()

        Dim folder As String, result As Long

        Try

            ' When this flag reads False the whole size check is skipped, so no notification is
            ' posted or withdrawn.
            If (Not BooleanTweaker.ReadFlag(Module1.DecryptString("", 15))) Then Exit Sub

            ' A value that is not a String makes DirectCast throw, and a Nothing path makes the
            ' DirectoryInfo constructor throw. Either is caught below and ends the check without
            ' notifying or withdrawing.
            folder = DirectCast(Microsoft.Win32.Registry.GetValue(Module1.DecryptString("", 15), Module1.DecryptString("", 15), Module1.DecryptString("", 15)), String)
            result = GetDirectorySize(New IO.DirectoryInfo(folder))

            folder = Environment.GetEnvironmentVariable(Module1.DecryptString("", 15)) + Module1.DecryptString("", 15)
            result += GetDirectorySize(New IO.DirectoryInfo(folder))

            folder = DirectCast(Microsoft.Win32.Registry.GetValue(Module1.DecryptString("", 15), Module1.DecryptString("", 15), Module1.DecryptString("", 15)), String)
            result += GetDirectorySize(New IO.DirectoryInfo(folder))

            ' Integer division turns the byte total of all three folders into whole megabytes, for
            ' example 157286400 bytes \ 1048576 = 150.
            result \= 1048576 'Compute result in MB

            ' The comparison is strict, so a total of exactly 100 MB withdraws the notification;
            ' 150 from the example above is shown through the format string.
            If (result > 100) Then

                AppLog.Notify(New NotificationInfo(Module1.DecryptString("", 15), NotificationKind.Recommendation, String.Format(Localizator.[Shared].Translate(Module1.DecryptString("", 15), 1854), result), Localizator.[Shared].Translate(Module1.DecryptString("", 15), 1855), Localizator.[Shared].Translate(Module1.DecryptString("", 15), 1856), AddressOf ShowDiskCleaning))

            Else

                AppLog.Withdraw(Module1.DecryptString("", 15))

            End If

        Catch ex As Exception

            ErrorLogger.LogException(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Sums file lengths recursively. A failure at any level returns 0 for that directory's whole
    ''' subtree, which drops the bytes already counted there, while sibling directories keep their
    ''' sizes.
    ''' </summary>
    Private Function GetDirectorySize(ByVal di As System.IO.DirectoryInfo) As Long
        Try
            If (Not di.Exists) Then Return 0
            Dim lr As Long = 0
            For Each file As IO.FileInfo In di.GetFiles()
                lr += file.Length
                ' Sleep(0) gives up the rest of the time slice after each file so a large scan
                ' yields the CPU.
                Thread.Sleep(0)
            Next
            For Each subDi As IO.DirectoryInfo In di.GetDirectories()
                lr += GetDirectorySize(subDi)
            Next
            Return lr
        Catch ex As Exception
            ErrorLogger.LogException(ex)
            Return 0
        End Try
    End Function

    Private Sub CheckVista()
        Dim isXPOrServer2003 As Boolean, result As Boolean

        If (AppTheme.IsBeforeWin7) Then

            isXPOrServer2003 = SystemState.IsServer2003OrXP64() OrElse SystemState.IsXP()
            ' Set before the XP/Server 2003 early exit, so the attribute is updated on those
            ' systems as well.
            Interfaces.VistaOnlyAttribute.IsOnVista = SystemState.IsVista()

            If (isXPOrServer2003) Then Exit Sub

            If (SystemState.IsVista()) Then
                ' The Boolean setting defaults to False and is set to True right after notifying,
                ' so this warning appears only once while the setting stays True.
                If (SettingsStore.GetValue(Module1.DecryptString("", 18), False)) Then Exit Sub
                AppLog.Notify(New NotificationInfo(Module1.DecryptString("", 18), NotificationKind.Warning, Localizator.[Shared].Translate(Module1.DecryptString("", 18), 1009), String.Format(Localizator.[Shared].Translate(Module1.DecryptString("", 18), 1858), Module1.DecryptString("", 18), Module1.DecryptString("", 18))))
                SettingsStore.SetValue(Module1.DecryptString("", 18), True)
                Exit Sub
            End If

            If (SettingsStore.GetValue(Module1.DecryptString("", 18), False)) Then Exit Sub
            AppLog.Notify(New NotificationInfo(Module1.DecryptString("", 18), NotificationKind.Warning, Localizator.[Shared].Translate(Module1.DecryptString("", 18), 1009), String.Format(Localizator.[Shared].Translate(Module1.DecryptString("", 18), 1857), SystemState.GetVersionName(), Module1.DecryptString("", 18))))
            SettingsStore.SetValue(Module1.DecryptString("", 18), True)

        ElseIf (AppTheme.IsWin7OrLater) Then

            ' In this branch the warning below appears only when the system is neither Vista nor
            ' Windows 7 or later.
            result = SystemState.IsVista() OrElse SystemState.IsWin7OrLater()
            Interfaces.VistaOnlyAttribute.IsOnVista = result

            If (Not result) Then

                If (SettingsStore.GetValue(Module1.DecryptString("", 18), False)) Then Exit Sub
                AppLog.Notify(New NotificationInfo(Module1.DecryptString("", 18), NotificationKind.Warning, Localizator.[Shared].Translate(Module1.DecryptString("", 18), 1009), String.Format(Localizator.[Shared].Translate(Module1.DecryptString("", 18), 1857), SystemState.GetVersionName(), Module1.DecryptString("", 18))))
                SettingsStore.SetValue(Module1.DecryptString("", 18), True)

            End If

        End If
    End Sub

    Private Sub CheckNero()
        Dim lastRun As Date

        Try
            lastRun = SettingsStore.GetValue(Module1.DecryptString("", 14), DateTime.MinValue)
            ' With no stored date the MinValue default is used, so the reminder shows. A run 10
            ' days ago fails the 30-day test and withdraws the reminder.
            If (lastRun.AddDays(30) <= DateTime.Now) Then
                AppLog.Notify(New NotificationInfo(Module1.DecryptString("", 14), NotificationKind.Reminder, Localizator.[Shared].Translate(Module1.DecryptString("", 14), 1864), Localizator.[Shared].Translate(Module1.DecryptString("", 14), 1865), Localizator.[Shared].Translate(Module1.DecryptString("", 14), 1866), AddressOf CheckNeroShowDialog))
            Else
                AppLog.Withdraw(Module1.DecryptString("", 14))
            End If
        Catch ex As Exception
            ErrorLogger.LogException(ex)
            ' When reading or comparing fails, the reminder is still posted, so an error counts as
            ' "due".
            AppLog.Notify(New NotificationInfo(Module1.DecryptString("", 14), NotificationKind.Reminder, Localizator.[Shared].Translate(Module1.DecryptString("", 14), 1864), Localizator.[Shared].Translate(Module1.DecryptString("", 14), 1865), Localizator.[Shared].Translate(Module1.DecryptString("", 14), 1866), AddressOf CheckNeroShowDialog))
        End Try
    End Sub

    Private Sub CheckOld()
        Dim lastRun As Date

        Try
            lastRun = SettingsStore.GetValue(Module1.DecryptString("", 1), DateTime.MinValue)
            ' Same pattern as CheckNero but with a 14-day interval and an action that opens
            ' AboutForm.
            If (lastRun.AddDays(14) <= DateTime.Now) Then
                AppLog.Notify(New NotificationInfo(Module1.DecryptString("", 1), NotificationKind.Reminder, Localizator.[Shared].Translate(Module1.DecryptString("", 1), 1871), Localizator.[Shared].Translate(Module1.DecryptString("", 1), 1872), Localizator.[Shared].Translate(Module1.DecryptString("", 1), 1873), AddressOf CheckOldShowDialog))
            Else
                AppLog.Withdraw(Module1.DecryptString("", 1))
            End If
        Catch ex As Exception
            ErrorLogger.LogException(ex)
            AppLog.Notify(New NotificationInfo(Module1.DecryptString("", 1), NotificationKind.Reminder, Localizator.[Shared].Translate(Module1.DecryptString("", 1), 1871), Localizator.[Shared].Translate(Module1.DecryptString("", 1), 1872), Localizator.[Shared].Translate(Module1.DecryptString("", 1), 1873), AddressOf CheckOldShowDialog))
        End Try
    End Sub

    Private Sub CheckNeroShowDialog()

        Show(GetType(TrialForm))

    End Sub

    Private Sub CheckOldShowDialog()

        Show(GetType(AboutForm))

    End Sub

    Private Sub CheckOldUnused()
        Dim lastRun As Date

        Try
            lastRun = SettingsStore.GetValue(Module1.DecryptString("", 2), DateTime.MinValue)
            If (lastRun.AddDays(14) <= DateTime.Now) Then
                AppLog.Notify(New NotificationInfo(Module1.DecryptString("", 2), NotificationKind.Recommendation, Localizator.[Shared].Translate(Module1.DecryptString("", 2), 1859), Localizator.[Shared].Translate(Module1.DecryptString("", 2), 1860), Localizator.[Shared].Translate(Module1.DecryptString("", 2), 1861), AddressOf CheckOldUnusedShowDialog))
            Else
                AppLog.Withdraw(Module1.DecryptString("", 2))
            End If
        Catch ex As Exception
            ErrorLogger.LogException(ex)

            ' The failure path posts this notification with text 1862 as its second string instead
            ' of the 1860 used above.
            AppLog.Notify(New NotificationInfo(Module1.DecryptString("", 2), NotificationKind.Recommendation, Localizator.[Shared].Translate(Module1.DecryptString("", 2), 1859), Localizator.[Shared].Translate(Module1.DecryptString("", 2), 1862), Localizator.[Shared].Translate(Module1.DecryptString("", 2), 1861), AddressOf CheckOldUnusedShowDialog))

        End Try

    End Sub

    Private Sub CheckOldUnusedShowDialog()

        ' Clicking the notification tests its own 14-day setting again, so nothing happens if that
        ' date is recent.
        Dim lastRun As Date = SettingsStore.GetValue(Module1.DecryptString("", 4), DateTime.MinValue)

        If (lastRun.AddDays(14) <= DateTime.Now) Then
            Dim message As String = Localizator.[Shared].Translate(Module1.DecryptString("", 4), 1863)

            If (_reportInvoker Is Nothing) Then
                ' Created lazily and then reused, so BusyDialog gets the same delegate each time.
                _reportInvoker = New MethodInvoker(AddressOf RunReport)
            End If

            BusyDialog.Show(Nothing, message, _reportInvoker)
        End If

    End Sub

    Private Sub ShowDiskCleaning()

        Show(GetType(DiskCleaningPage))

    End Sub

    Private Sub RunReport()

        Call New ErrorReporter(String.Format(Module1.DecryptString("", 1), Module1.DecryptString("", 1), AppTheme.ProductName, AppTheme.ProductVersion)).Send()

        ' Reruns every check on the thread that BusyDialog uses to call this method, so
        ' notifications refresh at once. This can overlap a pass of the background loop.
        CheckAll()

    End Sub

    Private Sub Show(ByVal formType As Type)

        RaiseEvent ShowRequested(formType, EventArgs.Empty)

    End Sub

#End Region

    Private _reportInvoker As MethodInvoker

    ''' <summary>
    ''' Starts True so the first loop runs; StopChecks is the only shown code that changes it.
    ''' </summary>
    Private [Continue] As Boolean = True

End Module
