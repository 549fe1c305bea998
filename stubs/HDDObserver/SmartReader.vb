' Stand-in for the HDDObserver S.M.A.R.T. reader, which asks the ATA driver of each physical disk for its identity
' and its S.M.A.R.T. attributes. There is no such device here: the reader reports the disks of its own small table.
' ReadHealthStatus works the figures out of a disk's attributes: reliability is the least margin of an attribute
' above its threshold, performance the mean value of the throughput, spin-up and seek attributes (2, 3, 8), and
' the temperature the raw value of attribute 194 (°C).
Namespace HDDObserver.Implementation

    ''' <summary>
    ''' One S.M.A.R.T. attribute of a disk: current, best and worst value, failure threshold and raw count
    ''' </summary>
    Public Class DetailedSmartInfo
        Public ReadOnly Property ID As Integer
        Public ReadOnly Property Name As String
        Public ReadOnly Property Value As Integer
        Public ReadOnly Property MaxValue As Integer = 253
        Public ReadOnly Property WorstValue As Integer
        Public ReadOnly Property Threshold As Integer
        Public ReadOnly Property Raw As Long

        Public Sub New(ByVal id As Integer, ByVal name As String, ByVal value As Integer, ByVal worst As Integer, ByVal threshold As Integer, ByVal raw As Long)
            Me.ID = id
            Me.Name = name
            Me.Value = value
            WorstValue = worst
            Me.Threshold = threshold
            Me.Raw = raw
        End Sub
    End Class

    ''' <summary>
    ''' Reads the identity, the attributes and the health of the physical disks; the identity properties tell of
    ''' the disk last refreshed
    ''' </summary>
    Public Class SmartReader

        Private Class Disk
            Public Name, Model, Firmware, SerialNumber, TransferMode, DriveLetters, AtaVersion, Features As String
            Public Capacity As Long
            Public BufferKB As Integer
            Public Attributes As DetailedSmartInfo()
        End Class

        Private Shared ReadOnly Table As Disk() = {
            New Disk With {.Name = "PhysicalDrive0", .Model = "VD500-A1", .Firmware = "1.04", .SerialNumber = "VD5A0112233",
                .TransferMode = "SATA 3.0 Gb/s", .DriveLetters = "C: D:", .AtaVersion = "ATA8-ACS", .Features = "S.M.A.R.T., 48-bit LBA, NCQ",
                .Capacity = 500107862016, .BufferKB = 16384, .Attributes = {
                    New DetailedSmartInfo(1, "Raw Read Error Rate", 117, 99, 6, 120),
                    New DetailedSmartInfo(3, "Spin-Up Time", 97, 97, 0, 0),
                    New DetailedSmartInfo(4, "Start/Stop Count", 98, 98, 20, 2310),
                    New DetailedSmartInfo(5, "Reallocated Sectors Count", 95, 95, 36, 12),
                    New DetailedSmartInfo(8, "Seek Time Performance", 92, 90, 0, 0),
                    New DetailedSmartInfo(9, "Power-On Hours", 88, 88, 0, 10850),
                    New DetailedSmartInfo(12, "Power Cycle Count", 97, 97, 20, 3210),
                    New DetailedSmartInfo(194, "Temperature", 36, 45, 0, 36),
                    New DetailedSmartInfo(197, "Current Pending Sector Count", 100, 100, 0, 0)}},
            New Disk With {.Name = "PhysicalDrive1", .Model = "VUSB-8", .Firmware = "0.9", .SerialNumber = "0000000001",
                .TransferMode = "USB 2.0", .DriveLetters = "E:", .Capacity = 8004304896}}

        Private _disk As Disk = Table(0)

        Public ReadOnly Property DiskCount As Integer = Table.Length
        Public ReadOnly Property Performance As Double
        Public ReadOnly Property Reliability As Double
        Public ReadOnly Property Temperature As Integer

        Public Function SupportsSmart(ByVal disk As Integer) As Boolean
            Return Table(disk).Attributes IsNot Nothing
        End Function

        Public Sub Refresh(ByVal disk As Integer)
            _disk = Table(disk)
        End Sub

        Public Function GetAttributes(ByVal disk As Integer) As List(Of DetailedSmartInfo)
            Return New List(Of DetailedSmartInfo)(If(Table(disk).Attributes, {}))
        End Function

        Public Sub ReadHealthStatus(ByVal disk As Integer)
            Dim attributes As List(Of DetailedSmartInfo) = GetAttributes(disk)
            Dim speed = attributes.Where(Function(a) a.ID = 2 OrElse a.ID = 3 OrElse a.ID = 8).Select(Function(a) Math.Min(a.Value, 100))
            _Performance = If(speed.Any(), speed.Average(), 100)
            _Reliability = attributes.Where(Function(a) a.Threshold > 0 AndAlso a.Threshold < 100).
                Select(Function(a) Math.Max(0, Math.Min(100, 100 * (a.Value - a.Threshold) / (100 - a.Threshold)))).DefaultIfEmpty(100).Min()
            _Temperature = CInt(If(attributes.FirstOrDefault(Function(a) a.ID = 194)?.Raw, 0))
        End Sub

        Public ReadOnly Property HddName As String
            Get
                Return _disk.Name & " " & _disk.Model
            End Get
        End Property

        Public ReadOnly Property Model As String
            Get
                Return _disk.Model
            End Get
        End Property

        Public ReadOnly Property Capacity As String
            Get
                Return String.Format("{0:F1} GB", _disk.Capacity / 1024 ^ 3)
            End Get
        End Property

        Public ReadOnly Property Firmware As String
            Get
                Return _disk.Firmware
            End Get
        End Property

        Public ReadOnly Property SerialNumber As String
            Get
                Return _disk.SerialNumber
            End Get
        End Property

        Public ReadOnly Property TransferMode As String
            Get
                Return _disk.TransferMode
            End Get
        End Property

        Public ReadOnly Property DriveLettersStr As String
            Get
                Return _disk.DriveLetters
            End Get
        End Property

        Public ReadOnly Property AtaAtapiVersion As String
            Get
                Return _disk.AtaVersion
            End Get
        End Property

        Public ReadOnly Property IsBufferSizeSupported As Boolean
            Get
                Return _disk.BufferKB > 0
            End Get
        End Property

        Public ReadOnly Property BufferSize As String
            Get
                Return _disk.BufferKB & " KB"
            End Get
        End Property

        ' The power-on hours (attribute 9) in hours and days.
        Public ReadOnly Property WorkTimeReadable As String
            Get
                Dim hours As Long = If(_disk.Attributes?.FirstOrDefault(Function(a) a.ID = 9)?.Raw, 0)
                Return String.Format("{0} h ({1} d)", hours, hours \ 24)
            End Get
        End Property

        Public ReadOnly Property Features As String
            Get
                Return _disk.Features
            End Get
        End Property

    End Class

End Namespace
