' Orders FileEntryPanel items by ItemName with an invariant-culture, case-sensitive comparison, so
' the order is the same under any user locale; pass it to any sort that takes an IComparer(Of
' FileEntryPanel).
Imports Interfaces
Imports Localizator
Imports System.IO
Imports System.Collections.Generic
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils.Controls
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars

Friend Class InvariantNameComparer
    Implements System.Collections.Generic.IComparer(Of FileEntryPanel)

    REM ==========================================================================================================
    Public Function Compare(ByVal x As FileEntryPanel, ByVal y As FileEntryPanel) As Integer Implements System.Collections.Generic.IComparer(Of FileEntryPanel).Compare
        ' False selects case-sensitive comparison, a fresh comparer is built on each call, and a
        ' Nothing x or y fails when ItemName is read.
        Return System.StringComparer.Create(System.Globalization.CultureInfo.InvariantCulture, False).Compare(x.ItemName, y.ItemName)
    End Function

    REM ==========================================================================================================
    Public Sub New()
    End Sub
End Class
