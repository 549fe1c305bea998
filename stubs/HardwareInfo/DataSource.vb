' Stand-in for the outside hardware-information library that the processor page and the data sheets read
' (DataSource and its records; see README). Only the members that src calls. It reports this machine as far
' as /proc, /sys and the framework tell: the processors of /proc/cpuinfo with their cores, clocks and caches,
' the main board from /sys, the memory size from /proc/meminfo. What the machine doesn't tell is empty.
' Every second it re-reads the clocks and the temperature, and then tells its subscribers.
Imports System.Globalization
Imports System.IO
Imports System.Threading

Namespace HardwareInfo

    ''' <summary>
    ''' This machine's hardware: its processors, main board and memory
    ''' </summary>
    Public Class DataSource
        Implements IDisposable

        ' Held while the records are read or updated
        Public ReadOnly SyncRoot As New Object()

        Private ReadOnly _processors As List(Of ProcessorRecord)
        Private ReadOnly _timer As Timer
        Private ReadOnly _updating As New Object()
        Private Event Updated As EventHandler

        Public Sub New()
            _processors = LogicalProcessors().GroupBy(Function(p) Field(p, "physical id")).Select(Function(g) New ProcessorRecord(g.ToList())).ToList()
            _timer = New Timer(AddressOf Update, Nothing, 1000, 1000)
        End Sub

        ' Stops the updates
        Public Sub Dispose() Implements IDisposable.Dispose
            _timer.Dispose()
        End Sub

        ' The main board, its chipset and BIOS
        Public ReadOnly Property Board As New BoardRecord()

        ' The memory
        Public ReadOnly Property Memory As New MemoryRecord()

        ' A processor package, by its index
        Public Function Processor(ByVal index As Integer) As ProcessorRecord
            Return _processors(index)
        End Function

        ' Tells the handler after each update (on the library's own thread)
        Public Sub AddUpdatedHandler(ByVal handler As EventHandler)
            AddHandler Updated, handler
        End Sub

        ' A processor package as a part record, by its index
        Public Function Child(ByVal index As Integer) As ItemRecord
            Return New ItemRecord(_processors(index), index)
        End Function

        ' One update at a time: a tick that comes while the last one's subscribers are still busy is skipped
        Private Sub Update(ByVal state As Object)
            If Not Monitor.TryEnter(_updating) Then Return
            Try
                Dim logical As List(Of Dictionary(Of String, String)) = LogicalProcessors()
                Dim temperature As Single? = Celsius()
                SyncLock SyncRoot
                    For Each processor As ProcessorRecord In _processors
                        processor.Update(logical, temperature)
                    Next
                End SyncLock
                RaiseEvent Updated(Me, EventArgs.Empty)
            Finally
                Monitor.Exit(_updating)
            End Try
        End Sub

    End Class

    ' What the files of /proc and /sys tell
    Friend Module ProcFiles

        ' A file's text without its line end, Nothing where the machine has no such file
        Public Function ReadText(ByVal path As String) As String
            Try
                Return File.ReadAllText(path).Trim()
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                Return Nothing
            End Try
        End Function

        ' The "name : value" blocks of a /proc file, separated by blank lines
        Public Function Blocks(ByVal path As String) As List(Of Dictionary(Of String, String))
            Dim found As New List(Of Dictionary(Of String, String))
            Dim block As Dictionary(Of String, String) = Nothing
            For Each line As String In If(ReadText(path), "").Split(ControlChars.Lf)
                Dim colon As Integer = line.IndexOf(":"c)
                If colon < 0 Then
                    block = Nothing
                    Continue For
                End If
                If block Is Nothing Then
                    block = New Dictionary(Of String, String)
                    found.Add(block)
                End If
                block(line.Substring(0, colon).Trim()) = line.Substring(colon + 1).Trim()
            Next
            Return found
        End Function

        ' A field of a block, "" when the block hasn't it
        Public Function Field(ByVal block As Dictionary(Of String, String), ByVal name As String) As String
            Dim value As String = Nothing
            Return If(block IsNot Nothing AndAlso block.TryGetValue(name, value), value, "")
        End Function

        Public Function Number(ByVal text As String) As Long
            Dim value As Long
            Long.TryParse(text, NumberStyles.Integer, CultureInfo.InvariantCulture, value)
            Return value
        End Function

        ' The logical processors of /proc/cpuinfo; where there is no such file, as many as the framework counts
        Public Function LogicalProcessors() As List(Of Dictionary(Of String, String))
            Dim found As List(Of Dictionary(Of String, String)) = Blocks("/proc/cpuinfo").Where(Function(p) p.ContainsKey("processor")).ToList()
            If found.Count > 0 Then Return found
            Return Enumerable.Range(0, Environment.ProcessorCount).Select(Function(i) New Dictionary(Of String, String) From {
                {"processor", CStr(i)}, {"core id", CStr(i)}, {"model name", If(Environment.GetEnvironmentVariable("PROCESSOR_IDENTIFIER"), "")}}).ToList()
        End Function

        ' The first thermal zone's temperature in °C, Nothing where the machine has none
        Public Function Celsius() As Single?
            Dim milli As String = ReadText("/sys/class/thermal/thermal_zone0/temp")
            If milli Is Nothing Then Return Nothing
            Return Number(milli) / 1000.0F
        End Function

    End Module

End Namespace
