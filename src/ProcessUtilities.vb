' Builds one row of text fields per WMI Win32_SystemDriver instance, then loads those rows into a
' DevExpress TreeList, nesting a row under the node whose column 1 value equals the row's index-10
' field. Rows from GetProcessList are the input FillProcessTree expects, and FillProcessTree
' relies on the private field lastAppendedName, which AppendToParent sets, to learn whether a row
' found a parent. The remaining helpers parse a file path out of a command line, search a
' path-like environment variable, test whether paths exist, show a file's icon and set a process
' priority class chosen by translated label.
#Region " Option Statements "

Option Explicit On

#End Region

#Region " Imports "

Imports System.Management
Imports System.Text.RegularExpressions
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList
Imports Localizator

#End Region

Module ProcessUtilities

    Public ProcessEntries As New ArrayList

#Region "GetProcessList"

    ''' <summary>
    ''' Each read sits in its own empty Try, so a property that is missing or fails leaves its slot
    ''' Nothing and the other slots are still filled. Slots: 0 name, 1 file system name, 2 version,
    ''' 3 priority label, 4 size in KB, 5 path, 6 full name, 7 install date, 8 company, 9 blank, 10
    ''' parent key.
    ''' </summary>
    Public Function GetProcessList() As List(Of String())
        Dim rows As New List(Of String())
        Dim MySysInfo As ManagementObject
        Dim MySysDriverName(), MySysDriverOutput() As String
        Dim regexPattern As String = Nothing
        Dim setTime As DateTime
        Process.GetProcesses()
        Application.DoEvents()
        Dim SysDriver As New ManagementClass("Win32_SystemDriver")
        For Each MySysInfo In SysDriver.GetInstances()
            Application.DoEvents()
            ' A new 11-slot array (indexes 0 to 10) is needed on every pass because rows keeps the
            ' reference, so reusing one array would make every row identical.
            MySysDriverName = New String(10) {}
            MySysDriverOutput = New String(2) {}
            Try
                MySysDriverName(0) = CStr(MySysInfo("Name"))
            Catch
            End Try
            Try
                MySysDriverName(1) = MySysInfo("FileSystemName").ToString
            Catch
            End Try
            Try
                MySysDriverName(10) = MySysInfo(DecryptString("", 15)).ToString
            Catch
            End Try
            Try
                ' The three-slot buffer is the argument array for the WMI method call, and slot 0
                ' is read back afterwards as the version text.
                MySysInfo.InvokeMethod("GetVersionInfo", MySysDriverOutput)
                MySysDriverName(2) = MySysDriverOutput(0)
            Catch
            End Try
            Try
                MySysDriverName(3) = MySysInfo("DriverType").ToString
                ' Slot 3 is first set to the raw DriverType, so if CShort fails on a non-numeric
                ' value the raw text stays in place.
                MySysDriverName(3) = GetPriorityName(CShort(MySysDriverName(3)))
            Catch
            End Try
            Try
                ' Bytes divided by 1024, then CInt rounds half to even: 1536 bytes gives 1.5,
                ' stored as "2", and 2560 bytes gives 2.5, also stored as "2".
                MySysDriverName(4) = CStr(CInt(CDbl(MySysInfo("FileSize").ToString) / 1024))
            Catch
            End Try
            Try
                MySysDriverName(5) = CStr(MySysInfo("PathName"))
            Catch
            End Try
            Try
                MySysDriverName(6) = CStr(MySysInfo("FullName"))
            Catch
            End Try
            Try
                ' Only when the full name contains the decoded token is slot 5 replaced by a
                ' resolved path, and if that path does not match the pattern it is looked up again
                ' through the path variable.
                If MySysDriverName(6) IsNot Nothing Then
                    If InStr(MySysDriverName(6).ToLower, DecryptString("", 15)) > 0 Then
                        regexPattern = DecryptString("", 15)
                        MySysDriverName(5) = PathResolver.ResolveExecutablePath(MySysDriverName(6))
                        If MySysDriverName(5) <> "" Then
                            ' Regex.Match(...).ToString returns the matched text, or an empty
                            ' string when nothing matches.
                            If Trim(Regex.Match(MySysDriverName(5), regexPattern).ToString) = "" Then
                                MySysDriverName(5) = PathResolver.SearchPathVariable(MySysDriverName(5))
                            End If
                        End If
                    End If
                End If
            Catch
            End Try
            Try
                If MySysInfo("InstallDate") IsNot Nothing Then
                    ' InstallDate is a WMI DMTF datetime string, and it is stored as text in the
                    ' current culture's format.
                    setTime = ManagementDateTimeConverter.ToDateTime(CStr(MySysInfo("InstallDate")))
                    MySysDriverName(7) = setTime.ToString
                End If
            Catch
            End Try
            Try
                If MySysDriverName(5) IsNot Nothing Then
                    ' Depends on slot 5 naming a readable file. If it does not, the exception is
                    ' swallowed and slot 8 stays Nothing.
                    MySysDriverName(8) = FileVersionInfo.GetVersionInfo(MySysDriverName(5)).CompanyName
                End If
            Catch
            End Try
            MySysDriverName(9) = ""
            rows.Add(MySysDriverName)
        Next
        Return rows
    End Function

    ''' <summary>
    ''' Set only by AppendToParent and kept between calls, so it holds the column 1 value of the
    ''' most recent successful append.
    ''' </summary>
    Private lastAppendedName As String

    ''' <summary>
    ''' Depth-first search for a node whose column 1 equals parentId. The match gets data as a child
    ''' and ends the loop at that level. The return value is read from the module field, not from
    ''' the recursive calls.
    ''' </summary>
    Private Function AppendToParent(ByVal nodes As TreeListNodes, ByVal parentId As String, ByVal data() As String, ByVal imageIndex As Short) As String
        For Each node As TreeListNode In nodes
            If node.GetValue(1) = parentId Then
                node.TreeList.AppendNode(data, node.Id, imageIndex, imageIndex, imageIndex)
                lastAppendedName = data(1)
                Exit For
            End If
            AppendToParent(node.Nodes, parentId, data, imageIndex)
        Next
        Return lastAppendedName
    End Function

    ''' <summary>
    ''' Maps a numeric value onto six translated labels: up to 4 gives 1715, 5–6 gives 1716, 7–8
    ''' gives 1717, 9–10 gives 1718, 11–13 gives 1719 and 14 or more gives 1720. For example, 8
    ''' gives 1717.
    ''' </summary>
    Private Function GetPriorityName(ByVal priority As Short) As String
        If priority <= 4 Then
            Return [Shared].Translate(DecryptString("", 17), 1715)
        ElseIf priority >= 5 And priority <= 6 Then
            Return [Shared].Translate(DecryptString("", 17), 1716)
        ElseIf priority >= 7 And priority <= 8 Then
            Return [Shared].Translate(DecryptString("", 17), 1717)
        ElseIf priority >= 9 And priority <= 10 Then
            Return [Shared].Translate(DecryptString("", 17), 1718)
        ElseIf priority >= 11 And priority <= 13 Then
            Return [Shared].Translate(DecryptString("", 17), 1719)
        ElseIf priority >= 14 Then
            Return [Shared].Translate(DecryptString("", 17), 1720)
        Else
            Return [Shared].Translate(DecryptString("", 17), 1664)
        End If
    End Function

    ''' <summary>
    ''' Lowercases the command line, requires one of several known prefixes, and keeps the part
    ''' after the first split on the decoded token. Empty input, an unmatched prefix or any
    ''' exception, which is logged, returns "".
    ''' </summary>
    Public Function ParseFilePath(ByVal commandLine As String) As String
        Dim filePath As String
        Try
            If commandLine <> "" Then
                commandLine = commandLine.ToLower
                If InStr(commandLine, DecryptString("", 4)) = 0 AndAlso commandLine.StartsWith(DecryptString("", 4)) AndAlso commandLine <> DecryptString("", 4) Then
                    commandLine = Trim(Regex.Split(commandLine, DecryptString("", 4))(1))
                ElseIf commandLine.StartsWith(DecryptString("", 4)) AndAlso commandLine <> DecryptString("", 4) Then
                    commandLine = Trim(Regex.Split(commandLine, DecryptString("", 4))(1))
                ElseIf commandLine.StartsWith(DecryptString("", 4)) AndAlso commandLine <> DecryptString("", 4) Then
                    commandLine = commandLine.Replace(DecryptString("", 4), "")
                    commandLine = Trim(Regex.Split(commandLine, DecryptString("", 4))(1))
                ElseIf commandLine.StartsWith(Environment.SystemDirectory.ToLower & DecryptString("", 4)) AndAlso commandLine <> Environment.SystemDirectory.ToLower & DecryptString("", 4) Then
                    commandLine = Trim(Regex.Split(commandLine, DecryptString("", 4))(1))
                ElseIf commandLine.StartsWith(Environment.SystemDirectory.Remove(0, 1).ToLower & DecryptString("", 4)) AndAlso commandLine <> Environment.SystemDirectory.Remove(0, 1).ToLower & DecryptString("", 4) Then
                    commandLine = Trim(Regex.Split(commandLine, DecryptString("", 4))(1))
                ElseIf commandLine.StartsWith(DecryptString("", 4) & Environment.SystemDirectory.ToLower & DecryptString("", 4)) AndAlso commandLine <> DecryptString("", 4) & Environment.SystemDirectory.ToLower & DecryptString("", 4) Then
                    commandLine = commandLine.Replace(DecryptString("", 4), "")
                    commandLine = Trim(Regex.Split(commandLine, DecryptString("", 4))(1))
                ElseIf commandLine.StartsWith(DecryptString("", 4) & Environment.SystemDirectory.Remove(0, 1).ToLower & DecryptString("", 4)) AndAlso commandLine <> DecryptString("", 4) & Environment.SystemDirectory.Remove(0, 1).ToLower & DecryptString("", 4) Then
                    commandLine = commandLine.Replace(DecryptString("", 4), "")
                    commandLine = Trim(Regex.Split(commandLine, DecryptString("", 4))(1))
                Else
                    Return ""
                End If
                ' Only the text before the first comma is kept. When it is quoted, the text
                ' between the first two double quotes is used.
                filePath = Trim(commandLine.Split(","c)(0))
                If filePath.StartsWith(DecryptString("", 4)) AndAlso filePath.EndsWith(DecryptString("", 4)) Then
                    filePath = filePath.Split(""""c)(1)
                End If
                If filePath.StartsWith(DecryptString("", 4)) Then
                    ' Prepends the first character of the system root. With "C:\Windows\System32",
                    ' two GetParent calls give "C:\", so "C" is added.
                    filePath = CStr(GetSystemRoot()(0)) & filePath
                End If
                If InStr(filePath, DecryptString("", 4)) = 0 Then
                    filePath &= DecryptString("", 4)
                End If
                Return filePath
            End If
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try

        Return ""
    End Function

#End Region

#Region "FillProcessTree"

    ''' <summary>
    ''' Rows must arrive parent before child, because a row whose parent node does not exist yet is
    ''' added at root level. Image indexes 0 and 1 are used as fallbacks, so the image list needs
    ''' them already.
    ''' </summary>
    Public Sub FillProcessTree(ByVal tree As TreeList, ByVal images As Windows.Forms.ImageList, ByVal entries As List(Of String()))
        Dim row() As String
        Dim imageIndex As Short
        Dim ico As Icon
        For Each row In entries
            Try
                ' A path in slot 5 gets its small icon added to the list and uses the new last
                ' index. If no icon comes back, or anything throws, index 1 is used.
                If row(5) IsNot Nothing Then
                    ico = IconExtractor.GetFileIcon(row(5), IconExtractor.IconSize.Small, "")
                    If ico IsNot Nothing Then
                        images.Images.Add(ico)
                    End If
                    imageIndex = CShort(If(ico IsNot Nothing, images.Images.Count - 1, 1))
                ElseIf row(1) = DecryptString("", 2) OrElse row(1) = DecryptString("", 2) Then
                    imageIndex = 0
                Else
                    imageIndex = 1
                End If
            Catch
                imageIndex = 1
            End Try
            ' The first row always becomes a root. After that, a row whose parent search does not
            ' report its own column 1 value is appended at root level.
            If tree.Nodes.Count = 0 Then
                tree.AppendNode(row, -1, imageIndex, imageIndex, imageIndex)
            ElseIf AppendToParent(tree.Nodes, row(10), row, imageIndex) <> row(1) Then
                tree.AppendNode(row, -1, imageIndex, imageIndex, imageIndex)
            End If
        Next
        tree.ExpandAll()
    End Sub

