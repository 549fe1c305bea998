Imports HDDObserver.Implementation.DF

Public Class DefragTests

    ' A folder of its own with the given number of files, removed after the action
    Private Shared Sub WithFolder(ByVal files As Integer, ByVal action As Action(Of String))
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(IO.Path.Combine(folder, "sub"))
        For i As Integer = 1 To files
            IO.File.WriteAllText(IO.Path.Combine(folder, If(i Mod 2 = 0, "sub", ""), "f" & i), New String("x"c, 100 * i))
        Next
        Try
            action(folder)
        Finally
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    ' Pumps the window messages until the condition holds (or ten seconds have passed)
    Private Shared Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim timer As Stopwatch = Stopwatch.StartNew()
        While Not condition() AndAlso timer.ElapsedMilliseconds < 10000
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ' Records what a monitor reports: one line a task started or finished, and a line when the run completes
    Private Shared Function Record(ByVal monitor As DefragMonitor) As List(Of String)
        Dim seen As New List(Of String)
        Dim add As Action(Of String) = Sub(line)
                                           SyncLock seen
                                               seen.Add(line)
                                           End SyncLock
                                       End Sub
        AddHandler monitor.ItemStarting, Sub(s, e) add("start " & IO.Path.GetFileName(e.Task.Drive))
        AddHandler monitor.ItemFinished, Sub(s, e) add("finish " & IO.Path.GetFileName(e.Task.Drive))
        AddHandler monitor.Completed, Sub(s, e) add("completed")
        Return seen
    End Function

    <Fact>
    Public Sub DefragRunFromThePageReportsItsFilesAndProgressAndCompletes()
        WithFolder(3, Sub(folder)
                          Using form As New Form With {.Size = New Size(900, 600)}
                              Dim page As New DefragPage()
                              form.Controls.Add(New ListPanel("Defragmentation", "defrag", page) With {.Dock = DockStyle.Fill})
                              form.Show()
                              page.Controls.Find("Drive", True)(0).Text = folder
                              DirectCast(page.Controls.Find("Start", True)(0), Button).PerformClick()
                              Dim events As ListBox = DirectCast(page.Controls.Find("Events", True)(0), ListBox)
                              WaitFor(Function() events.Items.Contains("Completed"))
                              Assert.Contains(folder & ": 3 files, 600 bytes", events.Items.Cast(Of String)())
                              Assert.StartsWith("3 of 3 files processed: ", page.Controls.Find("Status", True)(0).Text)
                              Assert.Equal(100, DirectCast(page.Controls.Find("Progress", True)(0), ProgressBar).Value)
                              Assert.False(DefragMonitor.GetInstance.GetIsRunning)
                          End Using
                      End Sub)
    End Sub

    <Fact>
    Public Sub StopEndsTheDriveAtHandAndSkipsTheRemainingDrives()
        WithFolder(5, Sub(folder)
                          Dim monitor As New DefragMonitor()
                          Dim seen As List(Of String) = Record(monitor)
                          Dim processed As Integer
                          AddHandler monitor.ItemFound, Sub(s, e) monitor.RequestStop(True)
                          AddHandler monitor.ItemProcessed, Sub(s, e) processed += 1
                          monitor.StartJobs(New DefragTask(folder, Mode.Beta, 1.0), New DefragTask(folder, Mode.Beta, 1.0))
                          WaitFor(Function() seen.Contains("completed"))
                          Dim name As String = IO.Path.GetFileName(folder)
                          Assert.Equal({"start " & name, "finish " & name, "completed"}, seen)
                          Assert.Equal(0, processed)
                          Assert.False(monitor.GetIsRunning)
                      End Sub)
    End Sub

    <Fact>
    Public Sub ANewRequestDuringAnAlphaRunReplacesItAndOnlyTheNewRunCompletes()
        WithFolder(4, Sub(first)
                          WithFolder(2, Sub(second)
                                            Dim monitor As New DefragMonitor()
                                            Dim seen As List(Of String) = Record(monitor)
                                            Dim replaced As Boolean
                                            AddHandler monitor.ItemFound,
                                                Sub(s, e)
                                                    If replaced Then Return
                                                    replaced = True
                                                    monitor.StartJobs(New DefragTask(second, Mode.Beta, 1.0))
                                                End Sub
                                            monitor.StartJobs(New DefragTask(first, Mode.Alpha, 1.0), New DefragTask(first, Mode.Alpha, 1.0))
                                            WaitFor(Function() seen.Contains("completed"))
                                            Threading.Thread.Sleep(300)
                                            Application.DoEvents()
                                            Dim a As String = IO.Path.GetFileName(first)
                                            Dim b As String = IO.Path.GetFileName(second)
                                            Assert.Equal({"start " & a, "finish " & a, "start " & b, "finish " & b, "completed"}, seen)
                                            Assert.False(monitor.GetIsRunning)
                                        End Sub)
                      End Sub)
    End Sub

    <Fact>
    Public Sub ANewRequestDuringARunOfAnotherModeIsDropped()
        WithFolder(2, Sub(folder)
                          Dim monitor As New DefragMonitor()
                          Dim seen As List(Of String) = Record(monitor)
                          Dim asked As Boolean
                          AddHandler monitor.ItemFound,
                              Sub(s, e)
                                  If asked Then Return
                                  asked = True
                                  monitor.StartJobs(New DefragTask(folder & "-other", Mode.Alpha, 1.0))
                              End Sub
                          monitor.StartJobs(New DefragTask(folder, Mode.Gamma, 1.0))
                          WaitFor(Function() seen.Contains("completed"))
                          Dim name As String = IO.Path.GetFileName(folder)
                          Assert.Equal({"start " & name, "finish " & name, "completed"}, seen)
                      End Sub)
    End Sub

End Class
