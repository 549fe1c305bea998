Option Compare Text
Imports System.IO
Imports Interfaces
Imports Microsoft.Win32

Namespace RecentCleaner

    ''' <summary>
    ''' Clears a list of recently used items: the registry values and subkeys under the current user
    ''' ("key\name pattern") and the entries of folders ("folder\name pattern") whose names fit the pattern
    ''' </summary>
    Public MustInherit Class RecentListCleaner
        Implements IProgramsLauncher

        Private ReadOnly _name As String
        Private ReadOnly _description As String
        Private ReadOnly _keys As String()

        Protected Sub New(ByVal name As String, ByVal description As String, ByVal ParamArray keys As String())
            _name = name
            _description = description
            _keys = keys
        End Sub

        Public ReadOnly Property Name() As String Implements IProgramsLauncher.Name
            Get
                Return [Shared].Translate(_name, 0)
            End Get
        End Property

        Public ReadOnly Property Description() As String Implements IProgramsLauncher.Description
            Get
                Return [Shared].Translate(_description, 0)
            End Get
        End Property

        ''' <summary>
        ''' The folders to clear, each with the name pattern of its entries
        ''' </summary>
        Protected Overridable Function Folders() As IEnumerable(Of String)
            Return New String() {}
        End Function

        ''' <summary>
        ''' A folder of the shell, as Explorer records it for the current user
        ''' </summary>
        Protected Shared Function ShellFolder(ByVal name As String) As String
            Return If(CStr(Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", name, "")), "")
        End Function

        Public Sub Launch() Implements IProgramsLauncher.Launch
            For Each place As String In _keys
                Dim pattern As String = place.Substring(place.LastIndexOf("\"c) + 1)
                Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(place.Substring(0, place.LastIndexOf("\"c)), True)
                    If key Is Nothing Then Continue For
                    For Each valueName As String In key.GetValueNames().Where(Function(n) n Like pattern)
                        key.DeleteValue(valueName)
                    Next
                    For Each subKeyName As String In key.GetSubKeyNames().Where(Function(n) n Like pattern)
                        key.DeleteSubKeyTree(subKeyName)
                    Next
                End Using
            Next
            For Each place As String In Folders()
                Dim folder As String = Path.GetDirectoryName(place)
                If Not Directory.Exists(folder) Then Continue For
                For Each entry As String In Directory.GetFileSystemEntries(folder).Where(Function(e) Path.GetFileName(e) Like Path.GetFileName(place))
                    Try
                        If Directory.Exists(entry) Then Directory.Delete(entry, True) Else File.Delete(entry)
                    Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                        ErrorLogger.Log(entry, ex)
                    End Try
                Next
            Next
        End Sub

    End Class

    Public Class CleanRealPlayerFileMenu
        Inherits RecentListCleaner
        Public Sub New()
            MyBase.New("RealPlayer recent clips", "Clears the list of recent clips in RealPlayer's File menu", "Software\RealNetworks\RealPlayer\6.0\Preferences\MostRecentClips*")
        End Sub
    End Class

    Public Class CleanRecentDocumentList
        Inherits RecentListCleaner
        Public Sub New()
            MyBase.New("Recent documents", "Clears the Recent Documents list of the Start menu", "Software\Microsoft\Windows\CurrentVersion\Explorer\RecentDocs\*")
        End Sub
        Protected Overrides Function Folders() As IEnumerable(Of String)
            Return {Path.Combine(ShellFolder("Recent"), "*.lnk")}
        End Function
    End Class

    Public Class CleanTempFileMenu
        Inherits RecentListCleaner
        Public Sub New()
            MyBase.New("Temporary files", "Deletes the files in the temporary files folder")
        End Sub
        Protected Overrides Function Folders() As IEnumerable(Of String)
            Return {Path.Combine(If(Environment.GetEnvironmentVariable("TEMP"), Path.GetTempPath()), "*")}
        End Function
    End Class

    Public Class CleanWinZipFileMenu
        Inherits RecentListCleaner
        Public Sub New()
            MyBase.New("WinZip recent archives", "Clears the list of recent archives in WinZip's File menu", "Software\Nico Mak Computing\WinZip\filemenu\filemenu*")
        End Sub
    End Class

    Public Class CleanRecycleBin
        Inherits RecentListCleaner
        Public Sub New()
            MyBase.New("Recycle Bin", "Empties the Recycle Bin of every drive")
        End Sub
        Protected Overrides Function Folders() As IEnumerable(Of String)
            Return Directory.GetLogicalDrives().SelectMany(Function(drive) {"$Recycle.Bin", "RECYCLER", "RECYCLED"}.Select(Function(bin) Path.Combine(drive, bin, "*")))
        End Function
    End Class

    Public Class CleanDAFileMenu
        Inherits RecentListCleaner
        Public Sub New()
            MyBase.New("Open and Save dialog history", "Clears the recent files and folders of the Open and Save As dialogs", "Software\Microsoft\Windows\CurrentVersion\Explorer\ComDlg32\*MRU")
        End Sub
    End Class

    Public Class CleanIEWebAddresses
        Inherits RecentListCleaner
        Public Sub New()
            MyBase.New("Internet Explorer addresses", "Clears the web addresses typed in Internet Explorer's address bar", "Software\Microsoft\Internet Explorer\TypedURLs\url*")
        End Sub
    End Class

    Public Class CleanMPFileMenu
        Inherits RecentListCleaner
        Public Sub New()
            MyBase.New("Media Player recent files", "Clears the recent files and addresses of Windows Media Player", "Software\Microsoft\MediaPlayer\Player\RecentFileList\File*", "Software\Microsoft\MediaPlayer\Player\RecentURLList\URL*")
        End Sub
    End Class

    Public Class CleanRunMenuItems
        Inherits RecentListCleaner
        Public Sub New()
            MyBase.New("Run menu history", "Clears the commands typed in the Run box of the Start menu", "Software\Microsoft\Windows\CurrentVersion\Explorer\RunMRU\*")
        End Sub
    End Class

    Public Class CleanWinZipSendTo
        Inherits RecentListCleaner
        Public Sub New()
            MyBase.New("WinZip Send To items", "Removes WinZip's items from the Send To menu")
        End Sub
        Protected Overrides Function Folders() As IEnumerable(Of String)
            Return {Path.Combine(ShellFolder("SendTo"), "*WinZip*")}
        End Function
    End Class

    Public Class CleanWordPadFileMenu
        Inherits RecentListCleaner
        Public Sub New()
            MyBase.New("WordPad recent files", "Clears the list of recent files in WordPad's File menu", "Software\Microsoft\Windows\CurrentVersion\Applets\Wordpad\Recent File List\File*")
        End Sub
    End Class

End Namespace
