Imports System.Runtime.InteropServices

' After a change of the user's folders: the shell and every registered settings editor show it.
Friend Module RefreshHelper

    <DllImport("shell32.dll")>
    Private Sub SHChangeNotify(ByVal eventId As Integer, ByVal flags As Integer, ByVal item1 As IntPtr, ByVal item2 As IntPtr)
    End Sub

    Public Sub RefreshAll()
        For Each item As Interfaces.IRestorable In RestorableRegistry.Restorables
            item.RefreshValue()
        Next
        Try
            ' SHCNE_ASSOCCHANGED, SHCNF_IDLIST
            SHChangeNotify(&H8000000, 0, IntPtr.Zero, IntPtr.Zero)
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try
    End Sub

End Module
