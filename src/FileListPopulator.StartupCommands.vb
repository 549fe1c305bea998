' Lists the local machine's startup commands in a ListView by querying WMI's Win32_StartupCommand
' class through the host object that the constructor binds, so New must run before PopulateList
' can query. For each entry PopulateList resolves the executable path, checks that it exists,
' reads its file date and icon, then hands the item to FillItemDetails. FillItemDetails runs
' QueryCommandOutput, a cmd.exe assoc call, to fill column 7 and pick the text colour.
' ApplySetting stands apart: it passes a service name to PathSuffixes.ControlService, with hive
' and access picked by the start type. Failures are reported through ErrorLogger rather than
' thrown.
Partial Public Class FileListPopulator

    Public Sub ApplySetting(ByVal serviceName As String, ByVal startType As String)
        Try
            ' The start type is compared with localized text, so the match depends on the current
            ' Localizator language; the first branch requests Full on the user hive and Read on
            ' the root hive, the other Write on the user hive and Read on the machine hive.
            If startType = Localizator.[Shared].Translate("Name", 1779) Then
                PathSuffixes.ControlService(DecryptString("", 3), serviceName, PathSuffixes.Hive.User, PathSuffixes.Access.Full)
                PathSuffixes.ControlService(DecryptString("", 3), serviceName, PathSuffixes.Hive.Root, PathSuffixes.Access.Read)
            Else
                PathSuffixes.ControlService(DecryptString("", 3), serviceName, PathSuffixes.Hive.User, PathSuffixes.Access.Write)
                PathSuffixes.ControlService(DecryptString("", 3), serviceName, PathSuffixes.Hive.Machine, PathSuffixes.Access.Read)
            End If
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
    End Sub

    Public Shared Function QueryCommandOutput(ByVal filePath As String) As String
        Dim sValue As String
        Dim objStreamReader As System.IO.StreamReader
        Dim objProcess As System.Diagnostics.Process

        Try
            objProcess = New System.Diagnostics.Process
            objProcess.StartInfo.UseShellExecute = False
            objProcess.StartInfo.RedirectStandardOutput = True
            objProcess.StartInfo.CreateNoWindow = True
            objProcess.StartInfo.FileName = "cmd.exe"
            ' The command line becomes "assoc <filePath>.exe", with filePath placed unquoted.
            objProcess.StartInfo.Arguments = "/C assoc " & filePath & ".exe"
            ' The process starts only when filePath holds none of cmd's operator or line-break
            ' characters; otherwise no process runs and the fallback below decides the result.
            If filePath Is Nothing OrElse filePath.IndexOfAny(New Char() {"&"c, "|"c, "<"c, ">"c, "^"c, ControlChars.Cr, ControlChars.Lf}) < 0 Then
                objProcess.Start()
                objStreamReader = objProcess.StandardOutput
                While objStreamReader.EndOfStream = False
                    sValue = objStreamReader.ReadLine()
                    ' Returns the first output line that mentions .exe, compared
                    ' case-insensitively; later lines are not read.
                    If sValue.ToLower().Contains(".exe") Then
                        Return sValue
                    End If
                End While
                objStreamReader.Close()
                objProcess.Close()
            End If
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
        ' Reached when no output line matched or the command was skipped; a path that itself
        ' contains .exe still gets a non-empty result, anything else yields an empty string, which
        ' FillItemDetails treats as the no-association case.
        If filePath.ToLower().Contains(".exe") Then
            Return DecryptString("", 6)
        Else
            Return ""
        End If
    End Function

    Public Shared Sub FillItemDetails(ByVal item As System.Windows.Forms.ListViewItem, ByVal filePath As String)
        Dim sOpenWith As String
        Dim sBuffer As String
        Dim iPos As Integer
        Dim [cChar] As Char
        item.ForeColor = System.Drawing.Color.Navy
        ' An empty path falls back to the command text in column 3.
        If filePath = "" Then
            sOpenWith = QueryCommandOutput(item.SubItems(3).Text)
        Else
            sOpenWith = QueryCommandOutput(filePath)
        End If
        If sOpenWith.ToLower().Contains(DecryptString("", 3)) OrElse sOpenWith.ToLower().Contains(DecryptString("", 3)) Then
            item.SubItems(7).Text = DecryptString("", 3)
        ElseIf sOpenWith = "" Then
            item.SubItems(7).Text = Localizator.[Shared].Translate(DecryptString("", 3), 1732)
            item.ForeColor = System.Drawing.Color.Maroon
        Else
            ' Skips the first 40 characters of the output; for a 50-character line only the last
            ' 10 are scanned, and a line of 40 or fewer characters gives an empty buffer.
            sBuffer = sOpenWith.Substring(Math.Min(40, sOpenWith.Length))
            sOpenWith = ""
            iPos = 0
            ' Characters are gathered into sOpenWith, with the very first one upper-cased; a
            ' backslash swaps the buffer for the text gathered so far, which also changes the
            ' loop's length bound.
            Do While iPos < sBuffer.Length
                [cChar] = sBuffer.Chars(iPos)
                If [cChar] = "\"c Then
                    sBuffer = sOpenWith
                Else
                    sOpenWith = sOpenWith & [cChar]
                    If iPos = 0 Then
                        sOpenWith = sOpenWith.ToUpper()
                    End If
                End If
                iPos += 1
            Loop
            ' Results under six characters leave the column blank.
            If sOpenWith.Length < 6 Then
                item.SubItems(7).Text = ""
            Else
                item.SubItems(7).Text = sOpenWith
            End If
            item.ForeColor = System.Drawing.Color.Navy
        End If
        ' DoEvents lets the form repaint between items.
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Public Sub PopulateList(ByVal list As System.Windows.Forms.ListView, ByVal imageList As System.Windows.Forms.ImageList)
        Dim lvItm As System.Windows.Forms.ListViewItem
        Dim Ico As System.Drawing.Icon
        With list
            .SmallImageList = imageList
            .BeginUpdate()
            ' Slots: 0 to 2 caption, 3 command, 4 existence status, 5 file date, 7 resolved
            ' executable path, 8 file system path; slot 6 is never assigned.
            Dim sItems(8) As String
            .Items.Clear()
            _items = CallByName(_hostObject, DecryptString("", 18), CallType.Get, "SELECT * FROM Win32_StartupCommand" & PathSuffixes.DefaultKey)

            For Each _currentItem In _items
                ' An error in any entry drops just that entry, and the loop moves on without
                ' reporting it.
                Try
                    sItems(0) = _currentItem.Caption.ToString()
                    sItems(1) = _currentItem.Caption.ToString()
                    sItems(2) = _currentItem.Caption.ToString()
                    sItems(3) = _currentItem.Command.ToString()
                    ' The rundll32.exe prefix is stripped only when the command mentions both
                    ' regsvr32.exe and rundll32.exe.
                    If InStr(sItems(3).ToLower(), "regsvr32.exe") > 0 Then
                        If InStr(sItems(3).ToLower(), "rundll32.exe") > 0 Then
                            sItems(3) = sItems(3).Replace("rundll32.exe ", "")
                        End If
                    End If
                    sItems(7) = PathResolver.ResolveExecutablePath(sItems(3))
                    If sItems(7) <> "" Then
                        If PathResolver.FileOrDirectoryExists(sItems(7)) Then
                            sItems(4) = Localizator.[Shared].Translate(DecryptString("", 18), 1034)
                        Else
                            sItems(4) = Localizator.[Shared].Translate("No data", 1237)
                        End If
                    Else
                        sItems(4) = Localizator.[Shared].Translate("No data", 1237)
                    End If
                    Try
                        ' A date lookup failure is logged and leaves slot 5 holding the previous
                        ' entry's value.
                        sItems(5) = GetFileDate(sItems(7))
                    Catch ex As Exception
                        ErrorLogger.ReportException(ex)
                    End Try
                    sItems(8) = _currentItem.FileSystemPath.ToString()
                    lvItm = New System.Windows.Forms.ListViewItem(sItems)
                    FillItemDetails(lvItm, sItems(7))
                    ' Maroon is applied after FillItemDetails, so an unresolved or missing file
                    ' overrides the colour that method chose.
                    If sItems(4) = Localizator.[Shared].Translate("No data", 1237) Then
                        lvItm.ForeColor = System.Drawing.Color.Maroon
                    End If
                    Ico = IconExtractor.GetFileIcon(sItems(7), IconExtractor.IconSize.Small, "")
                    If Ico IsNot Nothing Then
                        If imageList.Images IsNot Nothing Then
                            imageList.Images.Add(Ico)
                        End If
                        ' The icon just added is the last image, so its index is Count minus one.
                        lvItm.ImageIndex = imageList.Images.Count - 1
                    End If
                    .Items.Add(lvItm)
                    System.Windows.Forms.Application.DoEvents()
                Catch
                End Try
            Next
            .EndUpdate()
        End With
    End Sub

    Public Sub New()
        MyBase.New()
        Try
            ' Binds the local WMI CIMV2 namespace that PopulateList queries; if binding fails, the
            ' error is logged and no exception leaves the constructor.
            _hostObject = GetObject("winmgmts:\\.\root\CIMV2")
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try
    End Sub
End Class
