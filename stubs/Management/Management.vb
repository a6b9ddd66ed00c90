' Stand-in for System.Management (WMI) on Linux/Mono: only what LoginForm1_Load calls.
' ManagementObjectSearcher(query).Get() answers the two queries from this machine's own /sys data:
'   Win32_NetworkAdapterConfiguration: one object per /sys/class/net interface; IPEnabled is True when its operstate
'     is "up" (so loopback, whose operstate is "unknown", is False), MACAddress the address upper-case.
'   Win32_DiskDrive: one object per /sys/block disk with a device folder (loop, ram, zram, dm, md have none; CD-ROMs
'     "sr" are left out); Size = sectors * 512 as UInt64, SerialNumber from device/serial, the disk's own serial
'     (virtio) or device/vpd_pg80, Model from device/model (a value the machine does not expose is "").
Namespace System.Management

    Public Class ManagementObjectSearcher
        Private ReadOnly query As String

        Public Sub New(queryString As String)
            query = queryString
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Dim wmiClass = query.Substring(query.ToUpperInvariant().LastIndexOf(" FROM ") + 6).Trim()
            Dim result As New ManagementObjectCollection
            Select Case wmiClass.ToUpperInvariant()
                Case "WIN32_NETWORKADAPTERCONFIGURATION"
                    For Each folder In Directory.GetDirectories("/sys/class/net").OrderBy(Function(d) d, StringComparer.Ordinal)
                        Dim adapter As New ManagementObject
                        adapter.Values("IPEnabled") = (ReadSys(folder, "operstate") = "up")
                        adapter.Values("MACAddress") = ReadSys(folder, "address").ToUpperInvariant()
                        result.Items.Add(adapter)
                    Next
                Case "WIN32_DISKDRIVE"
                    For Each folder In Directory.GetDirectories("/sys/block").OrderBy(Function(d) d, StringComparer.Ordinal)
                        If Not Directory.Exists(Path.Combine(folder, "device")) OrElse Path.GetFileName(folder).StartsWith("sr") Then Continue For
                        Dim disk As New ManagementObject
                        disk.Values("Size") = CULng(ReadSys(folder, "size")) * 512UL
                        disk.Values("SerialNumber") = DiskSerial(folder)
                        disk.Values("Model") = ReadSys(folder, "device/model")
                        result.Items.Add(disk)
                    Next
                Case Else
                    Throw New NotSupportedException("WMI stand-in does not answer: " & query)
            End Select
            Return result
        End Function

        ' SCSI/SATA disks have device/serial, virtio disks have serial beside size, others only the VPD page 80.
        Private Shared Function DiskSerial(folder As String) As String
            Dim serial = ReadSys(folder, "device/serial")
            If serial = "" Then serial = ReadSys(folder, "serial")
            If serial = "" AndAlso File.Exists(Path.Combine(folder, "device/vpd_pg80")) Then
                Dim page = File.ReadAllBytes(Path.Combine(folder, "device/vpd_pg80"))
                If page.Length > 4 Then serial = Text.Encoding.ASCII.GetString(page, 4, page.Length - 4).Trim(ChrW(0), " "c)
            End If
            Return serial
        End Function

        Private Shared Function ReadSys(folder As String, name As String) As String
            Dim file = Path.Combine(folder, name)
            If Not IO.File.Exists(file) Then Return ""
            Try
                Return IO.File.ReadAllText(file).Trim()
            Catch ex As IOException
                Return ""
            End Try
        End Function
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable

        Friend ReadOnly Items As New List(Of ManagementObject)

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.GetEnumerator()
        End Function
    End Class

    Public Class ManagementObject
        Friend ReadOnly Values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(propertyName As String) As Object
            Get
                Return Values(propertyName)
            End Get
        End Property
    End Class

End Namespace
