' Stand-in for WMI, part two: the instances of the classes SMGRpro queries, read from this
' machine. Win32_Process from /proc, Win32_Processor from /proc/cpuinfo, Win32_Service from the
' service stand-in's store, Win32_DiskDrive and MSStorageDriver_FailurePredictData (root\WMI)
' from the disk stand-in disks.txt beside the program.
Imports System.Diagnostics
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.ServiceProcess

Namespace System.Management

    ''' <summary>
    ''' Builds WMI-style instances from this Linux machine: Instances picks a provider by namespace
    ''' and lower-cased class name, and throws InvalidClass for any other pair. Each provider reads
    ''' its source anew on every call and returns a finished list, so later changes on the machine
    ''' never show in instances already returned.
    ''' </summary>
    Friend Module Providers

        Friend ReadOnly Namespaces As String() = {"root\cimv2", "root\wmi"}

        Friend Function Instances(ByVal namespacePath As String, ByVal className As String) As IEnumerable(Of ManagementObject)
            Select Case namespacePath & ":" & className.ToLowerInvariant
                Case "root\cimv2:win32_process" : Return Processes()
                Case "root\cimv2:win32_processor" : Return Processors()
                Case "root\cimv2:win32_service" : Return Services()
                Case "root\cimv2:win32_diskdrive" : Return DiskDrives()
                Case "root\wmi:msstoragedriver_failurepredictdata" : Return FailurePredictData()
            End Select
            Throw New ManagementException(ManagementStatus.InvalidClass)
        End Function

        ' ---------------- Win32_Process

        <DllImport("libc", SetLastError:=True)>
        Private Function readlink(ByVal path As String, ByVal buffer As Byte(), ByVal size As IntPtr) As IntPtr
        End Function

        ''' <summary>The target of a link in /proc, or Nothing where it cannot be read.</summary>
        Private Function LinkTarget(ByVal path As String) As String
            Dim buffer(4095) As Byte
            Dim length As Integer = readlink(path, buffer, New IntPtr(buffer.Length)).ToInt32
            If length <= 0 Then Return Nothing
            Return Text.Encoding.UTF8.GetString(buffer, 0, length)
        End Function

        ''' <summary>The "Key: value kB" lines of /proc/pid/status, in bytes where the unit is kB.</summary>
        Private Function Status(ByVal dir As String) As Dictionary(Of String, Long)
            Dim values As New Dictionary(Of String, Long)
            For Each line As String In File.ReadAllLines(Path.Combine(dir, "status"))
                Dim parts As String() = line.Split({":"c, " "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                Dim number As Long
                If parts.Length >= 2 AndAlso Long.TryParse(parts(1), number) Then values(parts(0)) = If(parts.Length > 2 AndAlso parts(2) = "kB", number * 1024, number)
            Next
            Return values
        End Function

        ''' <summary>A date as WMI writes it: yyyymmddHHMMSS.mmmmmm and the offset from UTC in minutes.</summary>
        Friend Function WmiDate(ByVal d As DateTime) As String
            Dim offset As Integer = CInt(TimeZoneInfo.Local.GetUtcOffset(d).TotalMinutes)
            Return d.ToString("yyyyMMddHHmmss.ffffff") & If(offset < 0, "-", "+") & Math.Abs(offset).ToString("000")
        End Function

        Private Function Processes() As IEnumerable(Of ManagementObject)
            Dim list As New List(Of ManagementObject)
            Dim osName As String = File.ReadAllLines("/etc/os-release").Where(Function(l) l.StartsWith("PRETTY_NAME=")).Select(Function(l) l.Substring(12).Trim(""""c)).FirstOrDefault
            For Each dir As String In Directory.GetDirectories("/proc")
                Dim pid As Integer
                If Not Integer.TryParse(Path.GetFileName(dir), pid) Then Continue For
                Try
                    Dim stat As String = File.ReadAllText(Path.Combine(dir, "stat"))
                    ' The name stands in brackets and may hold blanks; the fields follow it.
                    Dim comm As String = stat.Substring(stat.IndexOf("("c) + 1, stat.LastIndexOf(")"c) - stat.IndexOf("("c) - 1)
                    Dim fields As String() = stat.Substring(stat.LastIndexOf(")"c) + 2).Split(" "c)
                    Dim memory As Dictionary(Of String, Long) = Status(dir)
                    Dim exe As String = LinkTarget(Path.Combine(dir, "exe"))
                    Dim name As String = If(exe Is Nothing, comm, Path.GetFileName(exe))
                    Dim o As New ManagementObject
                    o.Add("Name", name)
                    o.Add("Caption", name)
                    o.Add("Description", name)
                    o.Add("ExecutablePath", exe)
                    o.Add("ProcessId", CUInt(pid))
                    o.Add("Handle", pid.ToString)
                    o.Add("CSName", Environment.MachineName)
                    o.Add("OSName", osName)
                    ' SessionId here is the Linux session id, the fourth field after the name in
                    ' stat, not a Windows terminal session as in WMI.
                    o.Add("SessionId", CUInt(fields(3)))
                    o.Add("PageFaults", CUInt(CLng(fields(7)) + CLng(fields(9)) And UInteger.MaxValue))
                    o.Add("ThreadCount", CUInt(memory("Threads")))
                    Dim commandLine As String = File.ReadAllText(Path.Combine(dir, "cmdline")).Replace(ControlChars.NullChar, " "c).Trim
                    If commandLine <> "" Then o.Add("CommandLine", commandLine)
                    ' Kernel threads have no memory figures.
                    If memory.ContainsKey("VmSize") Then
                        o.Add("VirtualSize", CULng(memory("VmSize")))
                        o.Add("PeakVirtualSize", CULng(memory("VmPeak")))
                        o.Add("WorkingSetSize", CULng(memory("VmRSS")))
                        ' WMI gives these two in kilobytes.
                        o.Add("PeakWorkingSetSize", CUInt(memory("VmHWM") \ 1024))
                        o.Add("PageFileUsage", CUInt(memory("VmSwap") \ 1024))
                    End If
                    Try
                        ' HandleCount counts open file descriptors only, where WMI counts all
                        ' kernel handles of the process.
                        o.Add("HandleCount", CUInt(Directory.GetFileSystemEntries(Path.Combine(dir, "fd")).Length))
                        Dim io As Dictionary(Of String, String) = File.ReadAllLines(Path.Combine(dir, "io")).Select(Function(l) l.Split(":"c)).ToDictionary(Function(p) p(0), Function(p) p(1).Trim)
                        o.Add("ReadOperationCount", CULng(io("syscr")))
                        o.Add("WriteOperationCount", CULng(io("syscw")))
                        o.Add("ReadTransferCount", CULng(io("rchar")))
                        o.Add("WriteTransferCount", CULng(io("wchar")))
                    Catch ex As Exception
                        ' Another user's process: these stay unknown.
                    End Try
                    Try
                        Dim process As Process = Process.GetProcessById(pid)
                        o.Add("CreationDate", WmiDate(process.StartTime))
                        o.Add("Priority", CUInt(process.BasePriority))
                    Catch ex As Exception
                    End Try
                    o.DeleteAction = Sub() Process.GetProcessById(pid).Kill()
                    list.Add(o)
                Catch ex As IOException
                    ' The process ended while it was read.
                End Try
            Next
            Return list
        End Function

        ' ---------------- Win32_Processor

        Private Function Processors() As IEnumerable(Of ManagementObject)
            ' /proc/cpuinfo has a block per logical processor; those with one physical id form one
            ' processor.
            Dim blocks As New List(Of Dictionary(Of String, String))
            For Each block As String In File.ReadAllText("/proc/cpuinfo").Split({vbLf & vbLf}, StringSplitOptions.RemoveEmptyEntries)
                Dim values As New Dictionary(Of String, String)
                For Each line As String In block.Split(ControlChars.Lf)
                    Dim colon As Integer = line.IndexOf(":"c)
                    If colon > 0 Then values(line.Substring(0, colon).Trim) = line.Substring(colon + 1).Trim
                Next
                If values.ContainsKey("processor") Then blocks.Add(values)
            Next
            Dim list As New List(Of ManagementObject)
            For Each socket In blocks.GroupBy(Function(b) If(b.ContainsKey("physical id"), b("physical id"), "0"))
                Dim cpu As Dictionary(Of String, String) = socket.First
                Dim get1 = Function(key As String) If(cpu.ContainsKey(key), cpu(key), Nothing)
                Dim o As New ManagementObject
                o.Add("DeviceID", "CPU" & socket.Key)
                o.Add("Name", get1("model name"))
                o.Add("Manufacturer", get1("vendor_id"))
                Dim arch As String = If(Not Environment.Is64BitOperatingSystem, "x86", If(get1("vendor_id") = "GenuineIntel", "Intel64", "AMD64"))
                If cpu.ContainsKey("cpu family") Then o.Add("Description", arch & " Family " & cpu("cpu family") & " Model " & get1("model") & " Stepping " & get1("stepping"))
                o.Add("AddressWidth", CUShort(If(Environment.Is64BitOperatingSystem, 64, 32)))
                If cpu.ContainsKey("cpu MHz") Then o.Add("CurrentClockSpeed", CUInt(Math.Round(Double.Parse(cpu("cpu MHz"), Globalization.CultureInfo.InvariantCulture))))
                o.Add("L2CacheSize", L2CacheSize(cpu("processor")))
                list.Add(o)
            Next
            Return list
        End Function

        ''' <summary>The level 2 cache of a logical processor in kilobytes, from sysfs.</summary>
        Private Function L2CacheSize(ByVal processor As String) As Object
            Dim caches As String = "/sys/devices/system/cpu/cpu" & processor & "/cache"
            If Not Directory.Exists(caches) Then Return Nothing
            For Each index As String In Directory.GetDirectories(caches, "index*")
                If File.ReadAllText(Path.Combine(index, "level")).Trim = "2" Then
                    Return CUInt(File.ReadAllText(Path.Combine(index, "size")).Trim.TrimEnd("K"c))
                End If
            Next
            Return Nothing
        End Function

        ' ---------------- Win32_Service

        Private ReadOnly WmiStartModes As New Dictionary(Of String, String) From {{"Automatic", "Auto"}, {"Manual", "Manual"}, {"Disabled", "Disabled"}}

        Private Function Services() As IEnumerable(Of ManagementObject)
            Return ServiceStore.Read().Select(Function(s)
                                                  Dim o As New ManagementObject
                                                  o.Add("Name", s(0))
                                                  o.Add("DisplayName", s(1))
                                                  o.Add("State", s(3))
                                                  o.Add("StartMode", s(4))
                                                  ' Returns 0 once the mode is changed, 21 for a mode it does not know.
                                                  o.Methods("ChangeStartMode") = Function(args)
                                                                                     ' Boot and System also give 21 here, though WMI's
                                                                                     ' ChangeStartMode takes them as start modes.
                                                                                     If Not WmiStartModes.ContainsKey(CStr(args(0))) Then Return 21UI
                                                                                     ServiceStore.Change(s(0), 4, WmiStartModes(CStr(args(0))))
                                                                                     Return 0UI
                                                                                 End Function
                                                  Return o
                                              End Function).ToList
        End Function

        ' ---------------- Win32_DiskDrive, MSStorageDriver_FailurePredictData

        ''' <summary>The lines of disks.txt beside the program, split at tabs.</summary>
        Private Function Disks() As List(Of String())
            Return File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "disks.txt")).Where(Function(l) l.Trim <> "" AndAlso Not l.StartsWith("#")).Select(Function(l) l.Split(ControlChars.Tab)).ToList
        End Function

        Private Function DiskDrives() As IEnumerable(Of ManagementObject)
            ' Only DeviceID, Model and PNPDeviceID are filled, where Win32_DiskDrive on Windows
            ' reports many more, such as Size and InterfaceType.
            Return Disks().Where(Function(d) d(0) = "drive").Select(Function(d)
                                                                       Dim o As New ManagementObject
                                                                       o.Add("DeviceID", d(1))
                                                                       o.Add("Model", d(2))
                                                                       o.Add("PNPDeviceID", d(3))
                                                                       Return o
                                                                   End Function).ToList
        End Function

        ''' <summary>
        ''' One instance per drive that has attributes: InstanceName is its PNPDeviceID with "_0",
        ''' VendorSpecific the 512-byte table: version, then 12 bytes an attribute (id, flags, value,
        ''' worst, six raw bytes low byte first, reserved).
        ''' </summary>
        Private Function FailurePredictData() As IEnumerable(Of ManagementObject)
            Dim lines As List(Of String()) = Disks()
            Dim list As New List(Of ManagementObject)
            For Each drive As String() In lines.Where(Function(d) d(0) = "drive")
                Dim attributes As List(Of String()) = lines.Where(Function(a) a(0) = "attribute" AndAlso a(1) = drive(1)).ToList
                If attributes.Count = 0 Then Continue For
                Dim table(511) As Byte
                table(0) = &H10
                For i As Integer = 0 To attributes.Count - 1
                    Dim offset As Integer = 2 + 12 * i
                    Dim flags As UShort = UShort.Parse(attributes(i)(3))
                    Dim raw As ULong = ULong.Parse(attributes(i)(6))
                    table(offset) = Byte.Parse(attributes(i)(2))
                    table(offset + 1) = CByte(flags And &HFF)
                    table(offset + 2) = CByte(flags >> 8)
                    table(offset + 3) = Byte.Parse(attributes(i)(4))
                    table(offset + 4) = Byte.Parse(attributes(i)(5))
                    For b As Integer = 0 To 5
                        table(offset + 5 + b) = CByte((raw >> (8 * b)) And &HFF)
                    Next
                Next
                Dim o As New ManagementObject
                o.Add("InstanceName", drive(3) & "_0")
                o.Add("Active", True)
                o.Add("VendorSpecific", table)
                list.Add(o)
            Next
            Return list
        End Function

    End Module

End Namespace
