' Turns a raw path or command-line string into a file-system path. ResolvePath expands environment
' variables and trims the input. It hands command-style strings to ExtractCommandTarget and
' otherwise takes the first match of the shared _pathPattern. When nothing usable is found,
' FindInEnvironmentPaths joins the text with each folder of a semicolon-separated environment
' variable and returns the first candidate that PathExists confirms. Exceptions inside
' ExtractCommandTarget and PathExists are caught and give an empty or False result.
Imports System.Text.RegularExpressions

Friend NotInheritable Class PathResolver2

    Private Shared _pathPattern As String = ""
    ''' <summary>
    ''' Holds the last _pathPattern match from ResolvePath; being Shared, it is overwritten by every
    ''' call that reaches that step.
    ''' </summary>
    Private Shared _lastMatch As String

#Region "Solve"

    ''' <summary>
    ''' Lowercases the input, keeps only the text after one of several recognised prefixes, some
    ''' built from the system directory, then cuts it to its first comma-separated field. An
    ''' unrecognised prefix returns an empty string, and an exception, such as a split giving fewer
    ''' than two pieces, is caught and also returns an empty string.
    ''' </summary>
    Private Shared Function ExtractCommandTarget(ByVal str As String) As String
        Dim value As String
        Try
            If str <> "" Then
                str = str.ToLower()

                If InStr(str, "") = 0 AndAlso str.StartsWith("") AndAlso str <> "" Then
                    str = Trim(Regex.Split(str, "")(1))
                ElseIf str.StartsWith("") AndAlso str <> "" Then
                    str = Trim(Regex.Split(str, "")(1))
                ElseIf str.StartsWith("") AndAlso str <> "" Then
                    str = str.Replace("", "")
                    str = Trim(Regex.Split(str, "")(1))
                ElseIf str.StartsWith(Environment.SystemDirectory.ToLower() & "") AndAlso str <> Environment.SystemDirectory.ToLower() & "" Then
                    str = Trim(Regex.Split(str, "")(1))
                ElseIf str.StartsWith(Environment.SystemDirectory.Remove(0, 1).ToLower() & "") AndAlso str <> Environment.SystemDirectory.Remove(0, 1).ToLower() & "" Then
                    str = Trim(Regex.Split(str, "")(1))
                ElseIf str.StartsWith("" & Environment.SystemDirectory.ToLower() & "") AndAlso str <> "" & Environment.SystemDirectory.ToLower() & "" Then
                    str = str.Replace("", "")
                    str = Trim(Regex.Split(str, "")(1))
                ElseIf str.StartsWith("" & Environment.SystemDirectory.Remove(0, 1).ToLower() & "") AndAlso str <> "" & Environment.SystemDirectory.Remove(0, 1).ToLower() & "" Then
                    str = str.Replace("", "")
                    str = Trim(Regex.Split(str, "")(1))
                Else
                    Return ""
                End If

                ' Keeps the trimmed text before the first comma.
                value = Trim(str.Split(","c)(0))

                If value.StartsWith("") AndAlso value.EndsWith("") Then
                    ' Takes the text between the first two double quotes, so "a b" x gives a b.
                    value = value.Split(Chr(34))(1)
                End If

                If value.StartsWith("") Then
                    ' getSystemRoot()(0) is the drive letter of the system root, e.g. C from C:\.
                    value = getSystemRoot()(0) & value
                End If

                If InStr(value, "") = 0 Then
                    value &= ""
                End If

                Return value
            End If
        Catch
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Returns True when a file or directory exists at value; any exception gives False.
    ''' </summary>
    Public Shared Function PathExists(ByVal value As String) As Boolean
        Try
            If System.IO.File.Exists(value) OrElse System.IO.Directory.Exists(value) Then
                Return True
            Else
                Return False
            End If
        Catch
            Return False
        End Try
    End Function

    Public Shared Function FindInEnvironmentPaths(ByVal fileName As String) As String
        Dim value As String = ""

        ' Scans every environment variable; if several keys match after lowercasing, the last one
        ' seen wins.
        For Each i As DictionaryEntry In Environment.GetEnvironmentVariables()
            If i.Key.ToString.ToLower = "" Then
                value = CStr(i.Value)
            End If
        Next

        ' Returns the first folder-plus-name candidate that exists, in the variable's own order,
        ' or an empty string.
        For Each folder As String In value.Split(";"c)
            Dim candidate As String
            If folder.EndsWith("") Then
                candidate = folder & fileName
            Else
                candidate = folder & "" & fileName
            End If

            If PathExists(candidate) Then
                Return candidate
            End If
        Next

        Return ""
    End Function

    Private Shared Function getSystemRoot() As String
        ' Parent of the parent of the system directory, e.g. C:\Windows\System32 gives C:\Windows
        ' and then C:\.
        Return System.IO.Directory.GetParent(System.IO.Directory.GetParent(Environment.SystemDirectory).ToString).ToString
    End Function

#End Region

    Public Shared Function ResolvePath(ByVal value As String) As String
        If value = "" Then Return ""

        ' Expansion runs before every test, so variables inside the input take part in all checks
        ' below.
        value = Trim(Environment.ExpandEnvironmentVariables(value))

        If InStr(value, "") > 0 Then
            value = value.Replace("", "")
        End If

        If value.EndsWith("") Then
            value = value.Remove(value.Length - 1, 1)
        End If

        Try
            ' Command-style input goes to ExtractCommandTarget; a result without a _pathPattern
            ' match is searched for in the environment folders. Only this block is guarded, so an
            ' exception here falls through to the steps below with value as it then stands.
            If InStr(value.ToLower(), "") > 0 Then
                value = ExtractCommandTarget(value)
                If value = "" Then
                    Return value
                ElseIf Trim(Regex.Match(value, _pathPattern).ToString) = "" Then
                    Return FindInEnvironmentPaths(value)
                Else
                    Return value
                End If
            End If
        Catch
        End Try

        If value.EndsWith("") Then
            If Not Regex.IsMatch(value, "") Then Return ""
            If Not value.EndsWith("") AndAlso System.IO.Path.HasExtension(value) Then Return ""
            ' Keeps only the part before the first semicolon.
            value = value.Split(";"c)(0)
            Return value
        End If

        _lastMatch = Trim(Regex.Match(value, _pathPattern).ToString)

        ' A match of three characters or fewer, such as a drive root like C:\, counts as no match
        ' and triggers the environment-folder search.
        If _lastMatch = "" OrElse _lastMatch.Length <= 3 Then
            Return FindInEnvironmentPaths(value)
        End If

        Return _lastMatch
    End Function

End Class
