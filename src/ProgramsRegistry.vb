Imports System.Runtime.InteropServices

' Tells the shell that file associations and their icons changed, so that it shows the new icons.
Friend NotInheritable Class ProgramsRegistry

    <DllImport("shell32.dll")>
    Private Shared Sub SHChangeNotify(ByVal eventId As Integer, ByVal flags As Integer, ByVal item1 As IntPtr, ByVal item2 As IntPtr)
    End Sub

    Public Shared Sub NotifyAssociationsChanged()
        ' SHCNE_ASSOCCHANGED, SHCNF_IDLIST
        SHChangeNotify(&H8000000, 0, IntPtr.Zero, IntPtr.Zero)
    End Sub

End Class
