' Stand-in for System.Management (WMI), compiled into the app from source. Mono does not
' implement WMI (ManagementObjectSearcher.Get throws), and the app does not reference
' System.Management.dll, so these types are the only ones named System.Management.
' Only what the app calls is here: New ManagementObjectSearcher("SELECT * FROM <class>"),
' For Each ... As ManagementObject In searcher.Get(), and obj("<property>") (case-insensitive),
' for Win32_NetworkAdapterConfiguration (IPEnabled, MACAddress) and Win32_DiskDrive (Size,
' SerialNumber, Model, Signature). Values come from this machine's /sys (and the udev database
' when present) and are typed as WMI returns them.
Imports System.Collections.Generic
Imports System.IO
Imports System.Text.RegularExpressions

Namespace System.Management

    Public Class ManagementObjectSearcher
        Private ReadOnly className As String

        ' Only "SELECT * FROM <class>" (any case) is understood; any other query throws.
        Public Sub New(queryString As String)
            Dim m = Regex.Match(queryString, "^\s*select\s+\*\s+from\s+(\w+)\s*$", RegexOptions.IgnoreCase)
            If Not m.Success Then Throw New NotSupportedException("WMI stand-in: unsupported query: " & queryString)
            className = m.Groups(1).Value
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Select Case className.ToLowerInvariant()
                Case "win32_networkadapterconfiguration" : Return New ManagementObjectCollection(LinuxHardware.Adapters())
                Case "win32_diskdrive" : Return New ManagementObjectCollection(LinuxHardware.Disks())
                Case Else : Throw New NotSupportedException("WMI stand-in: unsupported class: " & className)
            End Select
        End Function
    End Class

    Public Class ManagementObjectCollection
        Inherits Collections.ObjectModel.ReadOnlyCollection(Of ManagementObject)
        Friend Sub New(items As IList(Of ManagementObject))
            MyBase.New(items)
        End Sub
    End Class

    Public Class ManagementObject
        Private ReadOnly values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(ParamArray nameValuePairs As Object())
            For i = 0 To nameValuePairs.Length - 1 Step 2
                values(CStr(nameValuePairs(i))) = nameValuePairs(i + 1)
            Next
        End Sub

        ' Real WMI throws ManagementException("Not found") for an unknown property name.
        Default Public ReadOnly Property Item(propertyName As String) As Object
            Get
                Dim v As Object = Nothing
                If Not values.TryGetValue(propertyName, v) Then Throw New ArgumentException("WMI stand-in: Not found: " & propertyName)
                Return v
            End Get
        End Property
    End Class

    Friend Module LinuxHardware

        Private Function ReadText(path As String) As String
            Try
                If File.Exists(path) Then Return File.ReadAllText(path).Trim().Trim(ChrW(0))
            Catch ex As Exception
            End Try
            Return ""
        End Function

        ' Every network interface except loopback, ordered by ifindex (WMI lists by Index).
        ' IPEnabled = interface administratively up (IFF_UP in /sys/class/net/<if>/flags), which is
        ' the nearest Linux match to "TCP/IP bound and enabled". MACAddress is upper-case with
        ' colons ("AA:BB:CC:DD:EE:FF"), Nothing when the interface has none, as WMI gives.
        Function Adapters() As List(Of ManagementObject)
            Dim list As New List(Of ManagementObject)
            If Not Directory.Exists("/sys/class/net") Then Return list
            Dim names = Directory.GetFileSystemEntries("/sys/class/net").
                Select(Function(p) Path.GetFileName(p)).
                Where(Function(n) ReadText("/sys/class/net/" & n & "/type") <> "772").
                OrderBy(Function(n) Val(ReadText("/sys/class/net/" & n & "/ifindex"))).ThenBy(Function(n) n, StringComparer.Ordinal)
            For Each n In names
                Dim dir = "/sys/class/net/" & n & "/"
                Dim flags = ReadText(dir & "flags")
                Dim up = flags.StartsWith("0x") AndAlso (Convert.ToInt32(flags.Substring(2), 16) And 1) <> 0
                Dim mac As String = ReadText(dir & "address").ToUpperInvariant()
                If mac = "" OrElse mac = "00:00:00:00:00:00" Then mac = Nothing
                list.Add(New ManagementObject("IPEnabled", up, "MACAddress", mac))
            Next
            Return list
        End Function

        ' Whole disks from /sys/block, by name. Disks with a hardware "device" link come first
        ' (loop, zram, dm- and md devices have none); CD/floppy drives (sr*, fd*) are not disks in
        ' WMI either. If no disk has a device link (e.g. in a sandbox), every block device is listed,
        ' non-empty ones first, so the first entry always exists when any block device does.
        ' Size    = sectors x 512 as UInt64 (WMI rounds to whole cylinders; this is the exact size).
        ' SerialNumber, Model = /sys, then the udev database; "" when neither has one.
        ' Signature = the MBR disk signature when udev reports a "dos" partition table
        '   (ID_PART_TABLE_UUID). Otherwise no real signature is readable without root, so it is a
        '   stable stand-in: the 32-bit FNV-1a hash of "name|serial|model|size". UInt32 as in WMI.
        Function Disks() As List(Of ManagementObject)
            Dim list As New List(Of ManagementObject)
            If Not Directory.Exists("/sys/block") Then Return list
            Dim names = Directory.GetFileSystemEntries("/sys/block").Select(Function(p) Path.GetFileName(p)).
                Where(Function(n) Not n.StartsWith("sr") AndAlso Not n.StartsWith("fd")).
                OrderBy(Function(n) n, StringComparer.Ordinal).ToList()
            Dim chosen = names.Where(Function(n) Directory.Exists("/sys/block/" & n & "/device")).ToList()
            If chosen.Count = 0 Then chosen = names.OrderBy(Function(n) If(SectorCount(n) > 0UL, 0, 1)).ToList()
            For Each n In chosen
                Dim dir = "/sys/block/" & n & "/"
                Dim size As ULong = SectorCount(n) * 512UL
                Dim udev = UdevProperties(ReadText(dir & "dev"))
                Dim serial = FirstNonEmpty(ReadText(dir & "device/serial"), ReadText(dir & "serial"), Lookup(udev, "ID_SERIAL_SHORT"))
                Dim model = FirstNonEmpty(ReadText(dir & "device/model"), Lookup(udev, "ID_MODEL").Replace("_", " "))
                Dim signature As UInteger
                If Lookup(udev, "ID_PART_TABLE_TYPE") = "dos" AndAlso
                   UInteger.TryParse(Lookup(udev, "ID_PART_TABLE_UUID"), Globalization.NumberStyles.HexNumber, Nothing, signature) Then
                Else
                    signature = Fnv1a(n & "|" & serial & "|" & model & "|" & size)
                End If
                list.Add(New ManagementObject("Size", size, "SerialNumber", serial, "Model", model, "Signature", signature))
            Next
            Return list
        End Function

        Private Function SectorCount(name As String) As ULong
            Dim v As ULong
            ULong.TryParse(ReadText("/sys/block/" & name & "/size"), v)
            Return v
        End Function

        ' E:KEY=VALUE lines of /run/udev/data/b<major>:<minor>; empty when udev is not running.
        Private Function UdevProperties(majorMinor As String) As Dictionary(Of String, String)
            Dim d As New Dictionary(Of String, String)
            If majorMinor = "" Then Return d
            For Each line In ReadText("/run/udev/data/b" & majorMinor).Split(ChrW(10))
                Dim eq = line.IndexOf("="c)
                If line.StartsWith("E:") AndAlso eq > 2 Then d(line.Substring(2, eq - 2)) = line.Substring(eq + 1).Trim()
            Next
            Return d
        End Function

        Private Function Lookup(d As Dictionary(Of String, String), key As String) As String
            Dim v As String = Nothing
            Return If(d.TryGetValue(key, v), v, "")
        End Function

        Private Function FirstNonEmpty(ParamArray values As String()) As String
            Return If(values.FirstOrDefault(Function(v) v <> ""), "")
        End Function

        Private Function Fnv1a(s As String) As UInteger
            Dim h As ULong = 2166136261UL
            For Each b In Text.Encoding.UTF8.GetBytes(s)
                h = ((h Xor b) * 16777619UL) And &HFFFFFFFFUL
            Next
            Return CUInt(h)
        End Function
    End Module

End Namespace
