' Stand-in for System.Management (WMI), whose Mono build throws NotImplementedException. It holds
' only what the program calls and answers from this machine: Win32_Processor's ProcessorId from
' /proc/cpuinfo, and Win32_NetworkAdapterConfiguration (IPEnabled, MACAddress) from /sys/class/net.
Namespace System.Management

Public Class ManagementObject

    Private ReadOnly values As Dictionary(Of String, Object)

    Friend Sub New(ByVal values As Dictionary(Of String, Object))
        Me.values = New Dictionary(Of String, Object)(values, StringComparer.OrdinalIgnoreCase)
    End Sub

    Public Function GetPropertyValue(ByVal name As String) As Object
        If Not values.ContainsKey(name) Then Throw New ManagementException("Not found")
        Return values(name)
    End Function

    Default Public ReadOnly Property Item(ByVal name As String) As Object
        Get
            Return GetPropertyValue(name)
        End Get
    End Property

End Class

Public Class ManagementException
    Inherits Exception

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub

End Class

Public Class ManagementObjectCollection
    Inherits Collections.ObjectModel.Collection(Of ManagementObject)

    ''' <summary>The instances of a WMI class, read from this machine.</summary>
    Friend Shared Function OfClass(ByVal className As String) As ManagementObjectCollection
        Dim result As New ManagementObjectCollection()
        Select Case className.ToLowerInvariant()
            Case "win32_processor"
                For Each cpu As Dictionary(Of String, String) In ReadCpuInfo()
                    result.Add(New ManagementObject(New Dictionary(Of String, Object) From {{"ProcessorId", ProcessorId(cpu)}}))
                Next
            Case "win32_networkadapterconfiguration"
                For Each dir As String In IO.Directory.GetDirectories("/sys/class/net")
                    ' WMI lists no loopback adapter (ARPHRD_LOOPBACK is 772).
                    If ReadLine(dir, "type") = "772" Then Continue For
                    result.Add(New ManagementObject(New Dictionary(Of String, Object) From {
                        {"IPEnabled", ReadLine(dir, "operstate") = "up"}, {"MACAddress", ReadLine(dir, "address").ToUpperInvariant()}}))
                Next
            Case Else
                Throw New ManagementException("Invalid class")
        End Select
        Return result
    End Function

    Private Shared Function ReadLine(ByVal dir As String, ByVal name As String) As String
        Return IO.File.ReadAllText(IO.Path.Combine(dir, name)).Trim()
    End Function

    ''' <summary>One "name : value" table per processor block of /proc/cpuinfo.</summary>
    Private Shared Function ReadCpuInfo() As List(Of Dictionary(Of String, String))
        Dim cpus As New List(Of Dictionary(Of String, String))
        Dim cpu As Dictionary(Of String, String) = Nothing
        For Each line As String In IO.File.ReadAllLines("/proc/cpuinfo")
            Dim colon As Integer = line.IndexOf(":"c)
            If colon < 0 Then Continue For
            Dim name As String = line.Substring(0, colon).Trim()
            If name = "processor" Then
                cpu = New Dictionary(Of String, String)
                cpus.Add(cpu)
            ElseIf cpu IsNot Nothing Then
                cpu(name) = line.Substring(colon + 1).Trim()
            End If
        Next
        Return cpus
    End Function

    ' The feature flags of CPUID leaf 1, register EDX, bit 0 first, as Linux names them.
    Private Shared ReadOnly EdxFlags As String() = ("fpu vme de pse tsc msr pae mce cx8 apic - sep mtrr pge mca cmov " &
        "pat pse36 pn clflush - dts acpi mmx fxsr sse sse2 ss ht tm ia64 pbe").Split(" "c)

    ''' <summary>
    ''' WMI's ProcessorId: CPUID leaf 1's EDX (features) and EAX (signature) in hex, rebuilt from
    ''' the flags, family, model and stepping that Linux reports. Nothing where these are missing.
    ''' </summary>
    Private Shared Function ProcessorId(ByVal cpu As Dictionary(Of String, String)) As String
        If Not (cpu.ContainsKey("flags") And cpu.ContainsKey("cpu family") And cpu.ContainsKey("model") And cpu.ContainsKey("stepping")) Then Return Nothing
        Dim family As Integer = CInt(cpu("cpu family"))
        Dim model As Integer = CInt(cpu("model"))
        Dim eax As Integer = CInt(cpu("stepping")) Or ((model And &HF) << 4) Or (Math.Min(family, 15) << 8) Or ((model >> 4) << 16) Or (Math.Max(family - 15, 0) << 20)
        Dim flags As String() = cpu("flags").Split(" "c)
        Dim edx As Integer = 0
        For bit As Integer = 0 To 31
            If Array.IndexOf(flags, EdxFlags(bit)) >= 0 Then edx = edx Or (1 << bit)
        Next
        Return edx.ToString("X8") & eax.ToString("X8")
    End Function

End Class

Public Class ManagementObjectSearcher

    Private ReadOnly className As String

    ''' <summary>Takes a WQL query of the form SELECT ... FROM class.</summary>
    Public Sub New(ByVal query As String)
        Dim words As String() = query.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        className = words(Array.FindIndex(words, Function(w) w.Equals("FROM", StringComparison.OrdinalIgnoreCase)) + 1)
    End Sub

    Public Function [Get]() As ManagementObjectCollection
        Return ManagementObjectCollection.OfClass(className)
    End Function

End Class

Public Class ManagementClass

    Private ReadOnly className As String

    Public Sub New(ByVal path As String)
        className = path
    End Sub

    Public Function GetInstances() As ManagementObjectCollection
        Return ManagementObjectCollection.OfClass(className)
    End Function

End Class

End Namespace
