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
        Public Function g() As String
            Return Dmi("board_vendor")
        End Function

        ' Model
        Public Function n() As String
            Return Dmi("board_name")
        End Function

        ' Revision
        Public Function i() As String
            Return Dmi("board_version")
        End Function

        ' Chipset: vendor, model, revision
        Public Function c() As String
            Return Bridge("0x0600", "vendor")
        End Function

        Public Function k() As String
            Return Bridge("0x0600", "device")
        End Function

        Public Function b() As String
            Return Bridge("0x0600", "revision")
        End Function

        ' South bridge: vendor, model
        Public Function h() As String
            Return Bridge("0x0601", "vendor")
        End Function

        Public Function f() As String
            Return Bridge("0x0601", "device")
        End Function

        ' BIOS: brand, version, date
        Public Function j() As String
            Return Dmi("bios_vendor")
        End Function

        Public Function d() As String
            Return Dmi("bios_version")
        End Function

        Public Function l() As String
            Return Dmi("bios_date")
        End Function

    End Class

    ''' <summary>
    ''' The memory: its size; its type, channels, clock and timings the machine doesn't tell
    ''' </summary>
    Public Class MemoryRecord

        ' Size in MB
        Public Function f() As Long
            Return Number(Field(Blocks("/proc/meminfo").FirstOrDefault(), "MemTotal").Split(" "c)(0)) \ 1024
        End Function

        ' Type
        Public Function c() As String
            Return ""
        End Function

        ' Channels
        Public Function d() As String
            Return ""
        End Function

        ' Clock
        Public Function b() As String
            Return ""
        End Function

        ' Timings: CAS latency, RAS to CAS delay, RAS precharge, cycle time; command rate
        Public Function g() As String
            Return ""
        End Function

        Public Function i() As String
            Return ""
        End Function

        Public Function e() As String
            Return ""
        End Function

        Public Function j() As String
            Return ""
        End Function

        Public Function a() As String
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
            ProductName = processor.p()
            NominationCode = processor.e().ToString()
            ModificationName = processor.w()
            ProductFullName = processor.k()
            ProductCode = processor.r()
            DesignSmall = processor.d()
            DesignBig = processor.x() & processor.aa()
            Materials = processor.s().Select(Function(cache) New ItemCategory(cache)).ToArray()
        End Sub

        ''' <summary>
        ''' A cache as a part: level, kind, size (KB), ways, line size, how many, and their whole size (KB)
        ''' </summary>
        Public Class ItemCategory

            Public ReadOnly mk_in As Integer
            Public ReadOnly mq_in As ItemState
            Public ReadOnly mm_in As Integer
            Public ReadOnly mi_in As Integer
            Public ReadOnly mh_in As Integer
            Public ReadOnly mt_in As Integer
            Public ReadOnly mg_in As Integer

            Friend Sub New(ByVal cache As LineItem)
                mk_in = cache.c()
                mq_in = cache.b()
                mm_in = cache.f()
                mi_in = cache.a()
                mh_in = cache.e()
                mt_in = cache.d()
                mg_in = cache.f() * cache.d()
            End Sub

        End Class

    End Class

End Namespace
