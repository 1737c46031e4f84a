' Stand-in for System.Management (WMI), which Mono does not implement: only what the connection form calls,
' ManagementObjectSearcher(query), Get, Dispose and the found objects' Item. It answers the two classes the form
' asks for from this machine's serial ports in /sys/class/tty, in the shape Windows gives:
'   Win32_PNPEntity  one per port, Name "<kind> (COMn) (<port>)" and DeviceID "USB\VID_xxxx&PID_yyyy\<serial>"
'                    for a USB port, "ACPI\<hid>\<uid>" for a port on the board;
'   Win32_POTSModem  one per USB CDC port whose interface speaks AT commands, AttachedTo "<port>".
' <port> is the name Mono's SerialPort.GetPortNames gives (/dev/ttyS0, /dev/ttyUSB0, ...) where Windows has COMn: the
' form keeps only names holding "(COM", then takes the text in the last parentheses as the port to open, and drops
' what GetPortNames does not list. COM numbers are counted over the ports in name order.

Public Class ManagementObjectSearcher
    Implements IDisposable

    Private ReadOnly className As String

    ' The query is "SELECT * FROM <class>".
    Public Sub New(ByVal queryString As String)
        className = queryString.Substring(queryString.ToUpperInvariant().LastIndexOf(" FROM ") + 6).Trim().ToUpperInvariant()
    End Sub

    Public Function [Get]() As ManagementObjectCollection
        If className <> "WIN32_PNPENTITY" And className <> "WIN32_POTSMODEM" Then
            Throw New NotSupportedException("WMI class not stood in for: " & className)
        End If
        Dim found As New List(Of ManagementBaseObject)
        Dim comNo As Integer = 0
        Dim ttys As String() = Directory.GetFileSystemEntries("/sys/class/tty")
        Array.Sort(ttys, StringComparer.Ordinal)
        For Each tty As String In ttys
            Dim name As String = Path.GetFileName(tty)
            ' Consoles and pseudo terminals have no device; a board port where no UART answered has type 0.
            If Not Directory.Exists(tty & "/device") OrElse ReadSys(tty & "/type") = "0" Then Continue For
            comNo += 1
            Dim port As String = "/dev/" & name
            Dim iface As String = UsbInterfaceOf(name)
            Dim kind, deviceId As String
            Dim isModem As Boolean = False
            If iface Is Nothing Then
                kind = "Communications Port"
                Dim acpi As String = tty & "/device/firmware_node"
                deviceId = If(Directory.Exists(acpi), "ACPI\" & ReadSys(acpi & "/hid") & "\" & ReadSys(acpi & "/uid"), "ROOT\PORTS\" & name)
            Else
                ' The USB device of interface "1-2:1.0" is "1-2".
                Dim usbDevice As String = "/sys/bus/usb/devices/" & Path.GetFileName(iface).Split(":"c)(0)
                Dim serial As String = ReadSys(usbDevice & "/serial")
                deviceId = "USB\VID_" & ReadSys(usbDevice & "/idVendor").ToUpperInvariant() & "&PID_" & ReadSys(usbDevice & "/idProduct").ToUpperInvariant() & _
                    "\" & If(serial = "", Path.GetFileName(iface), serial)
                ' CDC ACM ports (the Windows usbser driver) sit under the interface's tty folder; other USB serial drivers
                ' put them straight in the interface.
                kind = If(Directory.Exists(iface & "/tty"), "USB Serial Device", "USB Serial Port")
                ' Communications class 02, abstract control 02, protocols 01 to 06 are the AT command sets.
                Dim protocol As String = ReadSys(iface & "/bInterfaceProtocol")
                isModem = ReadSys(iface & "/bInterfaceClass") = "02" And ReadSys(iface & "/bInterfaceSubClass") = "02" And _
                    protocol >= "01" And protocol <= "06"
            End If
            If className = "WIN32_PNPENTITY" Then
                found.Add(New ManagementBaseObject("Name", kind & " (COM" & comNo & ") (" & port & ")", "DeviceID", deviceId))
            ElseIf isModem Then
                found.Add(New ManagementBaseObject("AttachedTo", port))
            End If
        Next
        Return New ManagementObjectCollection(found)
    End Function

    ' The USB interface folder holding the given tty, or Nothing for a port that is not on USB.
    Private Shared Function UsbInterfaceOf(ByVal name As String) As String
        If Not Directory.Exists("/sys/bus/usb/devices") Then Return Nothing
        For Each iface As String In Directory.GetFileSystemEntries("/sys/bus/usb/devices")
            If iface.Contains(":") AndAlso (Directory.Exists(iface & "/" & name) Or Directory.Exists(iface & "/tty/" & name)) Then Return iface
        Next
        Return Nothing
    End Function

    Private Shared Function ReadSys(ByVal sysPath As String) As String
        Return If(File.Exists(sysPath), File.ReadAllText(sysPath).Trim(), "")
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class

' What Get returns; the form walks it with For Each.
Public Class ManagementObjectCollection
    Implements IEnumerable

    Private ReadOnly items As List(Of ManagementBaseObject)

    Friend Sub New(ByVal items As List(Of ManagementBaseObject))
        Me.items = items
    End Sub

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return items.GetEnumerator()
    End Function
End Class

' One found object; its properties are named without regard to case, as in WMI.
Public Class ManagementBaseObject
    Private ReadOnly properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

    Friend Sub New(ByVal ParamArray namesAndValues As Object())
        For k As Integer = 0 To namesAndValues.Length - 1 Step 2
            properties(CStr(namesAndValues(k))) = namesAndValues(k + 1)
        Next
    End Sub

    Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
        Get
            Return properties(propertyName)
        End Get
    End Property
End Class
