' Turns a raw command or path string into a path that exists on disk, and returns an empty string
' when none can be found. ResolveExecutablePath drives the flow. It normalises the text and tests
' it directly. It then either hands the text to CheckDLLs, which pulls a file name out of a
' command line, or falls back to SearchPathVariable, which tries each semicolon-separated folder
' of an environment variable. FileOrDirectoryExists is the existence test at each stage. The
' module field lastExtension is overwritten on every call that reaches it, so all callers share
' it.
Imports System.Text.RegularExpressions

Module PathResolver

    ''' <summary>
    ''' Matches the first run of word characters after a dot, or a bare dot. Because Regex.Match
    ''' returns only the first hit, "a.b.exe" yields "b", not "exe".
    ''' </summary>
    Private extensionPattern As String = "((?<=\.)[\w]+|\.)"
    ''' <summary>
    ''' Written only in the last branch of ResolveExecutablePath and read straight after; being
    ''' module-level, it is shared between calls.
    ''' </summary>
    Private lastExtension As String

    ''' <summary>
    ''' Returns an existing path, a path accepted for its extension, or an empty string; an empty
    ''' input skips everything and returns "".
    ''' </summary>
    Public Function ResolveExecutablePath(ByVal path As String) As String
        If path <> "" Then
            If InStr(path, DecryptString("", 3)) > 0 Then
                path = Environment.ExpandEnvironmentVariables(path)
            End If
            If InStr(path, DecryptString("", 3)) > 0 Then
                path = path.Replace(DecryptString("", 3), DecryptString("", 3))
            End If
            If path.EndsWith(DecryptString("", 3)) Then
                ' Drops only the final character.
                path = path.Remove(path.Length - 1, 1)
            End If
            path = DeAliasSysPath(path)
            ' A path that already exists is returned without further parsing, already lowercased
            ' by DeAliasSysPath.
            If FileOrDirectoryExists(path) Then
                Return path
            End If
            ' Any exception in this branch is swallowed, and the checks below then run on the
            ' current value of path, which CheckDLLs may already have replaced.
            Try
                If InStr(path.ToLower, DecryptString("", 3)) > 0 Then
                    path = CheckDLLs(path)
                    If path = "" Then
                        Return path
                    ElseIf Trim(Regex.Match(path, extensionPattern).ToString) <> "" Then
                        Return path
                    Else
                        Return SearchPathVariable(path)
                    End If
                End If
            Catch
            End Try
            ' Anything of three characters or fewer is rejected, e.g. "ab" or "x.y".
            If path.Length <= 3 Then
                Return ""
            End If
            If path.EndsWith(DecryptString("", 3)) Then
                If Not Regex.IsMatch(path, "(.+?|.+?;)") Then
                    Return ""
                End If
                If path.EndsWith(DecryptString("", 3)) Then
                    ' Keeps only the text before the first semicolon; with no semicolon, the whole
                    ' path is returned.
                    path = path.Split(";"c)(0)
                    Return path
                ElseIf IO.Path.HasExtension(path) Then
                    Return ""
                End If
                path = path.Split(";"c)(0)
                Return path
            Else
                lastExtension = Trim(Regex.Match(path, extensionPattern).ToString)
                ' Only extensions longer than three characters are returned as is: "foo.config"
                ' gives "config" (6 characters), while "app.exe" gives "exe" (3) and goes to the
                ' folder search.
                If lastExtension <> "" AndAlso lastExtension.Length > 3 Then
                    Return path
                End If
                Return SearchPathVariable(path)
            End If
        End If
        Return ""
    End Function

    Private Function DeAliasSysPath(ByVal path As String) As String
        If path = "" Then
            Return ""
        End If
        ' Lowercasing happens whether or not a replacement follows, so callers always get a
        ' lowercase path back.
        path = path.ToLower
        If InStr(path, Environment.SystemDirectory.ToLower & DecryptString("", 15)) > 0 AndAlso InStr(path, Environment.SystemDirectory.ToLower & DecryptString("", 15)) = 0 Then
            path = path.ToLower.Replace(Environment.SystemDirectory.ToLower & DecryptString("", 15), Environment.SystemDirectory.ToLower & DecryptString("", 15))
        End If
        Return path
    End Function

    ''' <summary>
    ''' Pulls a file name out of a command line that begins with one of the recognised prefixes; any
    ''' other text yields "".
    ''' </summary>
    Private Function CheckDLLs(ByVal path As String) As String
        Dim part As String
        Try
            If path <> "" Then
                path = path.ToLower
                If InStr(path, DecryptString("", 3)) = 0 AndAlso path.StartsWith(DecryptString("", 3)) AndAlso path <> DecryptString("", 3) Then
                    ' Regex.Split treats the marker as a regular expression, and index 1 is the
                    ' text after its first match; if there is no match, indexing throws, and the
                    ' Catch returns "".
                    path = Trim(Regex.Split(path, DecryptString("", 3))(1))
                ElseIf path.StartsWith(DecryptString("", 3)) AndAlso path <> DecryptString("", 3) Then
                    path = Trim(Regex.Split(path, DecryptString("", 3))(1))
                ElseIf path.StartsWith(DecryptString("", 3)) AndAlso path <> DecryptString("", 3) Then
                    path = path.Replace(DecryptString("", 3), "")
                    path = Trim(Regex.Split(path, DecryptString("", 3))(1))
                ElseIf path.StartsWith(Environment.SystemDirectory.ToLower & DecryptString("", 3)) AndAlso path <> Environment.SystemDirectory.ToLower & DecryptString("", 3) Then
                    path = Trim(Regex.Split(path, DecryptString("", 3))(1))
                ElseIf path.StartsWith(Environment.SystemDirectory.Remove(0, 1).ToLower & DecryptString("", 3)) AndAlso path <> Environment.SystemDirectory.Remove(0, 1).ToLower & DecryptString("", 3) Then
                    path = Trim(Regex.Split(path, DecryptString("", 3))(1))
                ElseIf path.StartsWith(DecryptString("", 3) & Environment.SystemDirectory.ToLower & DecryptString("", 3)) AndAlso path <> DecryptString("", 3) & Environment.SystemDirectory.ToLower & DecryptString("", 3) Then
                    path = path.Replace(DecryptString("", 3), "")
                    path = Trim(Regex.Split(path, DecryptString("", 3))(1))
                ElseIf path.StartsWith(DecryptString("", 3) & Environment.SystemDirectory.Remove(0, 1).ToLower & DecryptString("", 3)) AndAlso path <> DecryptString("", 3) & Environment.SystemDirectory.Remove(0, 1).ToLower & DecryptString("", 3) Then
                    path = path.Replace(DecryptString("", 3), "")
                    path = Trim(Regex.Split(path, DecryptString("", 3))(1))
                Else
                    Return ""
                End If
                ' Arguments after the first comma are dropped, so "file, entry" leaves "file".
                part = Trim(path.Split(","c)(0))
                If part.StartsWith(DecryptString("", 3)) AndAlso part.EndsWith(DecryptString("", 3)) Then
                    ' A quoted name keeps only the text between the first pair of double quotes.
                    part = part.Split(""""c)(1)
                End If
                If part.StartsWith(DecryptString("", 3)) Then
                    ' getDrive()(0) is the first character of the system directory's grandparent:
                    ' "C:\Windows\System32" gives "C:\Windows", then "C:\", then "C".
                    part = getDrive()(0) & part
                End If
                If InStr(part, DecryptString("", 3)) = 0 Then
                    part &= DecryptString("", 3)
                End If
                Return part
            End If
        Catch
        End Try
        Return ""
    End Function

    Public Function SearchPathVariable(ByVal path As String) As String
        Dim pathVariable As String = ""
        ' The key comparison ignores case, and the loop never exits early, so if several keys
        ' match, the last one enumerated wins.
        For Each entry As DictionaryEntry In Environment.GetEnvironmentVariables()
            If entry.Key.ToString.ToLower = DecryptString("", 7) Then
                pathVariable = CStr(entry.Value)
            End If
        Next
        Dim folder As String
        Dim candidate As String
        ' An unset variable leaves one empty folder, so the name is tried with only the separator
        ' in front of it.
        Dim folders() As String = pathVariable.Split(";"c)
        Dim cnt As Integer = 0
        While cnt < folders.Length
            folder = folders(cnt)
            If folder.EndsWith(DecryptString("", 7)) Then
                candidate = folder & path
            Else
                candidate = folder & DecryptString("", 7) & path
            End If
            ' The first folder in list order that holds the name wins.
            If FileOrDirectoryExists(candidate) Then
                Return candidate
            End If
            cnt += 1
        End While
        Return ""
    End Function

    Private Function getDrive() As String
        ' Throws if the system directory has fewer than two parent levels; its caller, CheckDLLs,
        ' catches that.
        Return IO.Directory.GetParent(IO.Directory.GetParent(Environment.SystemDirectory).ToString).ToString
    End Function

    Public Function FileOrDirectoryExists(ByVal path As String) As Boolean
        ' Any exception is reported as False instead of being thrown.
        Try
            If IO.File.Exists(path) Then
                Return True
            ElseIf IO.Directory.Exists(path) Then
                Return True
            Else
                Return False
            End If
        Catch
            Return False
        End Try
    End Function

End Module
