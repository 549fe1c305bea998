' Stand-in for the outside hardware-information library (see DataSource.vb): the main board and the memory
' as /sys and /proc tell them, and a processor package as a part record for the data sheets.
Imports System.IO

Namespace HardwareInfo

    ''' <summary>
    ''' The main board, its chipset (the host and ISA bridges of the PCI bus, by their ids) and its BIOS
    ''' </summary>
    Public Class BoardRecord

        Private Shared Function Dmi(ByVal name As String) As String
            Return If(ReadText("/sys/class/dmi/id/" & name), "")
        End Function

        ' A file of the first PCI device of a class ("0x0600": host bridge, "0x0601": ISA bridge)
        Private Shared Function Bridge(ByVal pciClass As String, ByVal name As String) As String
            If Not Directory.Exists("/sys/bus/pci/devices") Then Return ""
            Dim device As String = Directory.GetDirectories("/sys/bus/pci/devices").OrderBy(Function(d) d).FirstOrDefault(Function(d) If(ReadText(Path.Combine(d, "class")), "").StartsWith(pciClass))
            Return If(device Is Nothing, "", If(ReadText(Path.Combine(device, name)), ""))
        End Function

        ' Manufacturer
        Public Function GetManufacturer() As String
            Return Dmi("board_vendor")
        End Function

        ' Model
        Public Function GetModel() As String
            Return Dmi("board_name")
        End Function

        ' Revision
        Public Function GetRevision() As String
            Return Dmi("board_version")
        End Function

        ' Chipset: vendor, model, revision
        Public Function GetChipsetVendor() As String
            Return Bridge("0x0600", "vendor")
        End Function

        Public Function GetChipsetModel() As String
            Return Bridge("0x0600", "device")
        End Function

        Public Function GetChipsetRevision() As String
            Return Bridge("0x0600", "revision")
        End Function

        ' South bridge: vendor, model
        Public Function GetSouthBridgeVendor() As String
            Return Bridge("0x0601", "vendor")
        End Function

        Public Function GetSouthBridgeModel() As String
            Return Bridge("0x0601", "device")
        End Function

        ' BIOS: brand, version, date
        Public Function GetBiosBrand() As String
            Return Dmi("bios_vendor")
        End Function

        Public Function GetBiosVersion() As String
            Return Dmi("bios_version")
        End Function

        Public Function GetBiosDate() As String
            Return Dmi("bios_date")
        End Function

    End Class

    ''' <summary>
    ''' The memory: its size; its type, channels, clock and timings the machine doesn't tell
    ''' </summary>
    Public Class MemoryRecord

        ' Size in MB
        Public Function GetSizeMb() As Long
            Return Number(Field(Blocks("/proc/meminfo").FirstOrDefault(), "MemTotal").Split(" "c)(0)) \ 1024
        End Function

        ' Type
        Public Function GetMemoryType() As String
            Return ""
        End Function

        ' Channels
        Public Function GetChannels() As String
            Return ""
        End Function

        ' Clock
        Public Function GetClock() As String
            Return ""
        End Function

        ' Timings: CAS latency, RAS to CAS delay, RAS precharge, cycle time; command rate
        Public Function GetCasLatency() As String
            Return ""
        End Function

        Public Function GetRasToCasDelay() As String
            Return ""
        End Function

        Public Function GetRasPrecharge() As String
            Return ""
        End Function

        Public Function GetCycleTime() As String
            Return ""
        End Function

        Public Function GetCommandRate() As String
            Return ""
        End Function

    End Class

    ''' <summary>
    ''' A part as a data sheet lists it: here a processor package, with its caches as its parts
    ''' </summary>
    Public Class ItemRecord

        Public ReadOnly SelNumber As String
        Public ReadOnly ProductName As String
        Public ReadOnly NominationCode As String
        Public ReadOnly ModificationName As String
        Public ReadOnly ProductFullName As String
        Public ReadOnly ProductCode As String
        Public ReadOnly DesignSmall As String
        Public ReadOnly DesignBig As String
        Public ReadOnly Materials As ItemCategory()

        ' Number, name, vendor, stepping, full name, identification signature, family and model
        Friend Sub New(ByVal processor As ProcessorRecord, ByVal index As Integer)
            SelNumber = CStr(index)
            ProductName = processor.GetName()
            NominationCode = processor.GetVendor().ToString()
            ModificationName = processor.GetStepping()
            ProductFullName = processor.GetSpecification()
            ProductCode = processor.GetSignature()
            DesignSmall = processor.GetBaseFamily()
            DesignBig = processor.GetExtendedModel() & processor.GetModel()
            Materials = processor.GetCaches().Select(Function(cache) New ItemCategory(cache)).ToArray()
        End Sub

        ''' <summary>
        ''' A cache as a part: level, kind, size (KB), ways, line size, how many, and their whole size (KB)
        ''' </summary>
        Public Class ItemCategory

            Public ReadOnly Level As Integer
            Public ReadOnly Kind As ItemState
            Public ReadOnly SizeKb As Integer
            Public ReadOnly Ways As Integer
            Public ReadOnly LineSize As Integer
            Public ReadOnly Count As Integer
            Public ReadOnly TotalSizeKb As Integer

            Friend Sub New(ByVal cache As LineItem)
                Level = cache.GetLevel()
                Kind = cache.GetKind()
                SizeKb = cache.GetSizeKb()
                Ways = cache.GetWays()
                LineSize = cache.GetLineSize()
                Count = cache.GetCount()
                TotalSizeKb = cache.GetSizeKb() * cache.GetCount()
            End Sub

        End Class

    End Class

End Namespace
