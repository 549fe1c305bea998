' Fills a ListView with one row per installed Windows service, reading each service's status from
' ServiceController and its start mode, image path and description from the registry.
' PopulateServices drives the work: for each service it adds the status text from GetStatusText,
' the start mode, the image path and the file's write time from GetFileDate. It then calls
' FillServiceDetails, which appends the description, company and version. Subitem order matters,
' because FillServiceDetails reads the image path back from column 3.
Imports System.ServiceProcess
Imports Microsoft.Win32
Imports Localizator

Partial Public Class FileListPopulator

    Private ReadOnly _hostObject As Object
    Private _items As Object
    Private _currentItem As Object

#Region "PRIVATE_AREA"

    Private Sub AddServiceRow(ByVal list As ListView, ByVal name As String, ByVal status As String, ByVal startType As String, ByVal path As String)
        Select Case startType
            Case ""
                startType = [Shared].Translate("Defragmentor", 2569)
            Case ""
                startType = [Shared].Translate("Defragmentor", 2570)
            Case ""
                startType = [Shared].Translate("Defragmentor", 2568)
        End Select

        ' Declaring values(4) makes five slots, so the item gets a fifth subitem whose text is set
        ' below even though values(4) is never assigned.
        Dim values(4) As String
        values(0) = name
        values(1) = status
        values(2) = startType
        values(3) = path
        Dim item As New ListViewItem(values)

        With item
            If status = [Shared].Translate("Defragmentor", 1779) Then
                .Checked = True
                .SubItems(4).Text = ""
            Else
                .SubItems(4).Text = ""
            End If
            If startType = "" Then
                .ForeColor = Color.Maroon
            Else
                .ForeColor = Color.Navy
            End If
        End With

        list.Items.Add(item)
    End Sub

    ' The time a file was last written, or "" where there is no such file
    Private Shared Function GetFileDate(ByVal path As String) As String
        If Not PathResolver.FileOrDirectoryExists(path) Then Return ""
        Return IO.File.GetLastWriteTime(path).ToString()
    End Function

    ' The service's description, kept in its key, then the company and the version of its file
    Private Shared Sub FillServiceDetails(ByVal item As ListViewItem, ByVal service As ServiceController)
        ' The key path is PathSuffixes.ServicesKey followed by the service name, so the
        ' description is read from that service's own key.
        Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(PathSuffixes.ServicesKey & service.ServiceName)
            item.SubItems.Add(CStr(key.GetValue("Description", "")))
        End Using
        ' Column 3 holds the raw image path written by PopulateServices, so this depends on the
        ' caller adding subitems in that order.
        Dim file As String = PathResolver.ResolveExecutablePath(item.SubItems(3).Text)
        ' Version data is read only when the resolved file exists; otherwise the company and
        ' version columns get empty text.
        Dim info As FileVersionInfo = If(IO.File.Exists(file), FileVersionInfo.GetVersionInfo(file), Nothing)
        item.SubItems.Add(If(info Is Nothing, "", info.CompanyName))
        item.SubItems.Add(If(info Is Nothing, "", info.FileVersion))
    End Sub

#End Region

#Region "PUBLIC_AREA"

    ''' <summary>
    ''' Процедура для загрузки утилиты управления сервисами
    ''' </summary>
    ''' <param name="list">Список в который нужно загрузить инф-цию</param>
    ''' <param name="ImageList">Лист где содержатся иконки</param>
    Public Sub PopulateServices(ByVal list As ListView, ByVal ImageList As ImageList)
        Dim services() As ServiceController = ServiceController.GetServices
        list.SmallImageList = ImageList
        ' BeginUpdate suspends redrawing while rows are cleared and added, and the matching
        ' EndUpdate at the end of the method repaints once.
        list.BeginUpdate()
        list.Items.Clear()
        ' A new icon is appended on every call, so the image list grows each time the list is
        ' repopulated.
        ImageList.Images.Add(ImageLoader.GetIcon(""))
        Try
            ' Any exception inside this loop ends the listing and shows one message, but rows
            ' already added stay in the list.
            For Each service As ServiceController In services
                Dim i As ListViewItem = list.Items.Add(service.DisplayName, 0)
                i.SubItems.Add(GetStatusText(service.Status))
                Dim startValue As String = CStr(Registry.GetValue("" & service.ServiceName, "", [Shared].Translate("Defragmentor", 1237)))
                ' Val turns the registry text into a number, and the 0.01 tolerance compares it
                ' with 2, 4 and 3; for example, "4" gives 4.0, which takes the second branch, and
                ' non-numeric text gives 0, which takes the final Else.
                If Math.Abs(Val(startValue) - 2) < 0.01 Then
                    i.SubItems.Add([Shared].Translate("Defragmentor", 1777))
                ElseIf Math.Abs(Val(startValue) - 4) < 0.01 Then
                    i.SubItems.Add([Shared].Translate("Defragmentor", 1779))
                ElseIf Math.Abs(Val(startValue) - 3) < 0.01 Then
                    i.SubItems.Add([Shared].Translate("Defragmentor", 1778))
                Else
                    i.SubItems.Add("")
                End If
                Dim imagePath As String = CStr(Registry.GetValue("" & service.ServiceName, "", [Shared].Translate("Defragmentor", 1237)))
                i.SubItems.Add(imagePath)
                i.SubItems.Add(GetFileDate(PathResolver.ResolveExecutablePath(imagePath)))
                FillServiceDetails(i, service)
                i.SubItems.Add("")
                ' This overrides the index 0 given when the row was added and points at the icon
                ' just appended; with three images already present, the new icon is index 3, and
                ' Count - 1 is 3.
                i.ImageIndex = ImageList.Images.Count - 1
            Next
        Catch ex As Exception
            MessageBox.Show([Shared].Translate("Defragmentor", 1791))
        End Try
        ' The controllers are disposed after the Try block, so they are released even when the
        ' loop was cut short by an exception.
        For Each service As ServiceController In services
            service.Dispose()
        Next
        list.EndUpdate()
    End Sub

    ''' <summary>
    ''' Maps each of the seven ServiceControllerStatus values to translated text, and returns an
    ''' empty string for any other value.
    ''' </summary>
    Public Shared Function GetStatusText(ByVal status As ServiceControllerStatus) As String
        Select Case status
            Case ServiceControllerStatus.Stopped
                Return [Shared].Translate("Defragmentor", 2570)
            Case ServiceControllerStatus.StartPending
                Return [Shared].Translate("Defragmentor", 2573)
            Case ServiceControllerStatus.StopPending
                Return [Shared].Translate("Defragmentor", 2574)
            Case ServiceControllerStatus.Running
                Return [Shared].Translate("Defragmentor", 2569)
            Case ServiceControllerStatus.ContinuePending
                Return [Shared].Translate("Defragmentor", 2571)
            Case ServiceControllerStatus.PausePending
                Return [Shared].Translate("Defragmentor", 2572)
            Case ServiceControllerStatus.Paused
                Return [Shared].Translate("Defragmentor", 2568)
        End Select
        Return ""
    End Function

#End Region

End Class
