' Part of the stand-in for System.Management (WMI, absent here): the WMI classes that part 011 asks for, with
' the values of this machine. Win32_OperatingSystem: Caption (PRETTY_NAME of /etc/os-release), CSDVersion
' (none), TotalVisibleMemorySize (MemTotal of /proc/meminfo, in KB). Win32_Processor: Name ("model name" of
' /proc/cpuinfo) and ProcessorId (CPUID feature and signature words, as Windows shows them, from the flags,
' family, model and stepping of /proc/cpuinfo). Win32_LogicalDisk "C:": VolumeSerialNumber (from
' /etc/machine-id). Any other class has no instances.

Namespace System.Management

    Friend Module LocalMachine

        ' The /proc/cpuinfo names of the bits 0 to 31 of CPUID leaf 1's EDX (- for a reserved bit).
        Private ReadOnly FeatureFlags As String() = ("fpu vme de pse tsc msr pae mce cx8 apic - sep mtrr pge mca cmov " &
            "pat pse36 pn clflush - dts acpi mmx fxsr sse sse2 ss ht tm ia64 pbe").Split(" "c)

        Function Instances(ByVal className As String) As List(Of IDictionary(Of String, Object))
            Dim result As New List(Of IDictionary(Of String, Object))
            Select Case className.ToLowerInvariant()
                Case "win32_operatingsystem"
                    result.Add(New Dictionary(Of String, Object) From {
                        {"Caption", If(ReadKeyValue("/etc/os-release", "PRETTY_NAME", "="c), "Linux")},
                        {"CSDVersion", Nothing},
                        {"TotalVisibleMemorySize", MemTotalKb()}})
                Case "win32_processor"
                    result.Add(New Dictionary(Of String, Object) From {
                        {"Name", If(ReadKeyValue("/proc/cpuinfo", "model name", ":"c), If(ReadKeyValue("/proc/cpuinfo", "Processor", ":"c), "Unknown"))},
                        {"ProcessorId", ProcessorId()}})
                Case "win32_logicaldisk"
                    result.Add(New Dictionary(Of String, Object) From {
                        {"DeviceID", "C:"},
                        {"VolumeSerialNumber", VolumeSerialNumber()}})
            End Select
            Return result
        End Function

        ''' <summary>
        ''' The instance named by a path such as Win32_LogicalDisk.DeviceID="C:" (an empty one when there is none).
        ''' </summary>
        Function InstanceAt(ByVal path As String) As IDictionary(Of String, Object)
            Dim match As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(path, "^(\w+)\.(\w+)=""?([^""]*)""?$")
            If match.Success Then
                For Each values As IDictionary(Of String, Object) In Instances(match.Groups(1).Value)
                    If String.Equals(CStr(values(match.Groups(2).Value)), match.Groups(3).Value, StringComparison.OrdinalIgnoreCase) Then Return values
                Next
            End If
            Return New Dictionary(Of String, Object)
        End Function

        ''' <summary>
        ''' The first value of Key in a file of "key = value" lines, without quotes; Nothing when it has none.
        ''' </summary>
        Private Function ReadKeyValue(ByVal fileName As String, ByVal key As String, ByVal separator As Char) As String
            If Not File.Exists(fileName) Then Return Nothing
            For Each line As String In File.ReadAllLines(fileName)
                Dim at As Integer = line.IndexOf(separator)
                If at > 0 AndAlso line.Substring(0, at).Trim() = key Then Return line.Substring(at + 1).Trim().Trim(""""c)
            Next
            Return Nothing
        End Function

        Private Function MemTotalKb() As Object
            Dim value As String = ReadKeyValue("/proc/meminfo", "MemTotal", ":"c)
            If value Is Nothing Then Return Nothing
            Return ULong.Parse(value.Split(" "c)(0))
        End Function

        ''' <summary>
        ''' EDX and EAX of CPUID leaf 1 as 16 hex digits; 0 for what /proc/cpuinfo doesn't tell (not an x86).
        ''' </summary>
        Private Function ProcessorId() As String
            Dim flags As String() = If(ReadKeyValue("/proc/cpuinfo", "flags", ":"c), "").Split(" "c)
            Dim edx As UInteger = 0
            For bit As Integer = 0 To 31
                If flags.Contains(FeatureFlags(bit)) Then edx = edx Or (1UI << bit)
            Next

            Dim family As UInteger = CpuInfoNumber("cpu family")
            Dim model As UInteger = CpuInfoNumber("model")
            Dim eax As UInteger = (CpuInfoNumber("stepping") And &HFUI) Or ((model And &HFUI) << 4) Or
                (Math.Min(family, 15UI) << 8) Or (((model >> 4) And &HFUI) << 16)
            If family > 15 Then eax = eax Or ((family - 15UI) << 20)
            Return edx.ToString("X8") & eax.ToString("X8")
        End Function

        Private Function CpuInfoNumber(ByVal key As String) As UInteger
            Dim value As UInteger = 0
            UInteger.TryParse(ReadKeyValue("/proc/cpuinfo", key, ":"c), value)
            Return value
        End Function

        ''' <summary>
        ''' Eight hex digits, as Windows shows a volume serial number: the first ones of /etc/machine-id, which,
        ''' like a volume serial number, is made when the system is installed.
        ''' </summary>
        Private Function VolumeSerialNumber() As String
            Dim id As String = If(File.Exists("/etc/machine-id"), File.ReadAllText("/etc/machine-id"), "")
            Return id.Trim().ToUpperInvariant().PadRight(8, "0"c).Substring(0, 8)
        End Function

    End Module

End Namespace
