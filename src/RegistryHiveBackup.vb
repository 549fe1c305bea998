' Saves a registry key to a file and later schedules that file to replace the key's data, through
' advapi32 calls. The constructor records the paths, maps the target through DosDeviceScanner when
' one is given, reads the target file's length and derives a hive name from the source path.
' CreateBackup opens the key through GetKeyHandle, writes it with RegSaveKey and sets isPopulated.
' SaveHive and DeleteBackup act only while that flag is set, and each clears it. The open key
' handle stays in keyHandle until Finalize closes it.
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports System.IO
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.ComponentModel

Public Class RegistryHiveBackup
    REM ==========================================================================================================
    REM EXTERNAL FUNCTIONS
    REM ==========================================================================================================
    <DllImport("advapi32.dll", EntryPoint:="RegCloseKey")> Public Shared Function RegCloseKey(ByVal hKey As Integer) As Integer
    End Function

    ''' <summary>
    ''' hKey is UInteger so that predefined root values above Int32.MaxValue, such as
    ''' &amp;H80000002, can be passed without overflow.
    ''' </summary>
    <DllImport("advapi32.dll", EntryPoint:="RegOpenKey")> Public Shared Function RegOpenKey(ByVal hKey As UInteger, ByVal subKey As String, ByRef result As Integer) As Integer
    End Function

    <DllImport("advapi32.dll", EntryPoint:="RegReplaceKey")> Public Shared Function RegReplaceKey(ByVal hKey As Integer, ByVal subKey As String, ByVal newFile As String, ByVal oldFile As String) As Integer
    End Function

    <DllImport("advapi32.dll", EntryPoint:="RegSaveKey")> Public Shared Function RegSaveKey(ByVal hKey As Integer, ByVal fileName As String, ByVal securityAttributes As Integer) As Integer
    End Function

    REM ==========================================================================================================
    REM OWN FIELDS
    REM ==========================================================================================================
    Private keyHandle As Integer

    Public _pathMapper As DosDeviceScanner
    Public _sourcePath As String
    ''' <summary>
    ''' Length of the saved backup in bytes, raised to at least 1024, and 0 after a failed save.
    ''' </summary>
    Public _backupSize As Long
    ''' <summary>
    ''' Taken once in the constructor, after path mapping.
    ''' </summary>
    Public _fileSize As Long
    Public _targetPath As String
    ''' <summary>
    ''' Target path plus a fixed suffix, set by CreateBackup.
    ''' </summary>
    Public _backupFile As String
    ''' <summary>
    ''' Keeps the placeholder text unless the source path starts with the recognised prefix.
    ''' </summary>
    Public _hiveName As String

    ''' <summary>
    ''' True only between a successful RegSaveKey and the next SaveHive or DeleteBackup.
    ''' </summary>
    Private isPopulated As Boolean = False

    REM ==========================================================================================================
    REM CONSTRUCTOR
    REM ==========================================================================================================
    Public Sub New(ByVal sourcePath As String, ByVal targetPath As String, ByVal pathMapper As DosDeviceScanner)
        Dim stringForSubstring As String
        Dim fileInfo As FileInfo
        Dim key As Integer = 6
        Try
            Me._pathMapper = pathMapper
            Me._sourcePath = sourcePath
            Me._targetPath = targetPath
            Me._hiveName = "<preBackup - filesystem>"
            ' The source path must be strictly longer than the prefix, so at least one character
            ' remains to build a name from.
            If Me._sourcePath.Length > Module1.DecryptString("", key).Length AndAlso Me._sourcePath.Substring(0, Module1.DecryptString("", key).Length) = Module1.DecryptString("", key) Then
                stringForSubstring = Me._sourcePath.Substring(Module1.DecryptString("", key).Length, Me._sourcePath.Length - Module1.DecryptString("", key).Length)
                Me._hiveName = Me.NormalizeToName(stringForSubstring)
            End If
            ' The file length is read from the mapped path. A missing file makes FileInfo.Length
            ' throw, and the exception is logged and rethrown, so construction fails.
            If Me._pathMapper IsNot Nothing Then Me._targetPath = Me._pathMapper.ResolvePath(Me._targetPath)
            fileInfo = New FileInfo(Me._targetPath)
            Me._fileSize = fileInfo.Length
        Catch exception As Exception
            ErrorLogger.LogException(exception)
            Throw
        End Try
    End Sub

    REM ==========================================================================================================
    REM METHODS
    REM ==========================================================================================================
    Public Sub SaveHive()
        Dim errorCode As Integer = 0
        Dim key As Integer = 12
        If Not Me.isPopulated Then
            Return
        End If
        Try
            ' A failed delete is only logged, and the replace is still attempted.
            File.Delete(Me._targetPath & Module1.DecryptString("", key))
        Catch exception As Exception
            ErrorLogger.LogException(exception)
        End Try
        ' Nothing as the subkey targets the open key itself. The system loads the backup file as
        ' that key's data at the next start and keeps the current data under the old-file path.
        errorCode = RegReplaceKey(Me.keyHandle, Nothing, Me._backupFile, Me._targetPath & Module1.DecryptString("", key))
        If errorCode <> 0 Then
            ' The Win32 code becomes its system message, and isPopulated stays True, so the call
            ' can be repeated.
            Throw New Exception(New Win32Exception(errorCode).Message)
        End If
        Me.isPopulated = False
    End Sub

    REM ==========================================================================================================
    Public Sub DeleteBackup()
        ' Does nothing without a saved backup, so repeated calls are harmless.
        If Me.isPopulated Then
            File.Delete(Me._backupFile)
            Me.isPopulated = False
        End If
    End Sub

    REM ==========================================================================================================
    Protected Overrides Sub Finalize()
        Try
            ' Runs on the finalizer thread, so the handle is released only when the object is
            ' collected.
            If Me.keyHandle <> 0 Then
                RegCloseKey(Me.keyHandle)
            End If
        Finally
            MyBase.Finalize()
        End Try
    End Sub

    REM ==========================================================================================================
    Private Function NormalizeToName(ByVal name As String) As String
        Dim tempValue As String = Nothing
        Dim key As Integer = 19
        ' Empty input, or input equal to the string DecryptString returns for this key, maps
        ' straight to that string. Otherwise a trailing copy of it is stripped before normalizing.
        If name.Length <= 0 Then
            Return Module1.DecryptString("", key)
        End If
        If name = Module1.DecryptString("", key) Then
            Return Module1.DecryptString("", key)
        End If
        If name.Substring(name.Length - Module1.DecryptString("", key).Length, Module1.DecryptString("", key).Length) = Module1.DecryptString("", key) Then
            name = name.Substring(0, name.Length - Module1.DecryptString("", key).Length)
        End If
        Try
            ' If NormalizeString throws or returns empty, the same fallback string is used
            ' instead.
            tempValue = ValueConverter.NormalizeString(name)
        Catch exception As Exception
            ErrorLogger.LogException(exception)
            tempValue = Module1.DecryptString("", key)
        End Try
        If tempValue.Length = 0 Then
            Return Module1.DecryptString("", key)
        End If
        Return tempValue
    End Function

    REM ==========================================================================================================
    Private Function GetKeyHandle() As Integer
        Dim subKey As String
        Dim resultKeyHandle As Integer
        Dim key As Integer = 9
        resultKeyHandle = 0
        If Me._sourcePath.Length > Module1.DecryptString("", key).Length AndAlso Me._sourcePath.Substring(0, Module1.DecryptString("", key).Length) = Module1.DecryptString("", key) Then
            subKey = Me._sourcePath.Substring(Module1.DecryptString("", key).Length, Me._sourcePath.Length - Module1.DecryptString("", key).Length)
            ' A zero handle after this call is read by CreateBackup as no key to save.
            RegOpenKey(&H80000002UI, subKey, resultKeyHandle)
            Return resultKeyHandle
        End If
        If Me._sourcePath.Length > Module1.DecryptString("", key).Length AndAlso Me._sourcePath.Substring(0, Module1.DecryptString("", key).Length) = Module1.DecryptString("", key) Then
            subKey = Me._sourcePath.Substring(Module1.DecryptString("", key).Length, Me._sourcePath.Length - Module1.DecryptString("", key).Length)
            RegOpenKey(&H80000003UI, subKey, resultKeyHandle)
            Return resultKeyHandle
        End If
        ' A path matching no prefix yields 0, so CreateBackup saves nothing.
        Return 0
    End Function

    REM ==========================================================================================================
    Public Sub CreateBackup()
        Dim tempHandle As Integer
        Dim key As Integer = 4
        tempHandle = Me.GetKeyHandle()
        If tempHandle = 0 Then
            Return
        End If
        ' Stored before the save, so Finalize closes the handle even if RegSaveKey fails.
        Me.keyHandle = tempHandle
        Me._backupFile = Me._targetPath & Module1.DecryptString("", key)
        ' RegSaveKey fails when the destination file already exists, so any earlier backup is
        ' removed first.
        File.Delete(Me._backupFile)
        ' Zero is ERROR_SUCCESS, and only then is the backup marked present.
        If RegSaveKey(tempHandle, Me._backupFile, 0) = 0 Then
            Me.isPopulated = True
        Else
            Me._backupSize = 0
            Return
        End If
        Me._backupSize = New FileInfo(Me._backupFile).Length
        ' For example, a 300-byte save reports 1024 and a 5000-byte save reports 5000.
        If Me._backupSize < 1024L Then
            Me._backupSize = 1024L
        End If
    End Sub
End Class
