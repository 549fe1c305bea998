' Stand-in for WMI (System.Management), which is a service of the Windows host and throws
' NotImplementedException under Mono. Only the members that src calls. It answers the classes that src
' queries from what this machine tells (/proc and the framework), an empty collection for a class that the
' machine doesn't expose, and throws for a property that a class doesn't have, as WMI does.
Imports System.Globalization
Imports System.IO

Namespace System.Management

    Public Class ConnectionOptions
        Public Property EnablePrivileges As Boolean
    End Class

    Public Class ManagementScope
        Public ReadOnly Property Path As String
        Public ReadOnly Property Options As New ConnectionOptions()

        Public Sub New()
            Me.New("\\.\root\cimv2")
        End Sub

        Public Sub New(ByVal path As String)
            Me.Path = path
        End Sub
    End Class

    Public Class ObjectQuery
        Public ReadOnly Property QueryString As String

        Public Sub New(ByVal queryString As String)
            Me.QueryString = queryString
        End Sub

        ' The class after FROM in "SELECT ... FROM class [WHERE ...]"
        Friend ReadOnly Property ClassName As String
            Get
                Dim words() As String = QueryString.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                Dim i As Integer = Array.FindIndex(words, Function(w) w.Equals("FROM", StringComparison.OrdinalIgnoreCase))
                Return If(i >= 0 AndAlso i + 1 < words.Length, words(i + 1), "")
            End Get
        End Property
    End Class

    Public Class ManagementObjectSearcher
        Private ReadOnly _query As ObjectQuery

        Public Sub New(ByVal scope As ManagementScope, ByVal query As ObjectQuery)
            _query = query
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Return New ManagementObjectCollection(Machine.Instances(_query.ClassName))
        End Function
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable

        Private ReadOnly _items As List(Of ManagementObject)

        Friend Sub New(ByVal items As List(Of ManagementObject))
            _items = items
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _items.GetEnumerator()
        End Function
    End Class

    Public Class ManagementObject
        Private ReadOnly _className As String
        Private ReadOnly _values As Dictionary(Of String, Object)

        Friend Sub New(ByVal className As String, ByVal values As Dictionary(Of String, Object))
            _className = className
            _values = New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            For Each name As String In Machine.Properties(className)
                _values(name) = If(values.ContainsKey(name), values(name), Nothing)
            Next
        End Sub

        ' A property of the class, Nothing when the machine doesn't tell it
        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                If Not _values.ContainsKey(propertyName) Then Throw New ManagementException("Not found")
                Return _values(propertyName)
            End Get
        End Property

        Public Function InvokeMethod(ByVal methodName As String, ByVal args() As Object) As Object
            ' Win32Shutdown ends no session here: it only returns success
            If _className.Equals("Win32_OperatingSystem", StringComparison.OrdinalIgnoreCase) AndAlso methodName.Equals("Win32Shutdown", StringComparison.OrdinalIgnoreCase) Then Return 0UI
            Throw New ManagementException("Method not found")
        End Function
    End Class

    Public Class ManagementClass
        Private ReadOnly _className As String
        Public Property Scope As New ManagementScope()

        Public Sub New(ByVal path As String)
            _className = path.Substring(path.LastIndexOf(":"c) + 1)
        End Sub

        Public Function GetInstances() As ManagementObjectCollection
            Return New ManagementObjectCollection(Machine.Instances(_className))
        End Function
    End Class

    Public NotInheritable Class ManagementDateTimeConverter

        ' A DMTF date "yyyymmddHHMMSS.mmmmmmsUUU" (UUU: minutes from UTC) as local time
        Public Shared Function ToDateTime(ByVal dmtfDate As String) As DateTime
            Dim utc As DateTime = DateTime.ParseExact(dmtfDate.Substring(0, 21), "yyyyMMddHHmmss.ffffff", CultureInfo.InvariantCulture)
            utc = utc.AddMinutes(-Integer.Parse(dmtfDate.Substring(21, 4), CultureInfo.InvariantCulture))
            Return DateTime.SpecifyKind(utc, DateTimeKind.Utc).ToLocalTime()
        End Function

    End Class

    Public Class ManagementException
        Inherits SystemException

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    ' The classes that src queries, with their properties, and what this machine tells of them
    Friend Module Machine

        Public Function Properties(ByVal className As String) As String()
            Select Case className.ToLowerInvariant()
                Case "win32_processor"
                    Return Split("AddressWidth Architecture Caption CurrentClockSpeed DataWidth Description DeviceID Family L2CacheSize L3CacheSize Manufacturer MaxClockSpeed Name NumberOfCores NumberOfEnabledCore NumberOfLogicalProcessors ProcessorId ProcessorType Revision Role SocketDesignation Status Stepping UpgradeMethod Version")
                Case "win32_physicalmemory"
                    Return Split("BankLabel Capacity Caption DeviceLocator FormFactor Manufacturer MemoryType PartNumber SerialNumber Speed Tag")
                Case "win32_operatingsystem"
                    Return Split("BuildNumber Caption CSName FreePhysicalMemory Name OSArchitecture TotalVisibleMemorySize Version")
                Case "win32_systemdriver"
                    Return Split("Caption Description DisplayName InstallDate Name PathName ServiceType Started StartMode State Status")
                Case Else
                    Return New String() {}
            End Select
        End Function

        Public Function Instances(ByVal className As String) As List(Of ManagementObject)
            Dim found As New List(Of ManagementObject)
            For Each values As Dictionary(Of String, Object) In Read(className.ToLowerInvariant())
                found.Add(New ManagementObject(className, values))
            Next
            Return found
        End Function

        Private Function Read(ByVal className As String) As IEnumerable(Of Dictionary(Of String, Object))
            Select Case className
                Case "win32_processor"
                    ' One instance a socket: the first block of /proc/cpuinfo for each physical id
                    Return ProcBlocks("/proc/cpuinfo").GroupBy(Function(b) Field(b, "physical id")).Select(Function(g) Processor(g.First()))
                Case "win32_physicalmemory"
                    Dim total As String = Field(ProcBlocks("/proc/meminfo").FirstOrDefault(), "MemTotal")
                    If total Is Nothing Then Exit Select
                    Return {New Dictionary(Of String, Object) From {{"Capacity", Kilobytes(total) * 1024UL}}}
                Case "win32_operatingsystem"
                    Dim memory As Dictionary(Of String, String) = ProcBlocks("/proc/meminfo").FirstOrDefault()
                    Return {New Dictionary(Of String, Object) From {
                        {"Caption", Environment.OSVersion.VersionString}, {"Name", Environment.OSVersion.VersionString},
                        {"Version", Environment.OSVersion.Version.ToString()}, {"CSName", Environment.MachineName},
                        {"OSArchitecture", If(Environment.Is64BitOperatingSystem, "64-bit", "32-bit")},
                        {"TotalVisibleMemorySize", Kilobytes(Field(memory, "MemTotal"))}, {"FreePhysicalMemory", Kilobytes(Field(memory, "MemFree"))}}}
                Case "win32_systemdriver"
                    ' The loaded kernel modules: "name size refcount users state address"
                    Return ProcLines("/proc/modules").Select(Function(l) l.Split(" "c)).Select(Function(f) New Dictionary(Of String, Object) From {
                        {"Name", f(0)}, {"DisplayName", f(0)}, {"Caption", f(0)}, {"ServiceType", "Kernel Driver"},
                        {"State", If(f.Length > 4 AndAlso f(4) = "Live", "Running", "Stopped")}, {"Started", f.Length > 4 AndAlso f(4) = "Live"}})
            End Select
            Return New Dictionary(Of String, Object)() {}
        End Function

        Private Function Processor(ByVal block As Dictionary(Of String, String)) As Dictionary(Of String, Object)
            Dim values As New Dictionary(Of String, Object) From {
                {"DeviceID", "CPU" & If(Field(block, "physical id"), "0")}, {"Name", Field(block, "model name")},
                {"Manufacturer", Field(block, "vendor_id")}, {"NumberOfLogicalProcessors", CUInt(Environment.ProcessorCount)},
                {"Architecture", If(Environment.Is64BitOperatingSystem, 9US, 0US)}, {"AddressWidth", If(Environment.Is64BitOperatingSystem, 64US, 32US)}}
            If Field(block, "cpu cores") IsNot Nothing Then
                values("NumberOfCores") = CUInt(Field(block, "cpu cores"))
                values("NumberOfEnabledCore") = CUInt(Field(block, "cpu cores"))
            End If
            If Field(block, "stepping") IsNot Nothing Then values("Stepping") = Field(block, "stepping")
            If Field(block, "cpu MHz") IsNot Nothing Then
                Dim mhz As UInteger = CUInt(Math.Round(Double.Parse(Field(block, "cpu MHz"), CultureInfo.InvariantCulture)))
                values("CurrentClockSpeed") = mhz
                values("MaxClockSpeed") = mhz
            End If
            Return values
        End Function

        ' "1234 kB" as 1234
        Private Function Kilobytes(ByVal text As String) As ULong
            Return If(text Is Nothing, 0UL, ULong.Parse(text.Split(" "c)(0), CultureInfo.InvariantCulture))
        End Function

        Private Function Field(ByVal block As Dictionary(Of String, String), ByVal name As String) As String
            Return If(block IsNot Nothing AndAlso block.ContainsKey(name), block(name), Nothing)
        End Function

        Private Function Split(ByVal names As String) As String()
            Return names.Split(" "c)
        End Function

        Private Function ProcLines(ByVal path As String) As String()
            Try
                Return File.ReadAllLines(path)
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                Return New String() {}
            End Try
        End Function

        ' The "name : value" blocks of a /proc file, separated by blank lines
        Private Function ProcBlocks(ByVal path As String) As List(Of Dictionary(Of String, String))
            Dim blocks As New List(Of Dictionary(Of String, String))
            Dim block As Dictionary(Of String, String) = Nothing
            For Each line As String In ProcLines(path)
                Dim colon As Integer = line.IndexOf(":"c)
                If colon < 0 Then
                    block = Nothing
                    Continue For
                End If
                If block Is Nothing Then
                    block = New Dictionary(Of String, String)
                    blocks.Add(block)
                End If
                block(line.Substring(0, colon).Trim()) = line.Substring(colon + 1).Trim()
            Next
            Return blocks
        End Function

    End Module

End Namespace
