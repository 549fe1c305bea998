' Stand-in for the outside hardware-information library (see DataSource.vb): a processor package, its cores
' and its caches, as /proc/cpuinfo and /sys/devices/system/cpu tell them.
Imports System.Globalization
Imports System.IO

Namespace HardwareInfo

    Public Enum RecordKind
        Other
        Intel
        Amd
    End Enum

    Public Enum ItemState
        Other
        Data
        Instruction
        Unified
    End Enum

    ''' <summary>
    ''' What the chart draws: a column a core, with its clock against a threshold, and its temperature
    ''' </summary>
    Public MustInherit Class ChartSource
        Public MustOverride Function GetCores() As CoreItem()
        Public MustOverride Function GetThreshold() As Integer
    End Class

    ''' <summary>
    ''' One processor package
    ''' </summary>
    Public Class ProcessorRecord
        Inherits ChartSource

        Private ReadOnly _info As Dictionary(Of String, String)
        Private ReadOnly _threads As Integer
        Private ReadOnly _cores As CoreItem()
        Private ReadOnly _caches As LineItem()
        Private ReadOnly _threshold As Integer

        ' The package's logical processors, as /proc/cpuinfo lists them
        Friend Sub New(ByVal logical As List(Of Dictionary(Of String, String)))
            _info = logical(0)
            _threads = logical.Count
            _cores = logical.GroupBy(Function(p) Field(p, "core id")).Select(Function(g) New CoreItem(Field(g.First(), "processor"))).ToArray()
            _caches = LineItem.Read(Field(_info, "processor"), _threads)
            Update(logical, Celsius())
            ' The nominal clock where the machine tells it, else the first clock read
            Dim baseKhz As Long = Number(ReadText("/sys/devices/system/cpu/cpu" & Field(_info, "processor") & "/cpufreq/base_frequency"))
            _threshold = If(baseKhz > 0, CInt(baseKhz \ 1000), CInt(_cores(0).GetActivity()))
        End Sub

        Friend Sub Update(ByVal logical As List(Of Dictionary(Of String, String)), ByVal celsius As Single?)
            For Each core As CoreItem In _cores
                Dim block As Dictionary(Of String, String) = logical.FirstOrDefault(Function(p) Field(p, "processor") = core.Processor)
                Dim clock As Single
                Single.TryParse(Field(block, "cpu MHz"), NumberStyles.Float, CultureInfo.InvariantCulture, clock)
                core.Update(clock, celsius)
            Next
        End Sub

        ' Family
        Public Function GetFamily() As Integer
            Return CInt(Number(Field(_info, "cpu family")))
        End Function

        ' Cache size
        Public Function GetCacheSize() As String
            Return Field(_info, "cache size")
        End Function

        ' Family as the identification has it: up to 15, the rest is the extended family (hex)
        Public Function GetBaseFamily() As String
            Return Math.Min(GetFamily(), 15).ToString("X")
        End Function

        ' Vendor
        Public Function GetVendor() As RecordKind
            Select Case Field(_info, "vendor_id")
                Case "GenuineIntel"
                    Return RecordKind.Intel
                Case "AuthenticAMD"
                    Return RecordKind.Amd
            End Select
            Return RecordKind.Other
        End Function

        ' Architecture
        Public Function GetArchitecture() As String
            Return Runtime.InteropServices.RuntimeInformation.OSArchitecture.ToString()
        End Function

        ' Code name: the machine doesn't tell it
        Public Function GetCodeName() As String
            Return ""
        End Function

        ' Address sizes
        Public Function GetAddressSizes() As String
            Return Field(_info, "address sizes")
        End Function

        ' Specification: the full name
        Public Function GetSpecification() As String
            Return Field(_info, "model name")
        End Function

        ' Instruction set extensions
        Public Function GetExtensions() As String()
            Return Field(_info, "flags").Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        End Function

        ' The vendor's picture name, Nothing for another vendor
        Public Function GetVendorImageName() As String
            Return If(GetVendor() = RecordKind.Other, Nothing, GetVendor().ToString())
        End Function

        ' Logical processors
        Public Function GetThreadCount() As Integer
            Return _threads
        End Function

        ' Name
        Public Function GetName() As String
            Return Field(_info, "model name")
        End Function

        ' Extended family (hex)
        Public Function GetExtendedFamily() As String
            Return Math.Max(GetFamily() - 15, 0).ToString("X")
        End Function

        ' Identification signature: extended family, extended model, family, model, stepping (hex)
        Public Function GetSignature() As String
            Dim model As Long = Number(Field(_info, "model"))
            Return ((CLng(Math.Max(GetFamily() - 15, 0)) << 20) Or ((model >> 4) << 16) Or (CLng(Math.Min(GetFamily(), 15)) << 8) Or ((model And &HF) << 4) Or Number(GetStepping())).ToString("X")
        End Function

        ' Caches
        Public Function GetCaches() As LineItem()
            Return _caches
        End Function

        ' Microcode revision
        Public Function GetMicrocode() As String
            Return Field(_info, "microcode")
        End Function

        ' Stepping
        Public Function GetStepping() As String
            Return Field(_info, "stepping")
        End Function

        ' Extended model (hex)
        Public Function GetExtendedModel() As String
            Return (Number(Field(_info, "model")) >> 4).ToString("X")
        End Function

        ' Model (hex)
        Public Function GetModel() As String
            Return (Number(Field(_info, "model")) And &HF).ToString("X")
        End Function

        ' Package: the machine doesn't tell it
        Public Function GetPackage() As String
            Return ""
        End Function

        Public Overrides Function GetCores() As CoreItem()
            Return _cores
        End Function

        ' The nominal clock in MHz
        Public Overrides Function GetThreshold() As Integer
            Return _threshold
        End Function

    End Class

    ''' <summary>
    ''' One core: its clock and temperature
    ''' </summary>
    Public Class CoreItem

        ' The logical processor whose figures it shows
        Friend ReadOnly Processor As String
        Private _clock As Single
        Private _temperature As Temperature

        Friend Sub New(ByVal processor As String)
            Me.Processor = processor
        End Sub

        Friend Sub Update(ByVal clock As Single, ByVal celsius As Single?)
            _clock = clock
            If Not celsius.HasValue Then Return
            If _temperature Is Nothing Then _temperature = New Temperature()
            _temperature.Add(celsius.Value)
        End Sub

        ' Clock in MHz
        Public Function GetActivity() As Single
            Return _clock
        End Function

        ' Temperature, Nothing where the machine tells none
        Public Function GetTemperature() As Temperature
            Return _temperature
        End Function

    End Class

    ''' <summary>
    ''' A temperature in °C, with the lowest and highest since the start
    ''' </summary>
    Public Class Temperature

        Private _current As Single
        Private _minimum As Single = Single.MaxValue
        Private _maximum As Single = Single.MinValue

        Friend Sub Add(ByVal celsius As Single)
            _current = celsius
            _minimum = Math.Min(_minimum, celsius)
            _maximum = Math.Max(_maximum, celsius)
        End Sub

        Public Function GetCurrent() As Single
            Return _current
        End Function

        Public Function GetMinimum() As Single
            Return _minimum
        End Function

        Public Function GetMaximum() As Single
            Return _maximum
        End Function

    End Class

    ''' <summary>
    ''' One cache
    ''' </summary>
    Public Class LineItem

        Private ReadOnly _level As Integer
        Private ReadOnly _kind As ItemState
        Private ReadOnly _sizeKb As Integer
        Private ReadOnly _ways As Integer
        Private ReadOnly _lineSize As Integer
        Private ReadOnly _instances As Integer

        ' The caches of a logical processor; none where the machine doesn't tell them
        Friend Shared Function Read(ByVal processor As String, ByVal threads As Integer) As LineItem()
            Dim folder As String = "/sys/devices/system/cpu/cpu" & processor & "/cache"
            If Not Directory.Exists(folder) Then Return New LineItem() {}
            Return Directory.GetDirectories(folder, "index*").OrderBy(Function(f) f).Select(Function(f) New LineItem(f, threads)).ToArray()
        End Function

        Private Sub New(ByVal folder As String, ByVal threads As Integer)
            _level = CInt(Number(ReadText(Path.Combine(folder, "level"))))
            [Enum].TryParse(ReadText(Path.Combine(folder, "type")), _kind)
            _sizeKb = CInt(Number(If(ReadText(Path.Combine(folder, "size")), "").TrimEnd("K"c)))
            _ways = CInt(Number(ReadText(Path.Combine(folder, "ways_of_associativity"))))
            _lineSize = CInt(Number(ReadText(Path.Combine(folder, "coherency_line_size"))))
            ' The package's logical processors over those that share one: "0-1,4" shares three
            Dim sharing As Long = If(ReadText(Path.Combine(folder, "shared_cpu_list")), "").Split(","c).Where(Function(r) r <> "").Sum(Function(r) Number(r.Split("-"c).Last()) - Number(r.Split("-"c).First()) + 1)
            _instances = CInt(Math.Max(1, threads \ Math.Max(1, sharing)))
        End Sub

        ' Ways of associativity
        Public Function GetWays() As Integer
            Return _ways
        End Function

        ' Data, instructions or both
        Public Function GetKind() As ItemState
            Return _kind
        End Function

        ' Level
        Public Function GetLevel() As Integer
            Return _level
        End Function

        ' How many the package has
        Public Function GetCount() As Integer
            Return _instances
        End Function

        ' Line size in bytes
        Public Function GetLineSize() As Integer
            Return _lineSize
        End Function

        ' Size in KB
        Public Function GetSizeKb() As Integer
            Return _sizeKb
        End Function

    End Class

End Namespace