#End Region

#Region "GetSystemRootDir"

    Private Function GetSystemRoot() As String
        Return IO.Directory.GetParent(IO.Directory.GetParent(Environment.SystemDirectory).ToString).ToString
    End Function

#End Region

#Region "LoadImages"

    ''' <summary>
    ''' A Nothing icon makes ToBitmap throw, and that lands in the Catch, which clears the picture
    ''' just as any other failure does.
    ''' </summary>
    Public Sub LoadImageInto(ByVal picture As Windows.Forms.PictureBox, ByVal filePath As String)
        Try
            picture.Image = IconExtractor.GetFileIcon(filePath, IconExtractor.IconSize.Large, "").ToBitmap
        Catch
            picture.Image = Nothing
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Returns True for an existing file or directory. An exception is logged and gives False.
    ''' </summary>
    Public Function PathExists(ByVal path As String) As Boolean
        Try
            If IO.File.Exists(path) Then
                Return True
            ElseIf IO.Directory.Exists(path) Then
                Return True
            End If
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
        Return False
    End Function

    Public Function FindInSearchPath(ByVal fileName As String) As String
        Dim searchPath As String = "" '      Initialize Path String for verification.

        '   Process the Path.
        For Each v As DictionaryEntry In Environment.GetEnvironmentVariables
            ' Keys are lowercased before comparing, so the variable name is matched
            ' case-insensitively. If several keys match, the last one enumerated wins.
            If v.Key.ToString.ToLower = DecryptString("", 18) Then searchPath = CStr(v.Value)
        Next
        Dim candidate As String

        '   Verify if Path exists.
        For Each folder As String In searchPath.Split(";"c)
            ' The separator is added only when it is not already at the end of the folder. An
            ' empty variable yields one empty folder, so the separator plus the file name is
            ' tested.
            If folder.EndsWith(DecryptString("", 18)) Then
                candidate = folder & fileName
            Else
                candidate = folder & DecryptString("", 18) & fileName
            End If

            If PathExists(candidate) Then

                Return candidate

            End If

        Next
        Return ""

    End Function


#Region "ChangePriority"

    ''' <summary>
    ''' Compares the given label with the translations for ids 1720 down to 1715, which map to
    ''' RealTime, High, AboveNormal, Normal, BelowNormal and Idle.
    ''' </summary>
    Public Function SetProcessPriority(ByVal processId As Integer, ByVal priorityName As String) As Boolean
        Try
            Dim targetProcess As Process = Process.GetProcessById(processId)
            If priorityName = [Shared].Translate(DecryptString("", 4), 1720) Then
                targetProcess.PriorityClass = ProcessPriorityClass.RealTime
            ElseIf priorityName = [Shared].Translate(DecryptString("", 4), 1719) Then
                targetProcess.PriorityClass = ProcessPriorityClass.High
            ElseIf priorityName = [Shared].Translate(DecryptString("", 4), 1718) Then
                targetProcess.PriorityClass = ProcessPriorityClass.AboveNormal
            ElseIf priorityName = [Shared].Translate(DecryptString("", 4), 1717) Then
                targetProcess.PriorityClass = ProcessPriorityClass.Normal
            ElseIf priorityName = [Shared].Translate(DecryptString("", 4), 1716) Then
                targetProcess.PriorityClass = ProcessPriorityClass.BelowNormal
            ElseIf priorityName = [Shared].Translate(DecryptString("", 4), 1715) Then
                targetProcess.PriorityClass = ProcessPriorityClass.Idle
            End If
            ' An unmatched label leaves the priority unchanged and still returns True. An unknown
            ' id or a refused change throws, is logged and returns False.
            targetProcess.Dispose()
            Return True
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
            Return False
        End Try
    End Function

#End Region

End Module
