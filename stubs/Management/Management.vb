' Stand-in for System.Management (WMI): Mono's own build throws NotImplementedException. The
' queries, classes and object paths the program uses are answered from this machine's own values
' (Win32Classes below). Only the members the program calls are here.
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' A WQL query such as "SELECT * FROM Win32_Processor"; Get returns every instance of the class
''' named after FROM.
''' </summary>
Public Class ManagementObjectSearcher
    Private ReadOnly strClass As String

    Public Sub New(ByVal queryString As String)
        Dim words() As String = queryString.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
        Dim i As Integer = Array.FindIndex(words, Function(w) w.Equals("from", StringComparison.OrdinalIgnoreCase))
        If i < 0 OrElse i = words.Length - 1 Then Throw New ArgumentException("Invalid query: " & queryString)
        strClass = words(i + 1)
    End Sub

    Public Function [Get]() As ManagementObjectCollection
        Return New ManagementObjectCollection(Win32Classes.Instances(strClass))
    End Function
End Class

''' <summary>A WMI class by name, e.g. "Win32_NetworkAdapterConfiguration".</summary>
Public Class ManagementClass
    Private ReadOnly strClass As String

    Public Sub New(ByVal path As String)
        strClass = path
    End Sub

    Public Function GetInstances() As ManagementObjectCollection
        Return New ManagementObjectCollection(Win32Classes.Instances(strClass))
    End Function
End Class

''' <summary>One instance; its properties are read by name, without regard to case, as in WMI.</summary>
Public Class ManagementObject
    Implements IDisposable
    Private ReadOnly strPath As String
    Private dicValues As Dictionary(Of String, Object)

    Friend Sub New(ByVal values As Dictionary(Of String, Object))
        dicValues = values
    End Sub

    ''' <summary>An object path such as win32_logicaldisk.deviceid="C:"; Get looks it up.</summary>
    Public Sub New(ByVal path As String)
        strPath = path
    End Sub

    Public Sub [Get]()
        Dim intDot As Integer = strPath.IndexOf("."c), intEq As Integer = strPath.IndexOf("="c)
        If intDot < 0 OrElse intEq < intDot Then Throw New ArgumentException("Invalid object path: " & strPath)
        Dim strKey As String = strPath.Substring(intDot + 1, intEq - intDot - 1)
        Dim strValue As String = strPath.Substring(intEq + 1).Trim(""""c)
        For Each dic In Win32Classes.Instances(strPath.Substring(0, intDot))
            If dic.ContainsKey(strKey) AndAlso String.Equals(Convert.ToString(dic(strKey)), strValue, StringComparison.OrdinalIgnoreCase) Then
                dicValues = dic
                Return
            End If
        Next
        Throw New InvalidOperationException("Not found: " & strPath)
    End Sub

    Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
        Get
            Return Properties(propertyName).Value
        End Get
    End Property

    Public ReadOnly Property Properties As PropertyDataCollection
        Get
            If dicValues Is Nothing Then Throw New InvalidOperationException("The object has not been read: " & strPath)
            Return New PropertyDataCollection(dicValues)
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class

Public Class PropertyDataCollection
    Private ReadOnly dicValues As Dictionary(Of String, Object)

    Friend Sub New(ByVal values As Dictionary(Of String, Object))
        dicValues = values
    End Sub

    Default Public ReadOnly Property Item(ByVal propertyName As String) As PropertyData
        Get
            If Not dicValues.ContainsKey(propertyName) Then Throw New ArgumentException("Not found: " & propertyName)
            Return New PropertyData(dicValues(propertyName))
        End Get
    End Property
End Class

Public Class PropertyData
    Private ReadOnly objValue As Object

    Friend Sub New(ByVal value As Object)
        objValue = value
    End Sub

    Public ReadOnly Property Value As Object
        Get
            Return objValue
        End Get
    End Property
End Class

Public Class ManagementObjectCollection
    Implements IEnumerable(Of ManagementObject)
    Private ReadOnly lstObjects As New List(Of ManagementObject)

    Friend Sub New(ByVal instances As List(Of Dictionary(Of String, Object)))
        For Each dic In instances
            lstObjects.Add(New ManagementObject(dic))
        Next
    End Sub

    Public Function GetEnumerator() As IEnumerator(Of ManagementObject) Implements IEnumerable(Of ManagementObject).GetEnumerator
        Return lstObjects.GetEnumerator()
    End Function

    Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
        Return lstObjects.GetEnumerator()
    End Function
End Class

''' <summary>
''' The Win32 classes the program reads, filled from Linux: /etc/os-release, the kernel release,
''' the host name, /proc/cpuinfo (ProcessorId rebuilt from the CPUID signature and feature flags
''' as Windows shows it), /proc/meminfo, /sys/block/*/serial, /sys/class/dmi/id/*,
''' /sys/class/net/*. A value the machine does not let us read is replaced by a fixed value
''' derived from /etc/machine-id (or, without it, the host, processor and memory), so every call
''' answers the same.
''' </summary>
Friend Module Win32Classes

    Friend Function Instances(ByVal className As String) As List(Of Dictionary(Of String, Object))
        Dim lst As New List(Of Dictionary(Of String, Object))
        Select Case className.ToLowerInvariant()
            Case "win32_operatingsystem"
                lst.Add(Props("Name", OsRelease("PRETTY_NAME"), "Version", FirstLine("/proc/sys/kernel/osrelease"), "CSName", Environment.MachineName))
            Case "win32_processor"
                lst.Add(Props("ProcessorId", ProcessorId()))
            Case "win32_baseboard"
                lst.Add(Props("SerialNumber", DmiOrDerived("board_serial")))
            Case "win32_bios"
                lst.Add(Props("SerialNumber", DmiOrDerived("product_serial")))
            Case "win32_computersystemproduct"
                Dim strUUID As String = FirstLine("/sys/class/dmi/id/product_uuid").ToUpperInvariant()
                If strUUID = "" Then strUUID = New Guid(Derived("uuid").Substring(0, 32)).ToString().ToUpperInvariant()
                lst.Add(Props("UUID", strUUID))
            Case "win32_computersystem"
                lst.Add(Props("TotalPhysicalMemory", MemTotalBytes()))
            Case "win32_physicalmedia", "win32_diskdrive"
                For Each strDisk In Disks()
                    Dim strSerial As String = FirstLine("/sys/block/" & strDisk & "/serial")
                    If strSerial = "" Then strSerial = FirstLine("/sys/block/" & strDisk & "/device/serial")
                    If strSerial = "" Then strSerial = Derived("disk " & strDisk).Substring(0, 20)
                    lst.Add(Props("SerialNumber", strSerial))
                Next
            Case "win32_networkadapterconfiguration"
                If Directory.Exists("/sys/class/net") Then
                    Dim arrNics() As String = Directory.GetDirectories("/sys/class/net")
                    Array.Sort(arrNics, StringComparer.Ordinal)
                    For Each strNic In arrNics
                        ' Ethernet-type adapters only (ARPHRD_ETHER = 1); loopback is not one.
                        If FirstLine(strNic & "/type") <> "1" Then Continue For
                        lst.Add(Props("MacAddress", FirstLine(strNic & "/address").ToUpperInvariant(), "IPEnabled", FirstLine(strNic & "/operstate") = "up"))
                    Next
                End If
            Case "win32_logicaldisk"
                ' The system drive is the root file system.
                lst.Add(Props("DeviceID", "C:", "VolumeSerialNumber", Derived("volume /").Substring(0, 8)))
            Case Else
                Throw New ArgumentException("Invalid class: " & className)
        End Select
        Return lst
    End Function

    Private Function Props(ByVal ParamArray nameValues() As Object) As Dictionary(Of String, Object)
        Dim dic As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For i As Integer = 0 To nameValues.Length - 1 Step 2
            dic(CStr(nameValues(i))) = nameValues(i + 1)
        Next
        Return dic
    End Function

    Private Function FirstLine(ByVal strFile As String) As String
        Try
            If Not File.Exists(strFile) Then Return ""
            Using sr As New StreamReader(strFile)
                Return If(sr.ReadLine(), "").Trim()
            End Using
        Catch ex As Exception
            ' Unreadable (e.g. a root-only DMI file): treated as not available.
            Return ""
        End Try
    End Function

    Private Function OsRelease(ByVal strKey As String) As String
        If Not File.Exists("/etc/os-release") Then Return Environment.OSVersion.VersionString
        For Each strLine In File.ReadAllLines("/etc/os-release")
            If strLine.StartsWith(strKey & "=") Then Return strLine.Substring(strKey.Length + 1).Trim(""""c)
        Next
        Return Environment.OSVersion.VersionString
    End Function

    Private Function DmiOrDerived(ByVal strName As String) As String
        Dim strValue As String = FirstLine("/sys/class/dmi/id/" & strName)
        If strValue = "" Then strValue = Derived(strName).Substring(0, 16).ToUpperInvariant()
        Return strValue
    End Function

    ''' <summary>The first processor's "key : value" lines of /proc/cpuinfo.</summary>
    Private Function CpuInfo() As Dictionary(Of String, String)
        Dim dic As New Dictionary(Of String, String)
        If Not File.Exists("/proc/cpuinfo") Then Return dic
        For Each strLine In File.ReadAllLines("/proc/cpuinfo")
            If strLine.Trim() = "" Then
                If dic.Count > 0 Then Exit For
                Continue For
            End If
            Dim i As Integer = strLine.IndexOf(":"c)
            If i > 0 AndAlso Not dic.ContainsKey(strLine.Substring(0, i).Trim()) Then dic(strLine.Substring(0, i).Trim()) = strLine.Substring(i + 1).Trim()
        Next
        Return dic
    End Function

    ''' <summary>
    ''' As Windows shows it: CPUID leaf 1 EDX (feature bits, from the flag names Linux lists) then
    ''' EAX (the signature from family, model and stepping), eight hex digits each.
    ''' </summary>
    Private Function ProcessorId() As String
        Dim dic As Dictionary(Of String, String) = CpuInfo()
        Dim intFamily, intModel, intStepping As Integer
        If Not (dic.ContainsKey("cpu family") AndAlso Integer.TryParse(dic("cpu family"), intFamily) AndAlso dic.ContainsKey("model") AndAlso Integer.TryParse(dic("model"), intModel) AndAlso dic.ContainsKey("stepping") AndAlso Integer.TryParse(dic("stepping"), intStepping)) Then
            Return Derived("processor").Substring(0, 16).ToUpperInvariant()
        End If
        Dim lngEax As Long = (intStepping And &HF) Or ((intModel And &HF) << 4) Or (Math.Min(intFamily, 15) << 8) Or ((intModel >> 4) << 16) Or (Math.Max(intFamily - 15, 0) << 20)
        Dim arrEdx() As String = {"fpu", "vme", "de", "pse", "tsc", "msr", "pae", "mce", "cx8", "apic", "", "sep", "mtrr", "pge", "mca", "cmov", "pat", "pse36", "pn", "clflush", "", "dts", "acpi", "mmx", "fxsr", "sse", "sse2", "ss", "ht", "tm", "ia64", "pbe"}
        Dim lstFlags As New List(Of String)(If(dic.ContainsKey("flags"), dic("flags"), "").Split(" "c))
        Dim lngEdx As Long = 0
        For intBit As Integer = 0 To 31
            If arrEdx(intBit) <> "" AndAlso lstFlags.Contains(arrEdx(intBit)) Then lngEdx = lngEdx Or (1L << intBit)
        Next
        Return lngEdx.ToString("X8") & lngEax.ToString("X8")
    End Function

    Private Function MemTotalBytes() As ULong
        If File.Exists("/proc/meminfo") Then
            For Each strLine In File.ReadAllLines("/proc/meminfo")
                If strLine.StartsWith("MemTotal:") Then Return CULng(strLine.Substring(9).Trim().Split(" "c)(0)) * 1024UL
            Next
        End If
        Return CULng(Environment.WorkingSet)
    End Function

    ''' <summary>Block devices backed by a device (not loop, RAM or mapper devices), by name.</summary>
    Private Function Disks() As List(Of String)
        Dim lst As New List(Of String)
        If Directory.Exists("/sys/block") Then
            For Each strDir In Directory.GetDirectories("/sys/block")
                Dim strName As String = Path.GetFileName(strDir)
                If Directory.Exists(strDir & "/device") AndAlso Not strName.StartsWith("loop") AndAlso Not strName.StartsWith("ram") AndAlso Not strName.StartsWith("zram") Then lst.Add(strName)
            Next
        End If
        lst.Sort(StringComparer.Ordinal)
        Return lst
    End Function

    ''' <summary>A fixed hex value for a property this machine does not expose.</summary>
    Private Function Derived(ByVal strWhat As String) As String
        Dim strMachine As String = FirstLine("/etc/machine-id")
        If strMachine = "" Then
            Dim dic As Dictionary(Of String, String) = CpuInfo()
            strMachine = Environment.MachineName & "|" & If(dic.ContainsKey("model name"), dic("model name"), "") & "|" & MemTotalBytes().ToString()
        End If
        Using sha As SHA256 = SHA256.Create()
            Dim arrHash() As Byte = sha.ComputeHash(Encoding.UTF8.GetBytes(strWhat & "|" & strMachine))
            Return BitConverter.ToString(arrHash).Replace("-", "")
        End Using
    End Function

End Module
