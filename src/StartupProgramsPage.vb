Imports Interfaces

''' <summary>
''' The startup programs page: a row for each program that starts with Windows, sorted by name, in pages
''' </summary>
Public Class StartupProgramsPage
    Inherits SlidingLabelPanel
    Implements IToggleable

    Public ReadOnly List As New PagedListControl With {.Dock = DockStyle.Fill, .Spacing = 2}
    Public ReadOnly ReportButton As New Button With {.Text = "Baseline report", .AutoSize = True, .Dock = DockStyle.Bottom}
    Private _active As Boolean

    Public Sub New()
        Title = "Startup programs"
        Padding = New Padding(0, HeaderHeight + 2, 0, 0)
        Controls.Add(List)
        Controls.Add(ReportButton)
        AddHandler ReportButton.Click, AddressOf OnReportClicked
    End Sub

    ''' <summary>
    ''' Scans the startup places again (a new scanner reads the baseline report again) and shows a row for each entry
    ''' </summary>
    Public Sub RefreshList()
        Dim scanner As New FileScanner()
        scanner.RefreshAll()
        Dim rows As New List(Of FileEntryPanel)
        For i As Integer = 0 To scanner._items.Count - 1
            Dim item As ListViewItem = scanner._items(i)
            Dim row As New FileEntryPanel With {.Item = item, .ActionHandler = scanner, .BackColor = item.BackColor, .ForeColor = item.ForeColor}
            row.SetDisplay(item.Text, item.Checked, item.SubItems(1).Text, item.SubItems(4).Text, item.SubItems(2).Text, item.SubItems(3).Text, scanner._icons(i), item.SubItems(5).Text)
            row.SelectCheckBox.Tweaker = New StartupEntryTweaker(row)
            AddHandler row.RefreshRequested, Sub() RefreshList()
            rows.Add(row)
        Next
        rows.Sort(New InvariantNameComparer())
        List.AddItems(rows.ToArray())
    End Sub

    Private Sub OnReportClicked(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim scanner As New FileScanner()
            scanner.WriteReport()
            RefreshList()
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
    End Sub

    Private Function IsActive() As Boolean Implements IToggleable.IsActive
        Return _active
    End Function

    Private Sub SetActive(ByVal value As Boolean) Implements IToggleable.SetActive
        _active = value
    End Sub

    Private Sub Activate() Implements IToggleable.Apply
        RefreshList()
    End Sub

End Class
